Public Class sposta_sotto_carpetta
    ''' <summary>
    ''' Loads the carpette combo with every category except 'Eventi da ricordare' and 'Memo', sorted
    ''' by name, then preselects the category held in principale.appoggiocategoria.
    ''' </summary>
    Sub caricacat()
        Dim adoCon As New ADODB.Connection
        Try
            Dim adorecordset As New ADODB.Recordset
            Dim strsql As String
            adoCon.ConnectionString = loading.stringa_connect_db
            adoCon.Open()
            ' Because of this filter, the two excluded categories never appear as targets in the
            ' list.
            strsql = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            adorecordset.Open(strsql, adoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While adorecordset.EOF <> True
                ' Each item keeps the row id with the name; ButtonX1_Click later reads this id
                ' from SelectedItem and writes it as id_categoria, id_carpetta or id_legame_memo.
                carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(adorecordset.Fields("id").Value), CStr(adorecordset.Fields("categorie").Value)))
                adorecordset.MoveNext()
            End While
            adorecordset.Close()
            adoCon.Close()
            ' Errors while choosing the initial selection are only logged, so the form still opens
            ' with the list already filled.
            Try
                ' An empty or 'Eventi da ricordare' value picks the first entry; e.g. with
                ' 'Archivio' and 'Fatture' loaded, index 0 is 'Archivio'. On an empty list,
                ' SelectedIndex = 0 throws and lands in the inner handler.
                If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                    carpette.SelectedIndex = 0
                Else
                    carpette.Text = principale.appoggiocategoria
                End If
                ' 'Memo' is removed by the query, so this sets the text while no list item matches
                ' it.
                If principale.appoggiocategoria = "Memo" Then
                    carpette.Text = "Memo"
                End If
            Catch ex As Exception
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
        Catch ex As Exception
            ' The error may come before or after Open, so the connection is closed only when it is
            ' not already closed.
            If adoCon.State <> ADODB.ObjectStateEnum.adStateClosed Then adoCon.Close()
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Any error while hiding is swallowed by the empty Catch.
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub spostasottocarpetta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Access needs the raccoglitori_modifica permission unless the user id text is
        ' 'Programmatore'; otherwise a message is shown and the form closes without loading
        ' anything.
        If Not login.raccoglitori_modifica AndAlso login.txt_idutente.Text <> "Programmatore" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
        Else
            SetStyle(System.Windows.Forms.ControlStyles.OptimizedDoubleBuffer, True)
            DoubleBuffered = True
            ' Setting TopMost on and straight off brings the form to the front without keeping it
            ' above other windows.
            TopMost = True
            TopMost = False

            Me.Icon = principale.Icon
            loading.Pausa(0)
            'avvio caricamento delle combobox
            caricacat()
            ' Takes the name from the first subitem of the selected row in principale.ListView1;
            ' SelectedItems(0) throws if no row is selected.
            nome_sottocarpetta.Text = principale.ListView1.SelectedItems(0).SubItems(0).Text

            'controllo colori
            Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            ' Each channel of the base colour is raised by 35; e.g. 40,60,200 becomes 75,95,235.
            ' Color.FromArgb throws if the sum exceeds 255, i.e. for a base channel above 220.
            ButtonX1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
            ' Integer division centres the title inside its parent panel on both axes.
            titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
            titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
            titolo_form.ForeColor = Color.White
        End If
    End Sub

    Private Sub nome_sottocarpetta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nome_sottocarpetta.KeyPress
        ' Keystroke checking is left entirely to loading.controllo_inserimento, which gets the
        ' event args.
        loading.controllo_inserimento(e)
    End Sub

    ''' <summary>
    ''' Moves the selected subfolder to the chosen category. It first updates its carpette row, then
    ''' each doc row linked to it, removes it from the main list, and finally refreshes the counters
    ''' and closes.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Dim adoCon As New ADODB.Connection
        Try
            ' If the category is unchanged, all database work is skipped, but the counters are
            ' still refreshed and the form still closes.
            If principale.appoggiocategoria <> carpette.Text Then
                adoCon.ConnectionString = loading.stringa_connect_db
                adoCon.Open()
                Dim adorecordset As New ADODB.Recordset
                Dim temp As inseriscidocumenti.ExtendComboBox = CType(carpette.SelectedItem, inseriscidocumenti.ExtendComboBox)
                ' The subfolder id comes from the second subitem of the selected ListView row. The
                ' same id selects the documents below through id_associato.
                adorecordset.Open("Select * From carpette where CInt(id) = " & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), adoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                adorecordset.Fields("categorie").Value = carpette.Text
                adorecordset.Fields("id_categoria").Value = temp.Value
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Sottocarpetta " + nome_sottocarpetta.Text + " spostata spostato nella categoria " + carpette.Text, True)
                adorecordset.Update()
                adorecordset.Close()
                adorecordset.Open("Select * From doc where CInt(id_associato)  = " & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), adoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                While adorecordset.EOF <> True
                    ' Memo documents keep 'Memo' as their category and record the new folder in
                    ' legame_memo and id_legame_memo. All other documents get the new category
                    ' name and id_carpetta.
                    If adorecordset.Fields("categorie").Value = "Memo" Then
                        adorecordset.Fields("legame_memo").Value = carpette.Text
                        adorecordset.Fields("id_legame_memo").Value = temp.Value
                    Else
                        adorecordset.Fields("categorie").Value = carpette.Text
                        adorecordset.Fields("id_carpetta").Value = temp.Value
                    End If
                    ' Each row is written with Update before MoveNext, so changes already made
                    ' stay saved even if a later row fails.
                    adorecordset.Update()
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Sottocarpetta " + nome_sottocarpetta.Text + " spostata.. documento '" & adorecordset.Fields("descrizione").Value & "' spostato nella categoria " & carpette.Text, True)
                    adorecordset.MoveNext()
                End While
                adorecordset.Close()
                adoCon.Close()
                ' The moved subfolder is removed from principale's list before the counters are
                ' recalculated.
                principale.ListView1.SelectedItems(0).Remove()
                loading.Pausa(9000)
            End If
            principale.aggiornatotalecontatorecategorie()
            principale.operazioneconclusa()
            Me.Close()
        Catch ex As Exception
            ' As in caricacat, the connection is closed only if it is still open.
            If adoCon.State <> ADODB.ObjectStateEnum.adStateClosed Then adoCon.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Private Sub Bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class

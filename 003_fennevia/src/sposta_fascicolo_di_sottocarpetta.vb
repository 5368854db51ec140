' Moves one record of the fascicolo table, together with its sottofascicolo and doc rows, under a
' category and subfolder the user picks. On load the form checks a permission flag, fills the
' category combo and preselects a category from principale. Picking a category reloads the
' subfolder combo from the carpette table. The button turns on only when the subfolder text has at
' least two characters. On click, one ADODB connection rewrites the three tables using the id read
' from the row selected in visualizza_sottocarpette; any error is logged through loading and shown
' in gestione_errore.
Imports ADODB
Public Class sposta_fascicolo_di_sottocarpetta


    ''' <summary>
    ''' Fills carpette with one item per category, each holding the row id as Value and the name as
    ''' text, then picks the starting category.
    ''' </summary>
    Public Sub caricacat()
        Dim cn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing

        Try

            rs = New ADODB.Recordset


            cn = New ADODB.Connection
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            Dim sSQL As String
            ' Rows named 'Eventi da ricordare' or 'Memo' never reach the combo, and the rest are
            ' sorted by name.
            sSQL = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            rs.Open(sSQL, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While rs.EOF = False
                carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(rs.Fields("id").Value, rs.Fields("categorie").Value))
                rs.MoveNext()
            End While
            rs.Close()
            cn.Close()

            ' Failures while preselecting are only logged, with no dialog, so the filled list
            ' stays usable.
            Try
                ' Setting SelectedIndex or Text here raises carpette_SelectedIndexChanged, which
                ' loads the subfolder list. An empty or 'Eventi da ricordare' value selects the
                ' first category; any other value is matched by text.
                If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                    carpette.SelectedIndex = 0
                Else
                    carpette.Text = principale.appoggiocategoria
                End If
                ' Runs after the If above, so a stored 'Memo' ends with the text 'Memo' whichever
                ' branch ran.
                If principale.appoggiocategoria = "Memo" Then
                    carpette.Text = "Memo"
                End If
            Catch ex As Exception
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

        Catch ex As Exception
            attendere.Close()
            ' Closes only objects that exist and are still open, so a failure before or during
            ' Open does not throw a second error here.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            If cn IsNot Nothing AndAlso cn.State <> ObjectStateEnum.adStateClosed Then cn.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default instance first makes the next access build a fresh dialog
            ' before its texts are filled.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Hides the form as it closes.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try

    End Sub



    Private Sub sposta_in_un_altra_sottocarpetta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only users with raccoglitori_modifica, or whose id text is "Programmatore", get past
        ' this point; everyone else sees the error box and the form closes before any data loads.
        If (Not login.raccoglitori_modifica AndAlso login.txt_idutente.Text <> "Programmatore") Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        ' Switching TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        loading.Pausa(0)
        ' caricacat must run before the line below, since its preselection also fills
        ' sottocarpetta through the change handler.
        caricacat()
        ' Shows the first column of the selected list row, so a row must be selected in
        ' visualizza_sottocarpette or this throws.
        nome_sottocarpetta.Text = visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems.Item(0).Text
        Button1.Enabled = False
        ' Each channel is the base color plus 35. For example 100,120,140 gives 135,155,175, so
        ' every base channel must stay at or below 220 to remain in the 0–255 range.
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Button1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centers the title inside its parent.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub
    ''' <summary>
    ''' Rebuilds the subfolder list for the selected category. It starts with a single-space entry,
    ''' which is too short for the two-character rule and so never enables the button.
    ''' </summary>
    Sub caricasottocarpette()
        sottocarpetta.Items.Clear()
        Dim cn As ADODB.Connection
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset


        cn = New ADODB.Connection
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Dim appocat As inseriscidocumenti.ExtendComboBox
        ' Needs a selected category; its Value is appended unquoted to the SQL as the numeric
        ' id_categoria.
        appocat = carpette.SelectedItem
        Dim sSQL As String
        sSQL = "Select * From carpette where id_categoria=" & appocat.Value
        rs.Open(sSQL, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        sottocarpetta.Items.Add(" ")
        While rs.EOF = False
            sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(rs.Fields("id").Value, rs.Fields("nomecarpetta").Value))
            rs.MoveNext()
        End While
        ' With a keyset cursor RecordCount holds the real row count. With zero rows the combo
        ' stays disabled and gray, holding only the blank entry.
        If rs.RecordCount >= 1 Then
            sottocarpetta.Enabled = True
            sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightSkyBlue
        Else
            sottocarpetta.Enabled = False
            sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightGray
        End If
        rs.Close()
        cn.Close()
    End Sub

    Private Sub carpette_SelectedIndexChanged(sender As Object, e As EventArgs) Handles carpette.SelectedIndexChanged
        caricasottocarpette()
        ' The reloaded list starts with no real subfolder chosen, so in practice the button is
        ' turned off here until one is picked.
        If Len(sottocarpetta.Text) >= 2 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If

    End Sub


    Private Sub sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles sottocarpetta.SelectedIndexChanged
        If Len(sottocarpetta.Text) >= 2 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the links of the selected record in three passes over one connection, then removes
    ''' its row from the list and closes the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim cn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Try
            cn = New ADODB.Connection
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            Dim sSQL As String
            rs = New ADODB.Recordset
            Dim appo As inseriscidocumenti.ExtendComboBox
            appo = sottocarpetta.SelectedItem
            Dim appo1 As inseriscidocumenti.ExtendComboBox
            appo1 = carpette.SelectedItem
            ' The record id comes from the fourth column of the selected row. The same value is
            ' read again for each later query and field.
            sSQL = "Select * From fascicolo where CInt(id) = " & CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems.Item(3).Text)
            rs.Open(sSQL, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Sottocarpetta " & nome_sottocarpetta.Text & " spostata spostato nella categoria " & carpette.Text, True)
            ' Links the fascicolo row to the chosen subfolder id.
            rs.Fields("id_associato").Value = appo.Value
            rs.Update()
            rs.Close()
            sSQL = "Select * From sottofascicolo where CInt(id_fascicolo)  = " & CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems.Item(3).Text)
            rs.Open(sSQL, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' Every sottofascicolo row of the record gets the new category id and subfolder id,
            ' and its own record id is written back.
            While Not rs.EOF
                rs.Fields("id_carpetta").Value = appo1.Value
                rs.Fields("id_fascicolo").Value = CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems.Item(3).Text)
                rs.Fields("id_sottocarpetta").Value = appo.Value
                rs.Update()

                rs.MoveNext()
            End While
            rs.Close()
            sSQL = "Select * From doc where CInt(id_fascicolo)  = " & CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems.Item(3).Text)
            rs.Open(sSQL, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                ' Memo documents keep their categorie value and take the new category in the
                ' legame_memo fields. All other documents have categorie and id_carpetta replaced.
                If rs.Fields("categorie").Value = "Memo" Then
                    rs.Fields("legame_memo").Value = carpette.Text
                    rs.Fields("id_legame_memo").Value = appo1.Value
                    rs.Fields("id_fascicolo").Value = CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems.Item(3).Text)
                    rs.Fields("id_associato").Value = appo.Value
                Else
                    rs.Fields("categorie").Value = carpette.Text
                    rs.Fields("id_carpetta").Value = appo1.Value
                    rs.Fields("id_fascicolo").Value = CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems.Item(3).Text)
                    rs.Fields("id_associato").Value = appo.Value
                End If
                rs.Update()
                ' Logs after Update, using the description of the row just saved.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Sottocarpetta " & nome_sottocarpetta.Text & " spostata.. documento '" & rs.Fields("descrizione").Value & "' spostato nella categoria " & carpette.Text, True)
                rs.MoveNext()
            End While
            rs.Close()

            cn.Close()
            principale.operazioneconclusa()
            ' Drops the moved row from the list so the view matches the data without reloading it.
            visualizza_sottocarpette.ListView1.SelectedItems.Item(0).Remove()
            loading.Pausa(9000)
            Me.Close()
            ' The category counters refresh only after the form has closed.
            principale.aggiornatotalecontatorecategorie()
        Catch ex As Exception
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            If cn IsNot Nothing AndAlso cn.State <> ObjectStateEnum.adStateClosed Then cn.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Every keystroke in the name box goes through loading.controllo_inserimento, which gets the
    ''' event args.
    ''' </summary>
    Private Sub nome_sottocarpetta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nome_sottocarpetta.KeyPress
        loading.controllo_inserimento(e)
    End Sub
End Class

Imports ADODB

''' <summary>
''' Sposta in massa più documenti di una carpetta in un'altra carpetta, sottocarpetta, fascicolo o
''' sottofascicolo, aggiornando le stesse colonne di sposta_documento_categoria.
''' </summary>
Public Class riorganizza_documenti
    ''' <summary>
    ''' While caricamento is True, the SelectedIndexChanged handlers of combo_origine and of the
    ''' level combos (through cambialivello) return at once. Combos can then be filled or reset
    ''' without database reloads or cascading resets. caricalivello and svuotalivello save the
    ''' previous value and restore it, so an outer True set by Load stays in place while they run.
    ''' </summary>
    Private caricamento As Boolean = False

    ''' <summary>
    ''' Feeds both the source and destination combos. It drops the two special categories by name,
    ''' sorts alphabetically and has no ? placeholder, which is why it is always loaded with idpadre
    ''' -1.
    ''' </summary>
    Private Const sqlcarpette As String = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"

    Private Sub riorganizza_documenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Switching TopMost on and then off brings the form in front of other windows once without
        ' pinning it there.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' Stesso controllo di sposta_documento_categoria.
        If Not login.documenti_modifica _
            AndAlso (login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner") Then
            ' msg_show is disposed before use, so the dialog opens as a new default instance with
            ' its standard buttons; Me.Close plus Exit Sub stop Load before any database access.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        Try
            ' If the colour values in loading cannot be converted or are out of range, the
            ' exception is swallowed and the header keeps its designer colour.
            sopra.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        Catch ex As Exception
        End Try
        ' Centres the title label inside its parent using integer division.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        Try
            ' Both top-level combos get only real category rows (vocevuota False), so the
            ' destination always needs a real carpetta. The three lower levels start as a single
            ' blank, disabled entry with value 0.
            caricamento = True
            caricalivello(combo_origine, sqlcarpette, -1, "categorie", False)
            caricalivello(combo_carpetta, sqlcarpette, -1, "categorie", False)
            svuotalivello(combo_sottocarpetta)
            svuotalivello(combo_fascicoli)
            svuotalivello(combo_sottofascicoli)
            caricamento = False
            ' Si parte dalla carpetta aperta nella finestra principale, se c'è.
            Dim partenza As Integer = combo_origine.FindStringExact(principale.appoggiocategoria)
            ' FindStringExact returns -1 when the carpetta open in principale is not in this list,
            ' for example when it is one of the excluded categories; the first entry is then used.
            ' caricamento is already False here, so this assignment fires
            ' combo_origine_SelectedIndexChanged, which loads the documents.
            If partenza >= 0 Then
                combo_origine.SelectedIndex = partenza
            ElseIf combo_origine.Items.Count > 0 Then
                combo_origine.SelectedIndex = 0
            End If
            ' Selecting the first destination fires combo_carpetta_SelectedIndexChanged, which
            ' fills combo_sottocarpetta for it.
            If combo_carpetta.Items.Count > 0 Then combo_carpetta.SelectedIndex = 0
        Catch ex As Exception
            ' Reset here as well, so a failure partway through loading does not leave every
            ' handler muted for the rest of the form's life.
            caricamento = False
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub combo_origine_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_origine.SelectedIndexChanged
        If caricamento Then Exit Sub
        Try
            ' valorescelto yields 0 when nothing is selected, and caricadocumenti then simply
            ' queries id_carpetta = 0.
            caricadocumenti(valorescelto(combo_origine))
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>Elenca i documenti della carpetta (memo e promemoria hanno un'altra categoria).</summary>
    Private Sub caricadocumenti(ByVal idcarpetta As Integer)
        ' Unchecking ck_tutti fires its handler, which now loops over an already empty list; the
        ' header checkbox always starts unchecked for a new source.
        lista_documenti.Items.Clear()
        ck_tutti.Checked = False
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = "Select * From doc where id_carpetta = ? ORDER BY descrizione Asc"
            cmd.Parameters.Append(cmd.CreateParameter("id_carpetta", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, idcarpetta))
            rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                ' Each row gets three columns: description, date and document id. bt_sposta_Click
                ' reads the id back from SubItems(2), so this column order must not change.
                Dim lvi As ListViewItem = lista_documenti.Items.Add(rs.Fields("descrizione").Value.ToString)
                Try
                    ' A null or non-date value makes CDate throw; the empty cell added in the
                    ' Catch keeps the id in the third column.
                    lvi.SubItems.Add(Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy HH:mm"))
                Catch ex As Exception
                    lvi.SubItems.Add("")
                End Try
                lvi.SubItems.Add(rs.Fields("id").Value.ToString)
                rs.MoveNext()
            End While
            rs.Close()
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub ck_tutti_CheckedChanged(sender As Object, e As EventArgs) Handles ck_tutti.CheckedChanged
        ' Copies the header checkbox state to every row currently listed; unchecking it clears all
        ' individual checks too.
        For Each lvi As ListViewItem In lista_documenti.Items
            lvi.Checked = ck_tutti.Checked
        Next
    End Sub

    ''' <summary>
    ''' Sposta i documenti indicati nella destinazione e restituisce quanti ne ha spostati.
    ''' </summary>
    Public Function spostadocumenti(ByVal iddocumenti As IEnumerable(Of Integer), ByVal idcarpetta As Integer, ByVal nomecarpetta As String, ByVal idsottocarpetta As Integer, ByVal idfascicolo As Integer, ByVal idsottofascicolo As Integer, ByVal destinazione As String) As Integer
        ' One connection serves the whole batch, and each id is read on its own. An id with no
        ' matching row is skipped and not counted, so the result can be lower than the number of
        ' ids passed. Each row is saved by its own Update, so an exception partway through leaves
        ' the earlier rows moved and reaches the caller after the connection is closed.
        Dim spostati As Integer = 0
        Dim cn As New ADODB.Connection
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            For Each iddocumento As Integer In iddocumenti
                Dim rs As New ADODB.Recordset
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = cn
                cmd.CommandText = "Select * From doc where id = ?"
                cmd.Parameters.Append(cmd.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, iddocumento))
                rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                If Not rs.EOF Then
                    ' The category name is written together with the ids, so the text column
                    ' categorie matches id_carpetta. A 0 for a lower level clears that level,
                    ' which places the document directly under the deepest level that was chosen.
                    rs.Fields("categorie").Value = nomecarpetta
                    rs.Fields("id_carpetta").Value = idcarpetta
                    rs.Fields("id_associato").Value = idsottocarpetta
                    rs.Fields("id_fascicolo").Value = idfascicolo
                    rs.Fields("id_sottofascicolo").Value = idsottofascicolo
                    rs.Update()
                    ' The log line is written after Update and reads the description from the same
                    ' open row.
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Documento '" & rs.Fields("descrizione").Value.ToString & "' spostato in '" & destinazione & "' ", True)
                    spostati += 1
                End If
                rs.Close()
            Next
        Finally
            cn.Close()
        End Try
        Return spostati
    End Function

    Private Sub bt_sposta_Click(sender As Object, e As EventArgs) Handles bt_sposta.Click
        ' The destination needs a real carpetta id above 0; the lower levels are optional.
        If lista_documenti.CheckedItems.Count = 0 Or valorescelto(combo_carpetta) <= 0 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Seleziona almeno un documento e la carpetta di destinazione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        msg_show.Dispose()
        msg_show.titolo.Text = "Riorganizza Documenti."
        msg_show.testo.Text = "Sei sicuro di voler spostare " & lista_documenti.CheckedItems.Count & " documenti in '" & combo_carpetta.Text & "' ?!?"
        msg_show.icona = "interrogativo"
        msg_show.bt_Si.Visible = True
        msg_show.bt_no.Visible = True
        msg_show.bt_annulla.Visible = False
        msg_show.bt_annulla.Enabled = False
        msg_show.bt_ok.Visible = False
        msg_show.ShowDialog()
        ' Any answer other than si = 1, including closing the dialog, cancels the move.
        If msg_show.si <> 1 Then Exit Sub

        ' Builds the readable destination path by joining with "|" only the levels whose id is
        ' above 0. For example, carpetta "Contratti" plus sottocarpetta "Fornitori" with no
        ' fascicolo gives "Contratti|Fornitori". The result is used in the log and in the alert.
        Dim destinazione As String = combo_carpetta.Text
        For Each livello As ComboBox In {combo_sottocarpetta, combo_fascicoli, combo_sottofascicoli}
            If valorescelto(livello) > 0 Then destinazione &= "|" & livello.Text
        Next
        Dim iddocumenti As New List(Of Integer)
        For Each lvi As ListViewItem In lista_documenti.CheckedItems
            ' The id comes from the third column written by caricadocumenti.
            iddocumenti.Add(CInt(lvi.SubItems(2).Text))
        Next
        Try
            ' The ids are read from the combos again at this moment; blank lower levels give 0,
            ' which spostadocumenti writes as is.
            Dim spostati As Integer = spostadocumenti(iddocumenti, valorescelto(combo_carpetta), combo_carpetta.Text, valorescelto(combo_sottocarpetta), valorescelto(combo_fascicoli), valorescelto(combo_sottofascicoli), destinazione)
            loading.Alert("Documenti spostati.", spostati & " documenti in " & destinazione, frmAlert.alertTypeEnum.Success)
            ' Reloading the source removes the moved documents from the list, unless the source
            ' and destination carpetta are the same.
            caricadocumenti(valorescelto(combo_origine))
            ' The same flag-then-visualizzadocumenti sequence is used by split_pdf to refresh
            ' principale after changing documents.
            principale.flag = 1
            principale.visualizzadocumenti()
            principale.aggiorna_recenti.Start()
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub combo_carpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpetta.SelectedIndexChanged
        ' Each level change refills its direct child and then resets every deeper level to blank
        ' and disabled, so no stale lower choice survives a change higher up.
        cambialivello(combo_carpetta, combo_sottocarpetta, "Select * From carpette where id_categoria = ? ORDER BY nomecarpetta Asc", "nomecarpetta")
        svuotalivello(combo_fascicoli)
        svuotalivello(combo_sottofascicoli)
    End Sub

    Private Sub combo_sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        cambialivello(combo_sottocarpetta, combo_fascicoli, "Select * From fascicolo where id_associato = ? ORDER BY nomefascicolo Asc", "nomefascicolo")
        svuotalivello(combo_sottofascicoli)
    End Sub

    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        cambialivello(combo_fascicoli, combo_sottofascicoli, "Select * From sottofascicolo where id_fascicolo = ? ORDER BY nomesottofascicolo Asc", "nomesottofascicolo")
    End Sub

    Private Sub cambialivello(padre As ComboBox, figlio As ComboBox, sql As String, campo As String)
        ' During a load the child is left untouched. A parent value of 0 (blank entry or no
        ' selection) empties and disables the child. Otherwise the child is filled from sql with
        ' the parent id as its only ? parameter, and a blank first entry is added.
        If caricamento Then Exit Sub
        Try
            If valorescelto(padre) > 0 Then
                caricalivello(figlio, sql, valorescelto(padre), campo, True)
            Else
                svuotalivello(figlio)
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Riempie un elenco con le righe della query (id e nome); i livelli sotto la carpetta iniziano
    ''' con la voce vuota, valore 0. Con idpadre >= 0 la query riceve l'id del livello sopra.
    ''' </summary>
    Private Sub caricalivello(combo As ComboBox, sql As String, idpadre As Integer, campo As String, vocevuota As Boolean)
        ' The combo is cleared before the connection opens, so a failed query leaves it empty, or
        ' holding only the blank entry.
        combo.Items.Clear()
        If vocevuota Then combo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' -1 means the sql has no placeholder and is opened directly. Any other value,
            ' including 0, is bound to the single ?, although cambialivello only passes ids above
            ' 0.
            If idpadre >= 0 Then
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = cn
                cmd.CommandText = sql
                cmd.Parameters.Append(cmd.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, idpadre))
                rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Else
                rs.Open(sql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            End If
            While Not rs.EOF
                ' Each entry pairs the row id with its display text; valorescelto reads the id
                ' back through Value.
                combo.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(rs.Fields("id").Value), rs.Fields(campo).Value.ToString))
                rs.MoveNext()
            End While
            rs.Close()
        Finally
            cn.Close()
        End Try
        ' Selecting the blank entry while caricamento is True keeps this fill from cascading into
        ' the child's own handler. The combo is enabled only when at least one real row arrived:
        ' with no fascicoli, Count is 1 and the combo stays disabled.
        If vocevuota Then
            Dim prima As Boolean = caricamento
            caricamento = True
            combo.SelectedIndex = 0
            caricamento = prima
            combo.Enabled = combo.Items.Count > 1
        End If
    End Sub

    Private Sub svuotalivello(combo As ComboBox)
        combo.Items.Clear()
        ' Leaves exactly one blank entry with value 0. It is selected without triggering the
        ' cascade and then disabled, so valorescelto returns 0 for this level.
        combo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        Dim prima As Boolean = caricamento
        caricamento = True
        combo.SelectedIndex = 0
        caricamento = prima
        combo.Enabled = False
    End Sub

    Private Function valorescelto(combo As ComboBox) As Integer
        ' Returns 0 both when nothing is selected and when the item is not an ExtendComboBox;
        ' every caller treats 0 as no level chosen.
        Dim voce As inseriscidocumenti.ExtendComboBox = TryCast(combo.SelectedItem, inseriscidocumenti.ExtendComboBox)
        If voce Is Nothing Then Return 0
        Return voce.Value
    End Function


    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Exceptions from Hide are ignored so closing always completes.
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
End Class

''' <summary>
''' Moves one sottofascicolo row, the one selected in visualizza_fascicoli.ListView1 with its id in
''' SubItems(3), under a new category, carpetta and fascicolo, and rewrites that row's doc records
''' to match. The combos form a cascade: caricacat fills the categories on load, and selecting a
''' category runs caricasottocarpette. Selecting a carpetta runs caricafascicoli, and selecting a
''' fascicolo enables Button1, which writes the change. Each step clears the combos below it and
''' disables Button1, so a move can only use a full category, carpetta and fascicolo chain. The
''' handlers also copy the chosen ids into flag fields on principale.
''' </summary>
Public Class sposta_sottofascicolo_di_fascicolo
    ''' <summary>
    ''' Counts consecutive failed connection opens in caricasottocarpette and caricafascicoli. It is
    ''' an Object that starts at 0, and the comparisons with 30 rely on it holding an integer count.
    ''' </summary>
    Dim controlloerrore As Object = 0
#Region "Carica Elementi Combo"
    ''' <summary>
    ''' Fills combo_carpette with one ExtendComboBox per category, holding its id and name, then
    ''' picks a starting entry. Adding items raises no selection event, but setting SelectedIndex or
    ''' Text does, and that starts caricasottocarpette.
    ''' </summary>
    Public Sub caricacat()
        Try
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset

            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            Dim sql As String
            ' The two excluded categories never appear in the list, and the rest are sorted by
            ' name.
            sql = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) " + " ORDER BY categorie Asc"
            rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                combo_carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(rs.Fields("id").Value, rs.Fields("categorie").Value))
                rs.MoveNext()
            End While
            rs.Close()
            cn.Close()
            'SE ARRIVo DA RICERCA FULL TEXT O DI EVENTI DA RICORDARE
            Try

                ' With no category carried over, or with one that is filtered out of the list, the
                ' first category is selected. Otherwise the combo is matched by its text.
                If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                    combo_carpette.SelectedIndex = 0
                Else
                    combo_carpette.Text = principale.appoggiocategoria
                End If
                If principale.appoggiocategoria = "Memo" Then

                    combo_carpette.Text = "Memo"
                End If
            Catch ex As Exception
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default gestione_errore instance first means the next lines use a
            ' fresh form when it is shown as a dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the carpette of the selected category. It empties both lower combos and disables the
    ''' fascicoli combo and Button1, so no earlier fascicolo can still be moved into.
    ''' </summary>
    Public Sub caricasottocarpette()
        combo_sottocarpetta.Items.Clear()
        combo_fascicoli.Items.Clear()
        combo_fascicoli.Enabled = False
        Button1.Enabled = False
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            ' Each failed Open pauses, adds one to this counter and calls the method again; the
            ' error is logged and shown on the 30th consecutive failure, which stops the retries.
            ' The counter is shared with caricafascicoli and is reset to 0 after any successful Open.
            controlloerrore = controlloerrore + 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricasottocarpette()
            Exit Sub
        End Try
        controlloerrore = 0
        Dim selezionatacat As inseriscidocumenti.ExtendComboBox
        selezionatacat = combo_carpette.SelectedItem
        Dim sql As String
        ' The category id comes from the ExtendComboBox value of the selected combo_carpette item.
        sql = "Select * From carpette where id_categoria=" & selezionatacat.Value
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' The leading single-space entry means "no carpetta", and
        ' sottocarpetta_SelectedIndexChanged treats it that way.
        combo_sottocarpetta.Items.Add(" ")
        While Not rs.EOF
            combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(rs.Fields("id").Value, rs.Fields("nomecarpetta").Value))
            rs.MoveNext()
        End While
        ' A keyset cursor gives a real RecordCount. If at least one carpetta was found, the combo
        ' is enabled and turns blue; otherwise it holds only the blank entry and is disabled in
        ' grey.
        If rs.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True
            combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightSkyBlue


        Else
            combo_sottocarpetta.Enabled = False
            combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightGray

        End If
        rs.Close()
        cn.Close()
    End Sub
    ''' <summary>
    ''' Reloads the fascicoli whose id_associato equals the id of the selected carpetta, newest
    ''' first by id. It disables Button1 until a fascicolo is picked again.
    ''' </summary>
    Public Sub caricafascicoli()
        combo_fascicoli.Items.Clear()
        Button1.Enabled = False
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore = controlloerrore + 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricafascicoli()
            Exit Sub
        End Try
        controlloerrore = 0
        Dim selezionatacat As inseriscidocumenti.ExtendComboBox
        selezionatacat = combo_sottocarpetta.SelectedItem
        Dim sql As String
        ' id_associato goes through cint in the query, so the stored value is matched as an
        ' integer.
        sql = "Select * From fascicolo where cint(id_associato)=" & selezionatacat.Value & " ORDER BY id Desc"
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' The blank first entry again means "no fascicolo", and
        ' combo_fascicoli_SelectedIndexChanged handles it.
        combo_fascicoli.Items.Add(" ")
        While Not rs.EOF
            combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(rs.Fields("id").Value, rs.Fields("nomefascicolo").Value))
            rs.MoveNext()
        End While
        ' If at least one fascicolo was found, the combo is enabled in cyan; otherwise only the
        ' blank entry is left and it is disabled in yellow.
        If rs.RecordCount >= 1 Then
            combo_fascicoli.Enabled = True
            combo_fascicoli.StateCommon.ComboBox.Back.Color1 = Color.LightCyan

        Else
            combo_fascicoli.Enabled = False
            combo_fascicoli.StateCommon.ComboBox.Back.Color1 = Color.LightYellow
        End If
        rs.Close()
        cn.Close()
    End Sub
#End Region
    ''' <summary>
    ''' Closing the form only hides it, and any exception from Hide is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub sposta_in_un_altra_sottocarpetta_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost on and straight off brings the form to the front without keeping it
        ' above other windows.
        Me.TopMost = True : Me.TopMost = False
        Icon = principale.Icon
        loading.Pausa(0)
        ' Loading the categories also starts the cascade, because it selects a starting category.
        caricacat()
        ' Shows the name from the first selected item of visualizza_sottocarpette.ListView1, so
        ' that list must have a selection when the form loads.
        nome_fascicolo.Text = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(0).Text
        Button1.Enabled = False
        ' The header is 35 lighter than the base colour on each channel; for example, 100, 60, 20
        ' becomes 135, 95, 55. A base value above 220 would push a channel past 255, which
        ' Color.FromArgb rejects.
        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Regular)
        ' Integer division centres the title in its parent: a parent 400 wide with a title 120
        ' wide gives Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub
    Private Sub carpette_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpette.SelectedIndexChanged
        caricasottocarpette()
    End Sub
    ''' <summary>
    ''' The blank entry resets the principale flags to "0" and empties and disables the fascicoli
    ''' combo. A real carpetta has its id looked up, saved to principale, and then its fascicoli are
    ''' loaded.
    ''' </summary>
    Private Sub sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        If combo_sottocarpetta.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()
            principale.flag_aggiungicarpetta_idassociato = "0"
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Button1.Enabled = False
            Exit Sub
        End If

        Dim selezionatacat As inseriscidocumenti.ExtendComboBox
        selezionatacat = combo_carpette.SelectedItem
        principale.flag_aggiungifascicolo_idassociato = "0"


        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Dim sql As String
        ' The carpetta is found by category id and displayed name; single quotes are doubled, so
        ' Dell'Anno is sent as 'Dell''Anno'.
        sql = "Select * From carpette where id_categoria=" & selezionatacat.Value & " and nomecarpetta= '" & combo_sottocarpetta.Text.Replace("'", "''") & "'"
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' The id is read from the first matching row.
        principale.flag_aggiungicarpetta_idassociato = rs.Fields("id").Value
        rs.Close()
        cn.Close()
        caricafascicoli()
    End Sub
    ''' <summary>
    ''' Writes the move. The sottofascicolo row gets the new carpetta, fascicolo and sottocarpetta
    ''' ids, then each doc row with that id_sottofascicolo gets the category text and the same three
    ''' ids.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            Dim selezionata_sottocarpetta As inseriscidocumenti.ExtendComboBox
            Dim selezionatacat As inseriscidocumenti.ExtendComboBox
            Dim selezionato_fascicolo As inseriscidocumenti.ExtendComboBox
            selezionata_sottocarpetta = combo_sottocarpetta.SelectedItem
            selezionatacat = Me.combo_carpette.SelectedItem
            selezionato_fascicolo = Me.combo_fascicoli.SelectedItem
            ' Both queries read the id from SubItems(3) of the selected list item, so that item
            ' must stay selected until the second query has been opened.
            rs.Open("Select * From sottofascicolo where CInt(id)=" & CInt(visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(3).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                rs.Fields("id_carpetta").Value = selezionatacat.Value
                rs.Fields("id_fascicolo").Value = selezionato_fascicolo.Value
                rs.Fields("id_sottocarpetta").Value = selezionata_sottocarpetta.Value
                ' Each Update commits the current row at once; there is no transaction around the
                ' two loops.
                rs.Update(, )
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Sottocarpetta " + nome_fascicolo.Text + " spostata nel fascicolo " + combo_fascicoli.Text, True)
                rs.MoveNext()
            End While
            rs.Close()
            rs.Open("Select * From doc where CInt(id_sottofascicolo)  = " & CInt(visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(3).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                ' doc keeps the category both as text, taken from the combo, and as an id; in doc
                ' the carpetta id goes into id_associato.
                rs.Fields("categorie").Value = combo_carpette.Text
                rs.Fields("id_carpetta").Value = selezionatacat.Value
                rs.Fields("id_fascicolo").Value = selezionato_fascicolo.Value
                rs.Fields("id_associato").Value = selezionata_sottocarpetta.Value
                rs.Update(, )
                rs.MoveNext()
            End While
            rs.Close()
            cn.Close()
            principale.operazioneconclusa()

            ' The moved item is removed from the list only after both tables have been updated.
            visualizza_fascicoli.ListView1.SelectedItems(0).Remove()

            loading.Pausa(9000)
            Me.Close()
            ' Close does not end this method, so the category counters are refreshed after the
            ' form has been hidden.
            principale.aggiornatotalecontatorecategorie()
        Catch ex As Exception
            ' Only objects that are still open get closed. Rows already written by earlier Update
            ' calls are not reverted here before the error is logged and shown.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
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
    Private Sub nome_sottocarpetta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nome_fascicolo.KeyPress
        ' Each key typed into the name box is passed to loading.controllo_inserimento, which
        ' receives the event arguments.
        loading.controllo_inserimento(e)
    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The blank entry resets the two principale flags and disables Button1. A real fascicolo has
    ''' its id saved to principale, and Button1 is enabled only when the lookup found a row.
    ''' </summary>
    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        If combo_fascicoli.Text = " " Then
            Button1.Enabled = False
            principale.flag_aggiungifascicolo_idassociato = "0"
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Exit Sub
        End If
        Dim selezionatacat As inseriscidocumenti.ExtendComboBox
        selezionatacat = combo_sottocarpetta.SelectedItem
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Dim sql As String
        ' This lookup compares id_associato without cint, unlike the query in caricafascicoli, and
        ' matches the quoted, apostrophe-doubled name.
        sql = "Select * From fascicolo where id_associato=" & selezionatacat.Value & " and nomefascicolo= '" & combo_fascicoli.Text.Replace("'", "''") & "'"
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        principale.flag_aggiungifascicolo_idassociato = rs.Fields("id").Value
        If rs.RecordCount >= 1 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
        rs.Close()
        cn.Close()
    End Sub
End Class

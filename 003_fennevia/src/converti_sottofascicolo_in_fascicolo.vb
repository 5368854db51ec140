''' <summary>
''' Turns a sottofascicolo record, selected in visualizza_fascicoli.ListView1, into a new fascicolo
''' record placed under a category and carpetta that the user picks, and moves its doc rows across.
''' On load, caricacat fills combo_carpette, and a change of category runs caricasottocarpette to
''' refill combo_sottocarpetta. Picking a sottocarpetta enables bt_ok and stores its id in
''' principale. Bt_ok_Click reads the source id from the fourth column of the selected list item,
''' then calls ricavaicona and creafascicolo, rewrites the docs and deletes the source row. Every
''' method opens and closes its own ADODB connection, and controlloerrore is the only state kept
''' between calls.
''' </summary>
Public Class converti_sottofascicolo_in_fascicolo
    ''' <summary>
    ''' Counts consecutive connection failures in caricasottocarpette; it goes back to 0 after a
    ''' successful open or after the 30th failure.
    ''' </summary>
    Dim controlloerrore = 0

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Close()
    End Sub
    ''' <summary>
    ''' Returns the icona column of the row whose id matches in the table named by nometabella. That
    ''' name is concatenated into the SQL, so it must be a real table. If no row matches, reading
    ''' the field at EOF raises an error, which Bt_ok_Click catches.
    ''' </summary>
    Function ricavaicona(nometabella As String, id As Integer) As String
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.RecordsetClass
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        rs.Open("Select * From " & nometabella & " where id=" & id, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The value is copied out before the recordset is closed, because fields cannot be read
        ' from a closed recordset.
        Dim stringa = rs.Fields("icona").Value
        rs.Close()
        connessione.Close()
        Return stringa


    End Function
    ''' <summary>
    ''' Adds an ExtendComboBox holding (id, name) for each categorie row other than 'Eventi da
    ''' ricordare' and 'Memo', sorted by name, then preselects an entry from
    ''' principale.appoggiocategoria. Items are appended without clearing the list first.
    ''' </summary>
    Sub caricacat()
        Try
            Dim connessione As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
            Dim sql As String = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While rs.EOF = False
                combo_carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(rs.Fields("id").Value()), rs.Fields("categorie").Value))
                rs.MoveNext()
            End While
            rs.Close()
            connessione.Close()
            Try
                ' An empty value, or a category the query left out, falls back to the first item,
                ' and that selection raises SelectedIndexChanged and loads the subfolders. With an
                ' empty list, SelectedIndex = 0 throws and the inner handler below takes over.
                If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                    combo_carpette.SelectedIndex = 0
                Else
                    combo_carpette.Text = principale.appoggiocategoria
                End If
                ' Memo is excluded from the list, so this only sets the displayed text.
                If principale.appoggiocategoria = "Memo" Then
                    combo_carpette.Text = "Memo"
                End If
            Catch ex As Exception
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ")
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ")

            End Try

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ")
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ")

            ' Disposing the default form instance first makes the next access create a fresh one,
            ' so earlier text does not carry over into the dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Fills combo_sottocarpetta with the carpette rows of the selected category and enables it,
    ''' with a light blue background, only when RecordCount is 1 or more.
    ''' </summary>
    Sub caricasottocarpette()
        combo_sottocarpetta.Items.Clear()
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            ' If the connection cannot be opened, the method waits, counts the failure and calls
            ' itself again until the count reaches 30, when the error dialog appears and it stops.
            loading.Pausa(900000000000000000)
            ' Trace: failures 1 to 29 call this method again after the pause. On the 30th, it
            ' logs, shows the dialog, resets the counter and stops. Each level then returns
            ' through Exit Sub. attendere is closed on every failure.
            controlloerrore = controlloerrore + 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ")
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ")
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore < 30 Then
                caricasottocarpette()
            Else
                controlloerrore = 0
            End If
            Exit Sub


        End Try
        controlloerrore = 0
        ' This sits outside the Try, so if no category is selected, combobox is Nothing and the
        ' error reaches the caller.
        Dim combobox As inseriscidocumenti.ExtendComboBox = combo_carpette.SelectedItem
        Dim sql As String
        sql = "Select * From carpette where id_categoria=" & combobox.Value
        rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        While rs.EOF = False
            combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(rs.Fields("id").Value()), rs.Fields("nomecarpetta").Value))
            rs.MoveNext()
        End While
        If rs.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True
            combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightSkyBlue
        Else
            combo_sottocarpetta.Enabled = False
            combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightGray
        End If
        rs.Close()
        connessione.Close()
    End Sub
    ''' <summary>
    ''' Adds a row to the fascicolo table, opened by table name, with the name from
    ''' nome_sottofascicolo, the given icon, id_gruppo 0 and id_associato taken from the selected
    ''' sottocarpetta. It returns the new id, which Bt_ok_Click converts to Integer.
    ''' </summary>
    Public Function creafascicolo(iconanuova As String) As String
        Dim combobox As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem
        'CREAZIONE DEL FASCICOLO
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.RecordsetClass
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        rs.Open("fascicolo", connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("nomefascicolo").Value = nome_sottofascicolo.Text
        ' For example, if ricavaicona returns "", the string parameter is set to "0" and that
        ' value is stored as the icon.
        If iconanuova = "" Then
            iconanuova = 0

        End If
        rs.Fields("icona").Value = iconanuova
        rs.Fields("id_gruppo").Value = 0
        rs.Fields("id_associato").Value = combobox.Value
        rs.Update()
        ' The new dossier's id is read back from the row just added.
        Dim stringa = rs.Fields("id").Value
        rs.Close()
        connessione.Close()
        Return stringa

    End Function

    ''' <summary>
    ''' Closing only hides the form, and any error while hiding is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Converti_sottofascicolo_in_fascicolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The categories load before the permission check. A user without raccoglitori_modifica,
        ' unless the id text is "Programmatore", gets the message and the form closes before any
        ' styling or prefilling.
        caricacat()
        If login.raccoglitori_modifica = False Then
            If login.txt_idutente.Text <> "Programmatore" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Me.Close()
                Exit Sub
            End If
        End If
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        DoubleBuffered = True

        ' Switching TopMost on and then off brings the window to the front without keeping it
        ' above other windows.
        TopMost = True
        TopMost = False
        ' The version suffix is stripped first and then appended, so reloading never stacks it: "X
        ' - v.1.2" becomes "X" and then "X - v.1.2" again.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Text = Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        Me.Icon = loading.Icon
        Try
            ' Prefills from the selected list items. With no selection, SelectedItems(0) throws
            ' and the remaining assignments are skipped silently. Both combos take the same text
            ' from principale.ListView1.
            nome_sottofascicolo.Text = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(0).Text
            combo_carpette.Text = principale.ListView1.SelectedItems(0).SubItems(0).Text
            combo_sottocarpetta.Text = principale.ListView1.SelectedItems(0).SubItems(0).Text
        Catch ex As Exception

        End Try



        ' Each colour channel is made 35 lighter. Color.FromArgb accepts only 0 to 255, so a base
        ' of 220 gives 255, while 230 gives 265 and throws.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_ok.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title inside its parent, for example (400 \ 2) - (121 \ 2)
        ' = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' A single space clears the three principale flags and skips the lookup. For any other text,
    ''' the carpette id matching the selected category and this name is stored in
    ''' principale.flag_aggiungicarpetta_idassociato.
    ''' </summary>
    Private Sub Combo_sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        If Len(combo_sottocarpetta.Text) > 0 Then
            bt_ok.Enabled = True
        Else
            bt_ok.Enabled = False
        End If

        If combo_sottocarpetta.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            principale.flag_aggiungicarpetta_idassociato = "0"
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Exit Sub
        End If
        Dim combobox As inseriscidocumenti.ExtendComboBox = combo_carpette.SelectedItem
        principale.flag_aggiungifascicolo_idassociato = "0"
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        Dim sql As String
        sql = "Select * From carpette where id_categoria=" & combobox.Value & " and nomecarpetta= ?"
        Dim comando As New ADODB.Command
        comando.ActiveConnection = connessione
        comando.CommandText = sql
        ' The name is passed as a parameter whose size is at least 1, so an empty name still
        ' yields a valid parameter. If no row matches, reading id at EOF throws, and nothing here
        ' catches it.
        comando.Parameters.Append(comando.CreateParameter("nomecarpetta", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(combo_sottocarpetta.Text)), combo_sottocarpetta.Text))
        rs.Open(comando, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        principale.flag_aggiungicarpetta_idassociato = rs.Fields("id").Value()
        rs.Close()
        connessione.Close()
    End Sub

    Private Sub Combo_carpette_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpette.SelectedIndexChanged
        ' The subfolder list is reloaded first, so the button state reflects the refilled
        ' combo_sottocarpetta.
        caricasottocarpette()
        If Len(combo_sottocarpetta.Text) > 0 Then
            bt_ok.Enabled = True
        Else
            bt_ok.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The order matters: the fascicolo is created first so that its id can be written on each doc,
    ''' the docs are moved next, and only then is the source sottofascicolo row deleted and its list
    ''' item removed.
    ''' </summary>
    Private Sub Bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()

            Dim combobox As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem
            Dim combobox2 As inseriscidocumenti.ExtendComboBox = combo_carpette.SelectedItem
            ' Column index 3 of the selected item holds the sottofascicolo id. That id selects the
            ' icon copied to the new fascicolo and, below, the docs to move and the row to delete.
            Dim id_new_fascicolo As Integer = creafascicolo(ricavaicona("sottofascicolo", CInt(visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(3).Text)))
            rs.Open("Select * From doc where CInt(id_sottofascicolo)  = " & CInt(visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(3).Text), connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Each document is saved by its own Update. If something fails partway, the new
            ' dossier and any rows already updated stay as they are, and the catch closes the
            ' connection, logs and reports.
            While rs.EOF = False
                loading.Pausa(0)
                ' Memo docs keep their category and get the chosen category in legame_memo and
                ' id_legame_memo. All other docs have categorie and id_carpetta replaced.
                If rs.Fields("categorie").Value = "Memo" Then
                    rs.Fields("legame_memo").Value = combo_carpette.Text
                    rs.Fields("id_legame_memo").Value = combobox2.Value()
                Else
                    rs.Fields("categorie").Value = combo_carpette.Text
                    rs.Fields("id_carpetta").Value = combobox2.Value()
                End If
                ' Every doc is pointed at the new fascicolo and the chosen sottocarpetta.
                rs.Fields("id_fascicolo").Value = id_new_fascicolo
                rs.Fields("id_associato").Value = combobox.Value()
                rs.Fields("id_sottofascicolo").Value = 0 'cancella gli id dal sottofascicolo per spostarli nella sottocarpetta scelta dall'utente
                rs.Update()
                rs.MoveNext()
            End While
            rs.Close()


            'CANCELLAZIONE SOTTOFASCICOLO SCELTO
            rs.Open("Select * From sottofascicolo where id= " & CInt(visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(3).Text), connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Each row whose id matches is deleted in turn.
            While rs.EOF = False
                rs.Delete()
                rs.MoveNext()
            End While
            rs.Close()

            connessione.Close()
            ' The list item is removed only after the database changes and the connection close
            ' have succeeded, so a failure leaves the item in place.
            visualizza_fascicoli.ListView1.SelectedItems(0).Remove()


            visualizza_sottocarpette.caricadocumenti()

            loading.Pausa(9000)
            principale.operazioneconclusa()
            Me.Close()
        Catch ex As Exception
            Try
                ' A pending edit is cancelled before closing, since closing while an edit is in
                ' progress can raise an error. Each cleanup step has its own Try, so a failure
                ' there cannot stop the logging and the dialog.
                If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then
                    If rs.EditMode <> ADODB.EditModeEnum.adEditNone Then rs.CancelUpdate()
                    rs.Close()
                End If
            Catch
            End Try
            Try
                If connessione.State <> ADODB.ObjectStateEnum.adStateClosed Then connessione.Close()
            Catch
            End Try
            loading.ScriviLogErroreData("  ***  ")
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ")
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
            Exit Sub
        End Try
    End Sub


End Class

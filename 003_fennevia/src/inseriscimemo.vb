' Collects a memo (title, description, text, expiry date, reminder days, highlight flag) and its
' place in a four-level cascade of category, sub-folder, dossier and sub-dossier, then saves it as
' a new row in the doc table. Load checks permissions, fills the category combo with caricacat,
' may run controlloattivazione, and presets the combos from the calling page. Each combo's
' SelectedIndexChanged handler clears and refills the next level through caricasottocarpette,
' caricafascicoli or caricasottofascicoli, and copies the selected id into principale's flag
' fields. caricacat, caricafascicoli and caricasottofascicoli share the controlloerrore retry
' counter. Saving validates the input, resets the sort and date filters on three viewer forms,
' inserts the record, refreshes the lists and closes the form.
Imports System.Windows
Imports ADODB

Public Class inseriscimemo

    ''' <summary>
    ''' Set by the opener before the form is shown. Load compares it with "principale",
    ''' "vis_sottocarpette" and "vis_fascicolo" to preset the category. After a save,
    ''' visualizza_sottocarpette is reloaded only when it equals "vis_sottocarpette". Because it is
    ''' declared Object, these comparisons are late-bound.
    ''' </summary>
    Public page As Object

    ''' <summary>
    ''' Decides which lower levels Load presets and where the names come from. "principale" takes
    ''' the sub-folder from ListView1's first selected item. The vis_* values copy names from the
    ''' viewer forms, going one level deeper for each.
    ''' </summary>
    Public pagecontrollosottocarpetta As Object

    Dim flag_aggiungicarpetta_idassociato As Object = 0
    ''' <summary>
    ''' Failure counter for connection opens, shared by caricacat, caricafascicoli and
    ''' caricasottofascicoli. Each of them resets it to 0 after a successful open, and also after
    ''' reaching 30 and reporting the error.
    ''' </summary>
    Dim controlloerrore As Object = 0

    ''' <summary>
    ''' Shown in gray in note_file while it is empty and unfocused. The save check treats a
    ''' description equal to this text as empty, so the placeholder is never stored.
    ''' </summary>
    Dim placeholderText As String = "Inserisci del testo qui..."

    ''' <summary>
    ''' Keeps the last context menu built on right-click, so the next right-click can dispose it
    ''' before creating a new one.
    ''' </summary>
    Private menuNote As ContextMenuStrip


    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()


    End Sub
    ''' <summary>
    ''' Fills combo_carpetta with every category except 'Eventi da ricordare' and 'Memo', sorted by
    ''' name, then picks an entry based on principale.appoggiocategoria. An error while opening the
    ''' connection goes to the recursive retry path. Any other error goes to the outer Catch, which
    ''' logs it and shows the error dialog.
    ''' </summary>
    Sub caricacat()

        Try


            Dim connessione_db_SCELTA As New ADODB.Connection
            Dim rs_SCELTA As New ADODB.Recordset

            Try


                ' Only the open is inside this inner Try, so only connection failures are retried.
                ' Query errors fall through to the outer handler.
                connessione_db_SCELTA.ConnectionString = fennevia.loading.stringa_connect_db

                connessione_db_SCELTA.Open()
            Catch ex As Exception
                loading.Pausa(900000000000000000)
                ' Failures are counted across the recursive calls. On exactly the 30th, the
                ' message and the trace with spaces removed are logged, and gestione_errore is
                ' disposed and shown again as a fresh dialog.
                controlloerrore = controlloerrore + 1
                If controlloerrore = 30 Then
                    fennevia.loading.ScriviLogErroreData("  ***  ", False)
                    fennevia.loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    fennevia.loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    fennevia.loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End If
                attendere.Close()
                ' Retries by calling itself again until the 30th failure, which shows the error
                ' and stops retrying.
                If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
                caricacat()
                Exit Sub

            End Try
            ' A successful open clears the count, so a later outage again gets its full 30
            ' attempts.
            controlloerrore = 0

            Dim SQL As String


            ' Both excluded names are handled separately: 'Memo' becomes the stored category of
            ' every record this form saves.
            SQL = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"

            rs_SCELTA.Open(SQL, connessione_db_SCELTA, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            ' Clearing first keeps repeated calls from duplicating entries, for example the reload
            ' after crea_carpette during a save.
            combo_carpetta.Items.Clear()
            ' Each row becomes an ExtendComboBox holding the id as Value and the name as text.
            ' Later handlers read Value back from SelectedItem.
            While rs_SCELTA.EOF <> True
                'Aggiunge gli Items all'elenco


                combo_carpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(rs_SCELTA.Fields("id").Value, rs_SCELTA.Fields("categorie").Value))

                rs_SCELTA.MoveNext()

            End While
            rs_SCELTA.Close()
            connessione_db_SCELTA.Close()

            Try

                ' Setting SelectedIndex on an empty list would throw, so preselection is skipped
                ' when no categories exist.
                If combo_carpetta.Items.Count > 0 Then

                    ' An empty value, or 'Eventi da ricordare' (which is not in the list), selects
                    ' the first item. Any other value is matched by text. Setting SelectedIndex
                    ' fires ComboBox1_SelectedIndexChanged, which loads the sub-folders. Since
                    ' 'Memo' is also excluded from the list, "Memo" is only written as text.
                    If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                        combo_carpetta.SelectedIndex = 0
                    Else
                        combo_carpetta.Text = principale.appoggiocategoria
                    End If
                    If principale.appoggiocategoria = "Memo" Then
                        combo_carpetta.Text = "Memo"
                    End If
                Else


                End If
            Catch ex As Exception
                ' A failure during preselection is only logged. The filled list stays and no
                ' dialog is shown.
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try

        Catch ex As Exception
            ' Catches errors from the query and the fill loop. The user sees the error dialog, and
            ' the combo may be partly filled.
            attendere.Close()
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
    ''' Resets the sub-folder list and clears and disables the dossier and sub-dossier combos. It
    ''' then reloads sub-folders from carpette rows whose id_categoria matches the selected
    ''' category's id. There is no retry here, so an open failure propagates to the selection
    ''' handler.
    ''' </summary>
    Sub caricasottocarpette()


        combo_sottocarpetta.Text = ""
        combo_sottocarpetta.Items.Clear()

        combo_fascicoli.Text = ""
        combo_fascicoli.Items.Clear()

        combo_fascicoli.Enabled = False


        combo_sottofascicoli.Text = ""
        combo_sottofascicoli.Items.Clear()

        combo_sottofascicoli.Enabled = False


        Dim connessione_db_SCELTA As New ADODB.Connection
        Dim rs_SCELTA As New ADODB.Recordset

        connessione_db_SCELTA.ConnectionString = fennevia.loading.stringa_connect_db

        connessione_db_SCELTA.Open()

        ' Category text of 2 characters or less counts as no valid choice. The method closes the
        ' connection and selects index 0, which fires the selection handler again and re-enters
        ' this method with the first category.
        If Len(combo_carpetta.Text) > 2 Then
            Dim SQL As String

            Dim app_carpetta As inseriscidocumenti.ExtendComboBox = combo_carpetta.SelectedItem


            ' The numeric id is concatenated straight into the SQL text, with no quotes.
            SQL = "Select * From carpette where id_categoria=" & app_carpetta.Value & ""


            rs_SCELTA.Open(SQL, connessione_db_SCELTA, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' The leading " " entry is a plain string, not an ExtendComboBox.
            ' sottocarpetta_SelectedIndexChanged spots it by its text, and the save code reads
            ' SelectedItem with TryCast for this reason.
            combo_sottocarpetta.Items.Add(" ")

            While rs_SCELTA.EOF <> True


                combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(rs_SCELTA.Fields("id").Value, rs_SCELTA.Fields("nomecarpetta").Value))

                rs_SCELTA.MoveNext()

            End While


            ' The combo is enabled only when the recordset reports at least one row. Otherwise
            ' only the blank entry remains and the combo stays disabled.
            If rs_SCELTA.RecordCount >= 1 Then
                combo_sottocarpetta.Enabled = True
            Else
                combo_sottocarpetta.Enabled = False


            End If

            rs_SCELTA.Close()
            connessione_db_SCELTA.Close()


        Else
            connessione_db_SCELTA.Close()
            combo_carpetta.SelectedIndex = 0

        End If


    End Sub

    ''' <summary>
    ''' Refills combo_fascicoli from fascicolo rows linked to the selected sub-folder, newest id
    ''' first. It uses the same connection retry pattern as caricacat. Query errors are swallowed,
    ''' leaving the list empty or partly filled.
    ''' </summary>
    Sub caricafascicoli()

        combo_fascicoli.Items.Clear()

        Dim connessione_db_SCELTA As New ADODB.Connection
        Dim rs_SCELTA As New ADODB.Recordset
        Dim SQL As String
        Try


            connessione_db_SCELTA.ConnectionString = fennevia.loading.stringa_connect_db

            connessione_db_SCELTA.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore = controlloerrore + 1
            If controlloerrore = 30 Then
                fennevia.loading.ScriviLogErroreData("  ***  ", False)
                fennevia.loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                fennevia.loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                fennevia.loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricafascicoli()
            Exit Sub

        End Try
        controlloerrore = 0
        Try

            Dim app_carpetta As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem
            ' The query converts id_associato with cint so it compares numerically with the
            ' sub-folder id.
            SQL = "Select * From fascicolo where cint(id_associato)=" & app_carpetta.Value & " ORDER BY id Desc"


            rs_SCELTA.Open(SQL, connessione_db_SCELTA, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' A plain " " string is added as the first entry. combo_fascicoli_SelectedIndexChanged
            ' recognizes it by its text and clears the sub-dossier level.
            combo_fascicoli.Items.Add(" ")


            While rs_SCELTA.EOF <> True


                combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(rs_SCELTA.Fields("id").Value, rs_SCELTA.Fields("nomefascicolo").Value))
                rs_SCELTA.MoveNext()

            End While


            If rs_SCELTA.RecordCount >= 1 Then
                combo_fascicoli.Enabled = True

            Else
                combo_fascicoli.Enabled = False


            End If

            rs_SCELTA.Close()
        Catch ex As Exception

        End Try
        ' The close sits outside the Try, so it runs even when the query failed.
        connessione_db_SCELTA.Close()

    End Sub

    ''' <summary>
    ''' Refills combo_sottofascicoli from sottofascicolo rows of the selected dossier, newest first,
    ''' with the same retry pattern. The query has no Try of its own, so its errors reach
    ''' combo_fascicoli_SelectedIndexChanged.
    ''' </summary>
    Sub caricasottofascicoli()

        combo_sottofascicoli.Items.Clear()

        Dim connessione_db_SCELTA As New ADODB.Connection
        Dim rs_SCELTA As New ADODB.Recordset
        Dim SQL As String
        Try


            connessione_db_SCELTA.ConnectionString = fennevia.loading.stringa_connect_db

            connessione_db_SCELTA.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore = controlloerrore + 1
            If controlloerrore = 30 Then
                fennevia.loading.ScriviLogErroreData("  ***  ", False)
                fennevia.loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                fennevia.loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                fennevia.loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricasottofascicoli()
            Exit Sub

        End Try
        controlloerrore = 0
        Dim app_carpetta As inseriscidocumenti.ExtendComboBox = combo_fascicoli.SelectedItem
        SQL = "Select * From sottofascicolo where id_fascicolo=" & app_carpetta.Value & " ORDER BY id Desc"


        rs_SCELTA.Open(SQL, connessione_db_SCELTA, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        ' Here the blank entry is an ExtendComboBox with Value 0. The save code can cast it
        ' directly, and its 0 fails the "> 0" test, so the stored sub-dossier id stays 0.
        combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))


        While rs_SCELTA.EOF <> True


            combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(rs_SCELTA.Fields("id").Value, rs_SCELTA.Fields("nomesottofascicolo").Value))
            rs_SCELTA.MoveNext()

        End While
        If rs_SCELTA.RecordCount >= 1 Then
            combo_sottofascicoli.Enabled = True

        Else
            combo_sottofascicoli.Enabled = False


        End If

        rs_SCELTA.Close()
        connessione_db_SCELTA.Close()

    End Sub


    ''' <summary>
    ''' Hides the form once it has closed. Any exception from Hide is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try

            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the placeholder is shown, permission is checked, categories are loaded,
    ''' and only then are the days list, date format and presets from the opener applied.
    ''' </summary>
    Private Sub inseriscimemo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowPlaceholderText()

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        Me.TopMost = True

        Me.Icon = principale.Icon
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        ' A user without documenti_inserisci is refused, unless txt_idutente reads
        ' "Programmatore". The form closes before any database access.
        If login.documenti_inserisci = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
            'controllo preventivo se sei già loggato con user normale
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()

            Me.Close()
            Exit Sub
        End If

        loading.Pausa(0)

        caricacat()

        If principale.verificaattivazione = "no" Then
            controlloattivazione()
        End If

        loading.Pausa(0)


        ' Adds 0 to 30 inclusive, 31 items. The counter is added and then incremented, and the
        ' loop stops once it reaches 31. Index 4 selects the value 4.
        Dim conteggioGiorni As Integer
        conteggioGiorni = 0
        Do
            giorni.Items.Add(conteggioGiorni)
            conteggioGiorni = conteggioGiorni + 1
        Loop Until conteggioGiorni > 30

        giorni.SelectedIndex = 4

        Me.TopMost = False


        ' Matches the "dd/MM/yyyy HH:mm" format used when the expiry date is written to
        ' datascadenza.
        txt_data.Format = DateTimePickerFormat.Custom
        txt_data.CustomFormat = "dd/MM/yyyy HH:mm"

        ' Presets are applied from the top level down, with pauses between them. Each Text change
        ' that matches an entry fires that combo's selection handler, which refills the level
        ' below before that level's name is set.
        If page = "principale" Or page = "vis_sottocarpette" Or page = "vis_fascicolo" Then
            combo_carpetta.Text = principale.appoggiocategoria
            loading.Pausa(90)
        End If

        If pagecontrollosottocarpetta = "principale" Then
            ' Needs at least one selected item in principale.ListView1, otherwise the index
            ' throws.
            combo_sottocarpetta.Text = principale.ListView1.SelectedItems(0).SubItems(0).Text

            loading.Pausa(90)

        End If
        If pagecontrollosottocarpetta = "vis_sottocarpette" Then
            loading.Pausa(90)

            combo_sottocarpetta.Text = visualizza_sottocarpette.nomesottocarpette

        End If
        If pagecontrollosottocarpetta = "vis_fascicolo" Then
            combo_sottocarpetta.Text = visualizza_sottocarpette.nomesottocarpette
            loading.Pausa(90)

            combo_fascicoli.Text = visualizza_fascicoli.nomefascicolo
        End If
        If pagecontrollosottocarpetta = "vis_sottofascicolo" Then
            combo_sottocarpetta.Text = visualizza_sottocarpette.nomesottocarpette
            loading.Pausa(90)

            combo_fascicoli.Text = visualizza_fascicoli.nomefascicolo
            loading.Pausa(90)

            combo_sottofascicoli.Text = visualizza_sottofascicoli.nomesottofascicolo

        End If

        ' Each theme component is raised by 35, so each must be 220 or less for Color.FromArgb to
        ' accept it. For example, 20, 40, 60 becomes 55, 75, 95.
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centers the title in its parent. For example, a 300-wide parent and a
        ' 100-wide label give Left = 150 - 50 = 100.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            'azione se preme escape
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Counts all rows in doc. If the count reaches principale.maxinserimentigratis,
    ''' splashdonazione is shown with conta set from the count. Errors are only logged. The
    ''' recordset and connection are closed only on the branch where the count is below the limit.
    ''' </summary>
    Public Sub controlloattivazione()
        Try


            Dim connessione_db As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            connessione_db.ConnectionString = fennevia.loading.stringa_connect_db
            connessione_db.Open()
            Dim SQL As String

            SQL = "Select COUNT(*) as TotalRecords From doc"

            rs.Open(SQL, connessione_db, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If rs.Fields("TotalRecords").Value >= principale.maxinserimentigratis Then

                DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False

                splashdonazione.Dispose()
                ' Divides the total record count by 9, so 90 records give 10.
                splashdonazione.conta = CInt(rs.Fields("TotalRecords").Value) / 9
                splashdonazione.ShowDialog()


            Else
                rs.Close()
                connessione_db.Close()


            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every category change, including the ones caricacat triggers through SelectedIndex.
    ''' The count check skips work while the list is empty.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpetta.SelectedIndexChanged
        If combo_carpetta.Items.Count > 0 Then


            caricasottocarpette()


        End If

    End Sub

    ''' <summary>
    ''' The blank " " entry sets the three principale flags to "0", and clears and disables the
    ''' dossier and sub-dossier combos. Any other entry publishes its id and loads that sub-folder's
    ''' dossiers.
    ''' </summary>
    Private Sub sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged


        If combo_sottocarpetta.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"


            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()
            principale.flag_aggiungicarpetta_idassociato = "0"

            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()


            principale.flag_aggiungisottofascicolo_idassociato = "0"

            Exit Sub
        Else

            ' A direct cast is fine here, because every entry except the blank one is an
            ' ExtendComboBox.
            Dim carpetta_selezionata As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem


            principale.flag_aggiungicarpetta_idassociato = carpetta_selezionata.Value

            caricafascicoli()


        End If
    End Sub

    Private Sub titolo_KeyPress(sender As Object, e As KeyPressEventArgs)
        loading.controllo_inserimento(e)
    End Sub

    Private Sub titolo_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Each keystroke in the description passes through loading.controllo_inserimento, which
    ''' receives the event args.
    ''' </summary>
    Private Sub note_file_KeyPress(sender As Object, e As KeyPressEventArgs) Handles note_file.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Private Sub note_file_TextChanged(sender As Object, e As EventArgs) Handles note_file.TextChanged

    End Sub
    Private Sub testo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testo.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Private Sub testo_TextChanged(sender As Object, e As EventArgs) Handles testo.TextChanged


    End Sub

    ''' <summary>
    ''' Checks the inputs in order: title, description, category. Each failing check shows a message
    ''' and aborts. It then resets the viewer filters, finds the 'Memo' category id, inserts the
    ''' record and refreshes the lists. Any error is logged, shown, and closes the form.
    ''' </summary>
    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles bt_salva.Click
        Try


            ' The title needs at least 2 characters, so "A" is rejected.
            If Len(titolo.Text) <= 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Il campo titolo risulta vuoto"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            ' An empty description, a single character, or the untouched placeholder text all
            ' count as no description.
            If Len(note_file.Text) <= 1 Or note_file.Text = placeholderText Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Nessuna descrizione inserita per l'evento."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            ' An empty category means no categories exist yet. The user is sent to crea_carpette,
            ' then caricacat reloads the list, and the save stops so the user can press it again.
            If combo_carpetta.Text = "" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Devi creare una carpetta prima di inserire un documento."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                crea_carpette.Dispose()
                crea_carpette.ShowDialog()
                caricacat()

                Exit Sub

            End If

            ' All three viewer forms get the range 01/01/2000 to today, sorted by name ascending,
            ' so the new memo falls inside what they show after the refresh.
            principale.ordina_data_da.Value = CDate(Format(CDate("01/01/2000"), "dd/MM/yyyy")) 'data minimale per visualizzare i documenti in base alle date
            principale.ordinamento.Text = "Nome del documento"
            principale.ordinamento1.Text = "Crescente"
            principale.ordina_data_a.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate)) ' totale della data minimale per visualizzare i documenti in base alle date
            visualizza_fascicoli.ordina_data_da.Value = CDate(Format(CDate("01/01/2000"), "dd/MM/yyyy")) 'data minimale per visualizzare i documenti in base alle date
            visualizza_fascicoli.ordinamento.Text = "Nome del documento"
            visualizza_fascicoli.ordinamento1.Text = "Crescente"
            visualizza_fascicoli.ordina_data_a.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))


            visualizza_sottocarpette.ordina_data_da.Value = CDate(Format(CDate("01/01/2000"), "dd/MM/yyyy")) 'data minimale per visualizzare i documenti in base alle date
            visualizza_sottocarpette.ordinamento.Text = "Nome del documento"
            visualizza_sottocarpette.ordinamento1.Text = "Crescente"
            visualizza_sottocarpette.ordina_data_a.Value = CDate(FormatDateTime(Now, DateFormat.ShortDate))


            loading.Pausa(3000)


            Dim connessione_db As New ADODB.Connection
            connessione_db.ConnectionString = fennevia.loading.stringa_connect_db


            connessione_db.Open()

            Dim rs As New ADODB.Recordset

            Dim SQL As String
            Dim recordid_categorie As Integer
            ' The loop keeps the id of the last 'Memo' row. With no such row, recordid_categorie
            ' stays 0.
            SQL = "Select * From categorie where categorie='Memo'"
            rs.Open(SQL, connessione_db, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            While rs.EOF <> True
                'Aggiunge gli Items all'elenco
                recordid_categorie = rs.Fields("id").Value

                rs.Update()
                rs.MoveNext()
            End While
            rs.Close()


            ' Opening by the table name gives an updatable recordset on doc for AddNew.
            SQL = "doc"
            rs.Open(SQL, connessione_db, ADODB.CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("legame_memo").Value = combo_carpetta.Text
            rs.Fields("descrizione").Value = titolo.Text

            rs.Fields("categorie").Value = "Memo"
            ' Both the creation and expiry times are stored as text in "dd/MM/yyyy HH:mm" format.
            rs.Fields("data").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            rs.Fields("datascadenza").Value = Format(txt_data.Value, "dd/MM/yyyy HH:mm")
            rs.Fields("visualizza").Value = "0" ' va a 0 per il controllo 
            rs.Fields("testo").Value = testo.Text
            ' ricorda is True only when the memo body has text.
            If Len(testo.Text) >= 1 Then
                rs.Fields("ricorda").Value = True
            Else
                rs.Fields("ricorda").Value = False
            End If

            rs.Fields("documento").Value = "Vuota.pdf"
            rs.Fields("giorni_promemoria").Value = giorni.Text

            rs.Fields("nota_file").Value = note_file.Text
            rs.Fields("doc_entrata").Value = True
            rs.Fields("crypt").Value = False
            rs.Fields("documento_criptato").Value = 0
            rs.Fields("doc_entrata").Value = True
            ' The protocol number comes from principale for the current year. The alert and the
            ' log line call the same function again, so they show whatever it returns at those
            ' moments.
            rs.Fields("numeroprotocollo").Value = principale.ritornaultimonumeroprograssivoprotocollo(Year(Now))
            rs.Fields("annoprotocollo").Value = Year(Now)
            rs.Fields("in_rilievo").Value = ck_rilievo.Checked

            Dim app_carpetta As inseriscidocumenti.ExtendComboBox = combo_carpetta.SelectedItem

            ' legame_memo always gets the category name. id_legame_memo gets its id only when the
            ' category text is not empty.
            If Len(combo_carpetta.Text) > 0 Then
                rs.Fields("id_legame_memo").Value = app_carpetta.Value
            End If

            ' TryCast turns the plain " " blank entries into Nothing. Reading .Value on Nothing
            ' throws, and the empty Catch below swallows it, so the remaining ids stay 0. For
            ' example, a chosen sub-folder with a blank dossier stores the sub-folder id and 0 for
            ' both lower levels.
            Dim app_sottocarpetta As inseriscidocumenti.ExtendComboBox = TryCast(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
            Dim app_fascicolo As inseriscidocumenti.ExtendComboBox = TryCast(combo_fascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
            Dim app_sottofascicolo As inseriscidocumenti.ExtendComboBox = combo_sottofascicoli.SelectedItem
            Dim appidsottocarpette As Integer = 0
            Dim appidfascicolo As Integer = 0
            Dim appidsottofascicolo As Integer = 0
            Try


                If app_sottocarpetta.Value > 0 Then
                    appidsottocarpette = app_sottocarpetta.Value
                End If

                If app_fascicolo.Value > 0 Then
                    appidfascicolo = app_fascicolo.Value
                End If
                If app_sottofascicolo.Value > 0 Then
                    appidsottofascicolo = app_sottofascicolo.Value
                End If

            Catch ex As Exception

            End Try


            ' id_carpetta gets the 'Memo' category id. The category the user chose is recorded
            ' only through legame_memo and id_legame_memo.
            rs.Fields("id_carpetta").Value = recordid_categorie
            rs.Fields("id_associato").Value = appidsottocarpette
            rs.Fields("id_fascicolo").Value = appidfascicolo
            rs.Fields("id_sottofascicolo").Value = appidsottofascicolo

            rs.Fields("data_inserimento").Value = Format(Date.Now, "dd/MM/yyyy HH:mm")
            ' The author is stored as the user label, " / ", and the computer name.
            rs.Fields("autore").Value = principale.label_txt_user.Text & " / " & My.Computer.Name

            loading.Alert("Inserimento Effettutato.", "Memo inserita correttamente con il numero " & vbLf & "di protocollo " & principale.ritornaultimonumeroprograssivoprotocollo(Year(Now)) & "/" & Year(Now) & "", frmAlert.alertTypeEnum.Success)


            rs.Update()

            loading.ScriviLogErroreData("  - Utente:  " & principale.label_txt_user.Text & "  Nuova Memo inserita '" & titolo.Text & "' " & principale.ritornaultimonumeroprograssivoprotocollo(Year(Now)) & "/" & Year(Now) & "", True)

            rs.Close()
            connessione_db.Close()

            ' After saving, principale is pointed at the chosen category and its id, or at "Memo"
            ' when the category text is a single space.
            If combo_carpetta.Text = " " Then
                principale.appoggiocategoria = "Memo"
            Else
                principale.appoggio_idcarpetta = app_carpetta.Value
                principale.appoggiocategoria = combo_carpetta.Text

            End If
            ' Refreshes principale's document list, and visualizza_sottocarpette's list when that
            ' form opened this one, before closing.
            principale.aggiorna_recenti.Start()
            loading.Pausa(3000)

            principale.visualizzadocumenti()

            If page = "vis_sottocarpette" Then
                visualizza_sottocarpette.caricadocumenti()

            End If
            loading.Pausa(3000)
            Me.Close()
        Catch ex As Exception

            ' On any save error, the message and trace are logged and shown, and the form closes.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The blank " " entry sets the dossier and sub-dossier flags to "0" and clears and disables
    ''' the sub-dossier combo. Any other entry publishes the dossier id and loads its sub-dossiers.
    ''' </summary>
    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged


        If combo_fascicoli.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"

            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Exit Sub
        Else

            Dim carpetta_selezionata As inseriscidocumenti.ExtendComboBox = combo_fascicoli.SelectedItem


            ' This local variable only carries the id into principale's field of the same name.
            Dim flag_aggiungifascicolo_idassociato As Object = carpetta_selezionata.Value
            principale.flag_aggiungifascicolo_idassociato = flag_aggiungifascicolo_idassociato

            caricasottofascicoli()


        End If

    End Sub

    Private Sub bt_chiudi_Click_1(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Publishes the selected sub-dossier id to principale, or "0" for the blank entry, whose Value
    ''' is also 0.
    ''' </summary>
    Private Sub combo_sottofascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottofascicoli.SelectedIndexChanged
        If combo_sottofascicoli.Text = " " Then
            principale.flag_aggiungisottofascicolo_idassociato = "0"

            Exit Sub
        Else

            Dim app As inseriscidocumenti.ExtendComboBox = combo_sottofascicoli.SelectedItem


            Dim flag_aggiungisottofascicolo_idassociato As Object = app.Value


            principale.flag_aggiungisottofascicolo_idassociato = flag_aggiungisottofascicolo_idassociato

        End If

    End Sub

    ''' <summary>
    ''' ApriIndirizzo hands the link text to the shell, which opens it with its default program.
    ''' </summary>
    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles note_file.LinkClicked
        ApriIndirizzo(e.LinkText)
    End Sub

    ''' <summary>
    ''' Called from Load and on Leave. It fills the box only when the trimmed text is empty and the
    ''' box does not have focus, so text the user typed is never replaced.
    ''' </summary>
    Private Sub ShowPlaceholderText()
        ' Mostra il testo d'aiuto se la RichTextBox è vuota e non ha il focus
        If note_file.Text.Trim() = "" And Not note_file.Focused Then
            note_file.Text = placeholderText
            note_file.ForeColor = Color.Gray
        End If
    End Sub
#Region "Lascia vuoto anche se uso enter o premo invio"
    ''' <summary>
    ''' Clears only an exact match of the placeholder, so user text is kept and the color switches
    ''' back to black for typing.
    ''' </summary>
    Private Sub note_file_Enter(sender As Object, e As EventArgs) Handles note_file.Enter
        ' Rimuovi il testo d'aiuto quando la RichTextBox riceve il focus
        If note_file.Text = placeholderText Then
            note_file.Text = ""
            note_file.ForeColor = Color.Black
        End If
    End Sub

    Private Sub note_file_Leave(sender As Object, e As EventArgs) Handles note_file.Leave
        ' Mostra il testo d'aiuto quando la RichTextBox perde il focus e non contiene testo
        ShowPlaceholderText()
    End Sub

#End Region
    ''' <summary>
    ''' Every right-click builds a new menu and disposes the previous one. "Incolla" is added only
    ''' if the clipboard holds text at that moment.
    ''' </summary>
    Private Sub richTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles note_file.MouseDown
        If e.Button = MouseButtons.Right Then
            If menuNote IsNot Nothing Then menuNote.Dispose()
            Dim contextMenu As New ContextMenuStrip()
            menuNote = contextMenu
            Dim copyMenuItem As New ToolStripMenuItem("Copia")
            AddHandler copyMenuItem.Click, AddressOf CopyMenuItem_Click


            contextMenu.Items.Add(copyMenuItem)

            ' Aggiungi l'opzione "Incolla" se ci sono elementi negli Appunti
            If Clipboard.ContainsText() Then
                Dim pasteMenuItem As New ToolStripMenuItem("Incolla")
                AddHandler pasteMenuItem.Click, AddressOf PasteMenuItem_Click
                contextMenu.Items.Add(pasteMenuItem)
            End If

            ' Mostra il menu contestuale
            contextMenu.Show(note_file, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Copy and paste act on note_file's own selection and the system clipboard.
    ''' </summary>
    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs)
        note_file.Copy()

    End Sub
    Private Sub PasteMenuItem_Click(sender As Object, e As EventArgs)
        note_file.Paste()

    End Sub
End Class

' Lets the user edit the name, icon and container group of one record in the carpette table, the
' one picked by the selected row of principale.ListView1. On load the form checks the user's
' permission and fills the group combo through caricagruppi. It then reads the row and keeps its
' normalised icon key in iconaselect, and lists the built-in colour icons. A one-shot timer then
' adds the PNG icons found on disk and selects the item whose key matches iconaselect. Saving
' writes the name, the selected item's key and the combo's group id back to the same row, logs the
' rename and refreshes the main list.
Imports System.IO
Imports System.Runtime.InteropServices.ComTypes
Imports ADODB
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Office.Interop


Public Class modifica_sottocarpetta
    Dim nomeoriginalesottocarpetta
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
            ' Exceptions from this teardown are swallowed, so closing can never raise an error
            ' dialog.
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Escape anywhere on the form closes it without saving.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds combo_gruppo from the groups linked to 'Carpette'. Each entry carries the group id,
    ''' which the save handler reads back as ritorno1.Value and writes to id_gruppo.
    ''' </summary>
    Public Sub caricagruppi()
        Dim connessione1 As ADODB.Connection = Nothing
        Dim db5 As ADODB.Recordset = Nothing
        Try
            combo_gruppo.Items.Clear()
            connessione1 = New ADODB.Connection
            db5 = New ADODB.Recordset
            connessione1.ConnectionString = loading.stringa_connect_db
            connessione1.Open()
            Dim sql1 As String
            ' Only groups whose legame_gruppo is 'Carpette' are offered, ordered by name.
            sql1 = "Select * From gruppo_contenitori where legame_gruppo ='Carpette' ORDER BY nomegruppo Asc"
            db5.Open(sql1, connessione1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do Until db5.EOF = True
                combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(db5.Fields.Item("id").Value, db5.Fields.Item("nomegruppo").Value))
                db5.MoveNext()
            Loop
            db5.Close()
            connessione1.Close()
        Catch ex As Exception
            ' Errors are written to the log with the current user, then shown modally. Disposing
            ' the default gestione_errore instance first makes the next access build a fresh form,
            ' so text from an earlier error is not carried over.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Closes whatever is still open if the read failed partway, so a broken query does not
            ' leave the connection open.
            If db5 IsNot Nothing AndAlso db5.State = ObjectStateEnum.adStateOpen Then db5.Close()
            If connessione1 IsNot Nothing AndAlso connessione1.State = ObjectStateEnum.adStateOpen Then connessione1.Close()
        End Try
        ' A blank entry with id 0 is always appended, even after a failed query. Choosing it saves
        ' id_gruppo as 0.
        combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        ' With an empty text, index 0 is picked: the alphabetically first group, or the blank
        ' entry when the table returned no rows.
        If combo_gruppo.Text = "" Then
            combo_gruppo.SelectedIndex = 0
        End If
        Try

            ' Preselects the group that the main list shows the selected item under. If nothing is
            ' selected there, the exception is ignored and the earlier choice stays.
            combo_gruppo.Text = principale.ListView1.SelectedItems.Item(0).Group.Name.ToString

        Catch ex As Exception

        End Try
    End Sub

    Private Sub Modifica_Sotto_Carpetta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Access is refused unless the user has raccoglitori_modifica or the id text is
        ' "Programmatore". Return skips the rest of Load, so nothing is read from the database.
        If login.raccoglitori_modifica = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Return
        End If
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost on and then off raises the form above other windows once without keeping
        ' it pinned on top.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon

        Me.nomecarpetta.Text = ""
        ' The panel and hover colours are the theme colour with each channel raised by 35, for
        ' example 100,120,140 becomes 135,155,175.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        Salva.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        Me.caricagruppi()

        Dim connessione As New ADODB.Connection
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()

            Dim db As New ADODB.Recordset
            ' The row id comes from the second column of the selected item. If this fails, the
            ' error is logged and shown: the name stays empty and iconaselect stays "0", so the "Gialla"
            ' icon is preselected.
            db.Open("Select * From carpette where id = " & CInt(principale.ListView1.SelectedItems.Item(0).SubItems(1).Text), connessione, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Me.nomecarpetta.Text = db.Fields.Item("nomecarpetta").Value
            nomeoriginalesottocarpetta = db.Fields.Item("nomecarpetta").Value
            ' The icon key is lower-cased and stripped of spaces so the timer can compare it with
            ' list items normalised the same way. For example, "Casa Blu.png" becomes
            ' "casablu.png".
            iconaselect = db.Fields.Item("icona").Value.ToString.ToLower.Replace(" ", "")
            ' The record id is appended to the window title, after the text set in the designer.
            Me.Text = Me.Text + (" -  ID : " & db.Fields.Item("id").Value)
            db.Close()
            connessione.Close()

        Catch ex As Exception
            If connessione.State = ObjectStateEnum.adStateOpen Then connessione.Close()
            segnala_errore(ex)
        End Try


        ' Built-in icons form their own group. Each item's text is a colour name, and its image
        ' key and SubItems(1) hold the same key string. That key is what the save handler stores
        ' in icona.
        Dim Group2 As New ListViewGroup("ICONE STANDARD")
        list_icone.Groups.Add(Group2)

        list_icone.LargeImageList = principale.mImageList
        list_icone.SmallImageList = principale.mImageList


        Dim itm As ListViewItem = list_icone.Items.Add("Gialla", "0")
        itm.SubItems.Add("0")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Viola", "14")
        itm.SubItems.Add("14")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Viola", "31")
        itm.SubItems.Add("31")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Grigia", "2")
        itm.SubItems.Add("2")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Grigia", "26")
        itm.SubItems.Add("26")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Rossa", "10")
        itm.SubItems.Add("10")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Rossa", "27")
        itm.SubItems.Add("27")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Verde", "11")
        itm.SubItems.Add("11")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Verde", "28")
        itm.SubItems.Add("28")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Azzurra", "12")
        itm.SubItems.Add("12")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Azzurra", "29")
        itm.SubItems.Add("29")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Rosa", "13")
        itm.SubItems.Add("13")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Rosa", "30")
        itm.SubItems.Add("30")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Nera", "17")
        itm.SubItems.Add("17")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Nera", "32")
        Group2.Items.Add(itm)
        itm.SubItems.Add("32")
        itm = list_icone.Items.Add("Blu", "18")
        itm.SubItems.Add("18")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Blu", "33")
        itm.SubItems.Add("33")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Marrone", "19")
        itm.SubItems.Add("19")
        Group2.Items.Add(itm)
        itm = list_icone.Items.Add("Marrone", "34")
        itm.SubItems.Add("34")
        Group2.Items.Add(itm)
        loading.Pausa(0)

        ' The file-based icons and the preselection are done in the timer tick rather than here,
        ' so Load returns before the icon folder is scanned.
        icon_timer.Start()
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent using integer division. For example, a parent 400 wide
        ' and a label 120 wide give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
    End Sub


    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles Salva.Click
        Dim nomealbero As String
        nomealbero = principale.ListView1.SelectedItems.Item(0).Text

        ' Names shorter than 3 characters are rejected, so "ab" (length 2) or an empty box shows
        ' the message and nothing is written.
        If Len(nomecarpetta.Text) < 3 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Campo 'Nome Sottocarpetta' non compilato correttamente" & vbLf & "Minimo 3 caratteri"
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
            Return
        End If


        If list_icone.SelectedItems.Count < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sulla selezione dell'icona."
            msg_show.testo.Text = "Devi selezionare un'icona per poter proseguire." & vbLf & "Si prega di selezionare l'icona."
            msg_show.icona = "errore"
            msg_show.ShowDialog()

            Return
        End If

        Dim connessione1 As ADODB.Connection = Nothing
        Try


            If Len(nomecarpetta.Text) >= 2 Then

                connessione1 = New ADODB.Connection
                connessione1.ConnectionString = loading.stringa_connect_db
                connessione1.Open()

                Dim db As New ADODB.Recordset
                ' The cast relies on every combo entry being an ExtendComboBox built by
                ' caricagruppi. The blank entry yields Value 0.
                Dim ritorno1 As inseriscidocumenti.ExtendComboBox = combo_gruppo.SelectedItem

                ' The row is located again from the main list's selected item, so that selection
                ' must still point at the same record as when the form loaded.
                db.Open("Select * From carpette where id = " & CInt(principale.ListView1.SelectedItems.Item(0).SubItems(1).Text), connessione1, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                db.Fields.Item("nomecarpetta").Value = Me.nomecarpetta.Text

                ' SubItems(1) is the image key for a built-in icon (for example "14") or the PNG
                ' file name for a disk icon.
                db.Fields.Item("icona").Value = list_icone.SelectedItems.Item(0).SubItems(1).Text
                db.Fields.Item("id_gruppo").Value = ritorno1.Value
                ' Writes the three changed fields back to the open row through the optimistic-lock
                ' recordset.
                db.Update()
                ' The log line uses the name currently shown in the main list as the old name,
                ' followed by the new one.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Sotto carpetta '" & principale.ListView1.SelectedItems.Item(0).SubItems(0).Text & "' rinominata in '" & nomecarpetta.Text & "' ", True)

                db.Close()
                connessione1.Close()
                ' The main list is rebuilt after the update so it shows the new name and icon.
                principale.visualizzadocumenti()

                loading.Pausa(9000)


                Me.Close()
            Else
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Compilare correttamente il modulo"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            If connessione1 IsNot Nothing AndAlso connessione1.State = ObjectStateEnum.adStateOpen Then connessione1.Close()
        End Try

    End Sub


    Private Sub nomecarpetta_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles nomecarpetta.KeyPress
        ' Every keystroke in the name box is handed to loading.controllo_inserimento1 with its
        ' event arguments.
        loading.controllo_inserimento1(e)
    End Sub

    Private Sub nomecarpetta_TextChanged(sender As Object, e As EventArgs) Handles nomecarpetta.TextChanged


    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Written by Load from the record's icona column and read by icon_timer_Tick to choose which
    ''' item to select.
    ''' </summary>
    Dim iconaselect As String = "0"
    Private Sub icon_timer_Tick(sender As Object, e As EventArgs) Handles icon_timer.Tick
        ' Stopping the timer first makes the tick run only once per start.
        icon_timer.Stop()

        Dim aGroup1 As New ListViewGroup("A/B/C")
        Dim aGroup2 As New ListViewGroup("D/E/F/G")
        Dim aGroup3 As New ListViewGroup("H/I/J/K/L")
        Dim aGroup4 As New ListViewGroup("M/N/O/P/Q")
        Dim aGroup5 As New ListViewGroup("R/S/T")
        Dim aGroup6 As New ListViewGroup("U/V/W/X/Y/Z")

        Dim aGroup8 As New ListViewGroup("0 a 9")
        Dim aGroup7 As New ListViewGroup("VARI")


        list_icone.Groups.Add(aGroup1)
        list_icone.Groups.Add(aGroup2)
        list_icone.Groups.Add(aGroup3)
        list_icone.Groups.Add(aGroup4)
        list_icone.Groups.Add(aGroup5)
        list_icone.Groups.Add(aGroup6)

        list_icone.Groups.Add(aGroup8)
        list_icone.Groups.Add(aGroup7)


        ' Every PNG in the icon\categorie folder under the application's startup path becomes an
        ' item. Its text, image key and SubItems(1) are all the file name, so the image appears
        ' only if mImageList holds an entry under that name.
        Dim dir_icone_vecchie As New IO.DirectoryInfo(Application.StartupPath & "\icon\categorie")
        For Each dirfiletrovato As IO.FileInfo In dir_icone_vecchie.GetFiles("*.png")
            Dim nomefile As String = dirfiletrovato.Name

            Dim itm As ListViewItem = list_icone.Items.Add(dirfiletrovato.Name, dirfiletrovato.Name)
            itm.SubItems.Add(dirfiletrovato.Name)

            ' Items are grouped by the first letter of the file name. Other non-digit characters
            ' fall to "VARI".
            Select Case nomefile.Chars(0).ToString.ToUpper
                Case "A", "B", "C"
                    aGroup1.Items.Add(itm)
                Case "D", "E", "F", "G"
                    aGroup2.Items.Add(itm)
                Case "H", "I", "J", "K", "L"
                    aGroup3.Items.Add(itm)
                Case "M", "N", "O", "P", "Q"
                    aGroup4.Items.Add(itm)
                Case "R", "S", "T"
                    aGroup5.Items.Add(itm)
                Case "U", "V", "W", "X", "Y", "Z"
                    aGroup6.Items.Add(itm)

                Case Else
                    ' A leading digit sends the file to "0 a 9", for example "7file.png". Any
                    ' other non-letter, such as "_x.png", goes to "VARI".
                    If IsNumeric(nomefile.Chars(0).ToString) Then
                        aGroup8.Items.Add(itm)
                    Else
                        aGroup7.Items.Add(itm)
                    End If

            End Select
        Next

        ' Scans built-in and disk items in insertion order and selects the first whose normalised
        ' key equals iconaselect. For example, "14" matches the first "Viola" item. With no match
        ' nothing is selected, and Save then asks for an icon.
        For cy As Integer = 0 To list_icone.Items.Count - 1
            If list_icone.Items.Item(cy).SubItems(1).Text.ToLower.Replace(" ", "") = iconaselect Then
                list_icone.Items.Item(cy).Selected = True
                list_icone.Items.Item(cy).EnsureVisible()
                list_icone.Select()

                Return
            End If
        Next

    End Sub




    Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
        ' Opens a fresh group manager fixed to the "Carpette" container category, with the
        ' category choice locked. After the modal dialog closes, the combo is reloaded to pick up
        ' any added or renamed groups.
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "Carpette"
        gestione_gruppi.combo_categoria.Enabled = False
        gestione_gruppi.ShowDialog()

        caricagruppi()

    End Sub
End Class

' Edits the category selected in the main form's ListView1. On load it checks the user's
' permission to modify, fills the group combo, and reads the name and icon from the categorie row
' whose id is that item's second column. A one-shot timer then adds the PNG files from
' icon\categorie and preselects the saved icon. Saving writes the name, group and icon back to
' that row and copies the new name into the linked doc, carpette and Memo rows over one ADODB
' connection. Load and save both read principale.ListView1.SelectedItems(0), so that item must
' stay selected while this form is open.
Imports System.Windows.Forms
Public Class Modifica_Carpetta
    ''' <summary>
    ''' Category name as read by caricacat when the form loads.
    ''' </summary>
    Private nomeoriginalecarpetta
    ''' <summary>
    ''' Icon value of the row, lower-cased with spaces removed, which Timer1_Tick compares list
    ''' entries against; it stays "0" until caricacat overwrites it.
    ''' </summary>
    Private iconaselect As String = "0"
    ''' <summary>
    ''' Filled by caricacat with the id of the categorie row being edited.
    ''' </summary>
    Public idcarpetta = ""
    ''' <summary>
    ''' Hides and disposes the form; any exception raised while doing so is swallowed.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs)
        Try
            Me.Hide()
            Me.Dispose()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form when the pressed key is Escape.
    ''' </summary>
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' txt_nome has two KeyPress handlers, this one and nomecarpetta_KeyPress1; both get the same
    ''' event arguments and pass them to different loading routines.
    ''' </summary>
    Private Sub nomecarpetta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nome.KeyPress
        loading.controllo_inserimento(e)
    End Sub
    ''' <summary>
    ''' Writes the name, group and icon to the categorie row, copies the new name into linked rows,
    ''' logs the change, asks the main form to reload and closes. Every query keys on CInt of the
    ''' selected main-list item's second column, so all four steps touch the same category.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles bt_crea.Click
        Dim cat As String = principale.ListView1.SelectedItems(0).Text
        Dim conn As New ADODB.Connection
        Dim mrs As New ADODB.Recordset
        Try

            ' Names shorter than three characters are refused with an error dialog, e.g. "ab"
            ' fails and "abc" passes; Len counts spaces too.
            If Len(txt_nome.Text) >= 3 Then
                conn.ConnectionString = loading.stringa_connect_db
                conn.Open()
                ' Group chosen in combo_gruppo; its Value goes into id_gruppo below.
                Dim item As inseriscidocumenti.ExtendComboBox = combo_gruppo.SelectedItem
                'carico il recoset
                mrs.Open("Select * From categorie where id=" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                mrs.Fields("categorie").Value = txt_nome.Text
                mrs.Fields("id_gruppo").Value = item.Value
                ' With no icon selected, SelectedItems(0) throws and the Catch below reports it;
                ' an empty second column leaves the stored icon unchanged.
                If list_icone.SelectedItems(0).SubItems(1).Text <> "" Then
                    mrs.Fields("icona").Value = list_icone.SelectedItems(0).SubItems(1).Text
                End If
                mrs.Update()
                mrs.Close()

                '--------------------------------------------------------------- DIRETIO SU CONTENITORE
                mrs.Open("Select * From doc where id_carpetta=" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                While mrs.EOF = False
                    mrs.Fields("categorie").Value = txt_nome.Text
                    mrs.Update()
                    mrs.MoveNext()
                End While
                mrs.Close()

                '--------------------------------------------------------------- DIRETIO SU CONTENITORE
                mrs.Open("Select * From carpette where id_categoria=" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                While mrs.EOF = False
                    mrs.Fields("categorie").Value = txt_nome.Text
                    mrs.Update()
                    mrs.MoveNext()
                End While
                mrs.Close()

                '----------------------------------------------------------------- LEGAME A MEMO
                mrs.Open("Select * From doc where categorie ='Memo' and id_legame_memo=" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                While mrs.EOF = False
                    mrs.Fields("legame_memo").Value = txt_nome.Text
                    mrs.Update()
                    mrs.MoveNext()
                End While
                mrs.Close()
                conn.Close()
                ' This method never changes the list item's text, so the log shows the name as
                ' listed before the edit.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Carpetta '" & principale.ListView1.SelectedItems(0).SubItems(0).Text & "' modificata ", True)
                principale.caricacat()
                principale.operazioneconclusa()
                Me.Close()
            Else
                ' Disposing the default instance makes the next reference to msg_show create a
                ' fresh form, so the title, text and icon set here start from a new dialog.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Compilare correttamente il modulo"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            End If
        Catch ex As Exception
            ' Which object is still open depends on the step that failed, so only those not in
            ' adStateClosed are closed.
            If mrs.State <> ADODB.ObjectStateEnum.adStateClosed Then mrs.Close()
            If conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' Spaces are stripped from the stack trace before it is logged and shown.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' A fresh error dialog, as with msg_show above, filled with the message and the trace.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Private Sub nomecarpetta_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txt_nome.KeyPress
        loading.controllo_inserimento1(e)
    End Sub
    Private Sub Modifica_Carpetta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Users without raccoglitori_modifica are turned away unless txt_idutente reads
        ' "Programmatore"; Exit Sub skips all loading once the form is closed.
        If login.raccoglitori_modifica = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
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

        ' Turning TopMost on and straight off brings the form to the front without keeping it
        ' above other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' caricacat must run before icon_timer starts, because Timer1_Tick selects the entry
        ' matching the iconaselect it sets.
        caricagruppi()
        caricacat()
        ' Built-in icons go in their own group; each entry shows a colour name, uses a string as
        ' its image key in principale.mImageList and keeps that string in its second column, which
        ' is what gets saved as icona.
        Dim icongroup = New ListViewGroup("ICONE STANDARD")
        list_icone.Groups.Add(icongroup)

        list_icone.LargeImageList = principale.mImageList
        list_icone.SmallImageList = principale.mImageList
        Dim puntam As ListViewItem
        puntam = list_icone.Items.Add("Gialla", "0")
        puntam.SubItems.Add("0")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Viola", "14")
        puntam.SubItems.Add("14")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Viola", "31")
        puntam.SubItems.Add("31")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Grigia", "2")
        puntam.SubItems.Add("2")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Grigia", "26")
        puntam.SubItems.Add("26")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Rossa", "10")
        puntam.SubItems.Add("10")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Rossa", "27")
        puntam.SubItems.Add("27")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Verde", "11")
        puntam.SubItems.Add("11")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Verde", "28")
        puntam.SubItems.Add("28")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Azzurra", "12")
        puntam.SubItems.Add("12")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Azzurra", "29")
        puntam.SubItems.Add("29")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Rosa", "13")
        puntam.SubItems.Add("13")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Rosa", "30")
        puntam.SubItems.Add("30")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Nera", "17")
        puntam.SubItems.Add("17")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Nera", "32")
        icongroup.Items.Add(puntam)
        puntam.SubItems.Add("32")

        puntam = list_icone.Items.Add("Blu", "18")
        puntam.SubItems.Add("18")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Blu", "33")
        puntam.SubItems.Add("33")
        icongroup.Items.Add(puntam)

        puntam = list_icone.Items.Add("Marrone", "19")
        puntam.SubItems.Add("19")
        icongroup.Items.Add(puntam)
        puntam = list_icone.Items.Add("Marrone", "34")
        puntam.SubItems.Add("34")
        icongroup.Items.Add(puntam)
        loading.Pausa(0)
        ' File icons are added on the timer's first tick rather than here.
        icon_timer.Start()
        ' The accent colour is each base loading colour raised by 35, e.g. 100, 50, 200 becomes
        ' 135, 85, 235; a base component above 220 would pass 255 and Color.FromArgb throws.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_crea.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent, e.g. a parent 400 wide and a label 120
        ' wide give Left 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2 'Half
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2 'Half
        titolo_form.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Has no error handling, so a non-numeric id in the main list or a missing row raises to the
    ''' caller.
    ''' </summary>
    Public Sub caricacat()
        Dim conn As New ADODB.Connection
        Dim mrs As New ADODB.Recordset
        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Dim sql = "Select * From categorie where id=" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text)
        mrs.Open(sql, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        txt_nome.Text = mrs.Fields("categorie").Value
        nomeoriginalecarpetta = mrs.Fields("categorie").Value
        idcarpetta = mrs.Fields("id").Value
        ' Normalised so that, e.g., "Casa Blu.PNG" becomes "casablu.png" and matches the same
        ' normalisation in Timer1_Tick.
        iconaselect = mrs.Fields("icona").Value.ToString.ToLower.Replace(" ", "")
        ' Appends the row id to the window caption.
        Me.Text += " -  ID : " & mrs.Fields("id").Value
        mrs.Close()
        conn.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds combo_gruppo from the gruppo_contenitori rows bound to "Schermata Iniziale", sorted
    ''' by name, each entry pairing id with nomegruppo.
    ''' </summary>
    Public Sub caricagruppi()
        Dim conn As New ADODB.Connection
        Dim mrs As New ADODB.Recordset
        Try
            combo_gruppo.Items.Clear()
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim sql = "Select * From gruppo_contenitori where legame_gruppo ='Schermata Iniziale' ORDER BY nomegruppo Asc"
            mrs.Open(sql, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While Not mrs.EOF
                combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(mrs.Fields("id").Value, mrs.Fields("nomegruppo").Value))
                mrs.MoveNext()
            End While
            mrs.Close()
            conn.Close()
        Catch ex As Exception
            If mrs.State <> ADODB.ObjectStateEnum.adStateClosed Then mrs.Close()
            If conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
        ' A blank entry with id 0 is added last, even after a load error, so the list has at least
        ' that entry.
        combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        ' With nothing shown, index 0 is picked: the first group alphabetically, or the blank
        ' entry when no group loaded.
        If combo_gruppo.Text = "" Then
            combo_gruppo.SelectedIndex = 0
        End If

        Try
            ' Setting Text tries to select the entry named after the selected main-list item's
            ' group; if the item has no group, Group is Nothing and the exception is swallowed,
            ' keeping the choice above.
            combo_gruppo.Text = principale.ListView1.SelectedItems(0).Group.Name.ToString 'gruppo
        Catch ex As Exception
        End Try
    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stopping at once makes the body run a single time per Start.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles icon_timer.Tick
        icon_timer.Stop()
        Dim icongroup1 = New ListViewGroup("A/B/C")
        Dim icongroup2 = New ListViewGroup("D/E/F/G")
        Dim icongroup3 = New ListViewGroup("H/I/J/K/L")
        Dim icongroup4 = New ListViewGroup("M/N/O/P/Q")
        Dim icongroup5 = New ListViewGroup("R/S/T")
        Dim icongroup6 = New ListViewGroup("U/V/W/X/Y/Z")
        Dim icongroup7 = New ListViewGroup("0 a 9")
        Dim icongroup8 = New ListViewGroup("VARI")
        list_icone.Groups.Add(icongroup1)
        list_icone.Groups.Add(icongroup2)
        list_icone.Groups.Add(icongroup3)
        list_icone.Groups.Add(icongroup4)
        list_icone.Groups.Add(icongroup5)
        list_icone.Groups.Add(icongroup6)
        list_icone.Groups.Add(icongroup7)
        list_icone.Groups.Add(icongroup8)
        ' Each PNG in icon\categorie under the application folder becomes an entry; the shared
        ' image list only gains names it lacks, so reopening the form adds no duplicate images.
        Dim dir As IO.DirectoryInfo = New IO.DirectoryInfo(Application.StartupPath & "\icon\categorie")
        Dim fiItems As IO.FileInfo()
        Dim itemserack As ListViewItem
        fiItems = dir.GetFiles("*.png")
        For Each fi As IO.FileInfo In fiItems
            If principale.mImageList.Images.ContainsKey(fi.Name) = False Then principale.mImageList.Images.Add(fi.Name, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & fi.Name))
            Dim fsent As String = fi.Name
            ' The file name serves as text, image key and second column, so the saved icona value
            ' is the file name.
            itemserack = list_icone.Items.Add(fi.Name, fi.Name)
            itemserack.SubItems.Add(fi.Name)
            ' Files are grouped by the upper-cased first letter.
            Select Case fsent(0).ToString.ToUpper
                Case "A"
                    icongroup1.Items.Add(itemserack)
                Case "B"
                    icongroup1.Items.Add(itemserack)
                Case "C"
                    icongroup1.Items.Add(itemserack)
                Case "D"
                    icongroup2.Items.Add(itemserack)
                Case "E"
                    icongroup2.Items.Add(itemserack)
                Case "F"
                    icongroup2.Items.Add(itemserack)
                Case "G"
                    icongroup2.Items.Add(itemserack)
                Case "H"
                    icongroup3.Items.Add(itemserack)
                Case "I"
                    icongroup3.Items.Add(itemserack)
                Case "J"
                    icongroup3.Items.Add(itemserack)
                Case "K"
                    icongroup3.Items.Add(itemserack)
                Case "L"
                    icongroup3.Items.Add(itemserack)
                Case "M"
                    icongroup4.Items.Add(itemserack)
                Case "N"
                    icongroup4.Items.Add(itemserack)
                Case "O"
                    icongroup4.Items.Add(itemserack)
                Case "P"
                    icongroup4.Items.Add(itemserack)
                Case "Q"
                    icongroup4.Items.Add(itemserack)
                Case "R"
                    icongroup5.Items.Add(itemserack)
                Case "S"
                    icongroup5.Items.Add(itemserack)
                Case "T"
                    icongroup5.Items.Add(itemserack)
                Case "U"
                    icongroup6.Items.Add(itemserack)
                Case "V"
                    icongroup6.Items.Add(itemserack)
                Case "W"
                    icongroup6.Items.Add(itemserack)
                Case "X"
                    icongroup6.Items.Add(itemserack)
                Case "Y"
                    icongroup6.Items.Add(itemserack)
                Case "Z"
                    icongroup6.Items.Add(itemserack)
                Case Else
                    ' Names not starting with a Latin letter go to "0 a 9" when they start with a
                    ' digit, e.g. "3d.png", and to "VARI" otherwise, e.g. "_logo.png".
                    If IsNumeric(fsent(0).ToString) Then
                        icongroup7.Items.Add(itemserack)
                    Else
                        icongroup8.Items.Add(itemserack)
                    End If
            End Select
        Next
        ' The first entry whose normalised second column equals iconaselect is selected and
        ' scrolled into view; built-in entries were added first, so they are tested before the
        ' files.
        For I As Integer = 0 To list_icone.Items.Count - 1
            If list_icone.Items(I).SubItems(1).Text.ToLower.Replace(" ", "") = iconaselect Then
                list_icone.Items(I).Selected = True
                list_icone.Items(I).EnsureVisible()
                list_icone.Select()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens a fresh group manager locked to "Schermata Iniziale" containers, then reloads
    ''' combo_gruppo after the modal dialog closes so changes appear.
    ''' </summary>
    Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "Schermata Iniziale"
        gestione_gruppi.combo_categoria.Enabled = False
        gestione_gruppi.ShowDialog()
        caricagruppi()
    End Sub
End Class

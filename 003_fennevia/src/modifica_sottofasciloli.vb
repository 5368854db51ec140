' A dialog that edits one subfolder record, the one picked in visualizza_fascicoli.ListView1. On
' load it checks permissions, fills the group combo and reads the record by the id in the fourth
' column of the selected list item. It then builds an icon picker in two stages: the built-in
' coloured icons are added at once, and the PNG icons are added by a one-shot timer, which also
' reselects the stored icon. Saving checks the name and icon, then writes the name, icon code and
' group id back to the same row. Both load and save read SelectedItems(0), so the caller's
' selection must stay in place while the form is open.
Imports ADODB
Public Class modifica_sottofasciloli

    ''' <summary>
    ''' Set at load, first from the list item's text and then from the database value when the query
    ''' succeeds.
    ''' </summary>
    Private nomeoriginalesottofascicoli As Object
    ''' <summary>
    ''' Stored icon code, lowercased with spaces removed, which icon_timer_Tick compares with each
    ''' item's second column. If the load query fails it stays "0", which matches the built-in
    ''' "Gialla" item, so that icon is preselected.
    ''' </summary>
    Private iconaselect As String = "0"

    ''' <summary>
    ''' Teardown sequence for the closing form; any exception it raises is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the dialog, which in turn runs the FormClosed handler above.
    ''' </summary>
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Controlla se è stato premuto il tasto Escape (Esc)
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the group combo from the gruppo_contenitori rows linked to 'Fascicoli', sorted by
    ''' name, each wrapped as an ExtendComboBox holding id and name. Called on load and again after
    ''' the group manager closes.
    ''' </summary>
    Sub caricagruppi()
        Dim objConn As New ADODB.Connection
        Try
            combo_gruppo.Items.Clear()
            Dim objRs As New ADODB.Recordset
            objConn.ConnectionString = loading.stringa_connect_db
            objConn.Open()
            Dim s As String
            s = "Select * From gruppo_contenitori where legame_gruppo ='Fascicoli' ORDER BY nomegruppo Asc"
            objRs.Open(s, objConn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do While Not objRs.EOF
                combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(objRs.Fields("id").Value, objRs.Fields("nomegruppo").Value))
                objRs.MoveNext()
            Loop
            objRs.Close()
            objConn.Close()
        Catch ex As Exception
            ' On failure the open connection is closed, the error is logged and shown, and
            ' execution still goes on to add the blank entry below.
            If objConn.State <> ObjectStateEnum.adStateClosed Then objConn.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default form instance first makes the next access create a fresh one,
            ' so no text from an earlier error remains.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

        ' Blank entry with value 0; saving with it selected writes 0 into id_gruppo.
        combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        If combo_gruppo.Text = "" Then
            ' Index 0 is the first group alphabetically, or the blank entry when no groups were
            ' read.
            combo_gruppo.SelectedIndex = 0
        End If

        Try
            ' Selects the group whose name matches the selected list item's group; if there is no
            ' selection, no group or no match, the earlier choice stays.
            combo_gruppo.Text = visualizza_fascicoli.ListView1.SelectedItems(0).Group.Name.ToString
        Catch ex As Exception
        End Try


    End Sub

    Private Sub modifica_fasciloli_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Access needs the raccoglitori_modifica flag unless the user id is "Programmatore"; Exit
        ' Sub after Close stops the rest of the load.
        If Not login.raccoglitori_modifica AndAlso login.txt_idutente.Text <> "Programmatore" Then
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
        ' Setting TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon


        nomesottofascicolo.Text = ""
        nomesottofascicolo.Text = visualizza_fascicoli.ListView1.SelectedItems(0).Text
        nomeoriginalesottofascicoli = visualizza_fascicoli.ListView1.SelectedItems(0).Text
        ' Each channel of the theme colour is raised by 35, e.g. (20,40,60) becomes (55,75,95); a
        ' base channel above 220 gives a value over 255, which FromArgb rejects with an exception.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_crea.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        caricagruppi()

        Dim objConn As New ADODB.Connection
        Try


            objConn.ConnectionString = loading.stringa_connect_db
            objConn.Open()
            Dim objRs As New ADODB.Recordset
            ' The record id comes from the fourth column (index 3) of the selected item; a
            ' non-numeric value or a missing row raises an error that the Catch below handles.
            objRs.Open("Select * From sottofascicolo where id = " & CInt(visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(3).Text) & "", objConn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            nomesottofascicolo.Text = objRs.Fields("nomesottofascicolo").Value


            nomeoriginalesottofascicoli = objRs.Fields("nomesottofascicolo").Value
            ' Normalised the same way as the comparison in icon_timer_Tick, so "Archivio.png" in
            ' the database matches an item whose file name is "archivio.png".
            iconaselect = objRs.Fields("icona").Value.ToString.ToLower.Replace(" ", "")
            Me.Text += " -  ID : " & objRs.Fields("id").Value


            objRs.Close()
            objConn.Close()


        Catch ex As Exception
            ' Closing the connection also closes any recordset opened on it.
            If objConn.State <> ObjectStateEnum.adStateClosed Then objConn.Close()
            ' This path only logs the message and shows no dialog. The form stays open with the
            ' list item's name and the default icon code.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
        End Try

        'INIZIO CARICAMENTO DELLE ICONE DEI FASCICOLI
        Dim cat As ListViewGroup = New ListViewGroup("ICONE STANDARD")
        list_icone.Groups.Add(cat)

        ' Item text is the colour name, the image key points into principale.mImageList, and the
        ' second column holds the code that Save writes to icona; choosing "Viola" with key
        ' sottofascicoli14 saves "14".
        list_icone.LargeImageList = principale.mImageList
        list_icone.SmallImageList = principale.mImageList
        Dim mItem As ListViewItem
        mItem = list_icone.Items.Add("Gialla", "sottofascicoli0")
        mItem.SubItems.Add("0")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Viola", "sottofascicoli14")
        mItem.SubItems.Add("14")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Viola", "sottofascicoli31")
        mItem.SubItems.Add("31")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Grigia", "sottofascicoli2")
        mItem.SubItems.Add("2")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Grigia", "sottofascicoli26")
        mItem.SubItems.Add("26")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Rossa", "sottofascicoli10")
        mItem.SubItems.Add("10")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Rossa", "sottofascicoli27")
        mItem.SubItems.Add("27")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Verde", "sottofascicoli11")
        mItem.SubItems.Add("11")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Verde", "sottofascicoli28")
        mItem.SubItems.Add("28")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Azzurra", "sottofascicoli12")
        mItem.SubItems.Add("12")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Azzurra", "sottofascicoli29")
        mItem.SubItems.Add("29")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Rosa", "sottofascicoli13")
        mItem.SubItems.Add("13")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Rosa", "sottofascicoli30")
        mItem.SubItems.Add("30")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Nera", "sottofascicoli17")
        mItem.SubItems.Add("17")
        cat.Items.Add(mItem)
        ' Here the subitem is added after the item joins the group, which still leaves "32" in the
        ' second column.
        mItem = list_icone.Items.Add("Nera", "sottofascicoli32")
        cat.Items.Add(mItem)
        mItem.SubItems.Add("32")
        mItem = list_icone.Items.Add("Blu", "sottofascicoli18")
        mItem.SubItems.Add("18")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Blu", "sottofascicoli33")
        mItem.SubItems.Add("33")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Marrone", "sottofascicoli19")
        mItem.SubItems.Add("19")
        cat.Items.Add(mItem)
        mItem = list_icone.Items.Add("Marrone", "sottofascicoli34")
        mItem.SubItems.Add("34")
        cat.Items.Add(mItem)
        loading.Pausa(0)

        ' The PNG icons are loaded later, in icon_timer_Tick, which stops the timer on its first
        ' tick so it runs only once.
        icon_timer.Start()

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent with integer division, e.g. a parent 400 wide and a
        ' title 150 wide gives Left = 200 - 75 = 125.
        titolo_form.Left = (titolo_form.Parent.[Width] \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub

    Private Sub Salva_Click(sender As Object, e As EventArgs) Handles bt_crea.Click

        Dim objConn As New ADODB.Connection
        Try
            ' Len of an empty string is 0, so an empty name or one like "ab" is rejected before
            ' any database work.
            If Len(nomesottofascicolo.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Campo 'Nome del sottofascicolo' non compilato correttamente" & vbLf & "Minimo 3 caratteri"
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()
                Exit Sub
            End If

            If list_icone.SelectedItems.Count < 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sulla selezione dell'icona."
                msg_show.testo.Text = "Devi selezionare un'icona per poter proseguire." & vbLf & "Si prega di selezionare l'icona."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If


            objConn.ConnectionString = loading.stringa_connect_db
            objConn.Open()

            Dim objRs As New ADODB.Recordset


            ' If nothing is selected in the combo this is Nothing, and reading .Value below raises
            ' an exception that the Catch handles, so the row is not updated.
            Dim selectedComboboxItem As inseriscidocumenti.ExtendComboBox = DirectCast(combo_gruppo.SelectedItem, inseriscidocumenti.ExtendComboBox)

            ' The row is reopened with a keyset cursor and optimistic locking so the field
            ' assignments below can be written back by Update.
            objRs.Open("Select * From sottofascicolo where id = " & CInt(visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(3).Text) & "", objConn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            objRs.Fields("nomesottofascicolo").Value = nomesottofascicolo.Text
            ' Saves the second column: a number string for built-in icons, or the file name for
            ' PNG icons.
            objRs.Fields("icona").Value = list_icone.SelectedItems(0).SubItems(1).Text
            objRs.Fields("id_gruppo").Value = selectedComboboxItem.Value
            objRs.Update()

            'LOG DI QUESTA OPERAZIONE
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  sottofascicolo " & "'" & visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(0).Text & "'" & " rinominato.", True)

            objRs.Close()
            objConn.Close()

            ' The list is refreshed only after the update succeeds and the connection is closed.
            visualizza_fascicoli.caricadocumenti()

            principale.operazioneconclusa()
            Me.Close()

        Catch ex As Exception
            ' Closing the connection also closes the recordset and discards pending changes.
            If objConn.State <> ObjectStateEnum.adStateClosed Then objConn.Close()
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


    Private Sub nomefascicolo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nomesottofascicolo.KeyPress
        ' Each key typed in the name box is passed to loading.controllo_inserimento1, which
        ' receives the KeyPressEventArgs.
        loading.controllo_inserimento1(e)
    End Sub




    Private Sub nomefascicolo_TextChanged(sender As Object, e As EventArgs) Handles nomesottofascicolo.TextChanged


    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs once after load and adds every PNG in icon\categorie under the startup path; a missing
    ''' folder makes GetFiles throw, and this handler has no Try block.
    ''' </summary>
    Private Sub icon_timer_Tick(sender As Object, e As EventArgs) Handles icon_timer.Tick
        icon_timer.Stop()
        Dim categoria1 As ListViewGroup = New ListViewGroup("A/B/C")
        Dim categoria2 As ListViewGroup = New ListViewGroup("D/E/F/G")
        Dim categoria3 As ListViewGroup = New ListViewGroup("H/I/J/K/L")
        Dim categoria4 As ListViewGroup = New ListViewGroup("M/N/O/P/Q")
        Dim categoria5 As ListViewGroup = New ListViewGroup("R/S/T")
        Dim categoria6 As ListViewGroup = New ListViewGroup("U/V/W/X/Y/Z")
        Dim categoria7 As ListViewGroup = New ListViewGroup("0 a 9")
        Dim categoria8 As ListViewGroup = New ListViewGroup("VARI")
        list_icone.Groups.Add(categoria1)
        list_icone.Groups.Add(categoria2)
        list_icone.Groups.Add(categoria3)
        list_icone.Groups.Add(categoria4)
        list_icone.Groups.Add(categoria5)
        list_icone.Groups.Add(categoria6)
        list_icone.Groups.Add(categoria7)
        list_icone.Groups.Add(categoria8)

        Dim di As New IO.DirectoryInfo(Application.StartupPath & "\icon\categorie")
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.png")
        Dim fi As IO.FileInfo
        For Each fi In aryFi
            Dim nome As String = fi.Name
            Dim itemx As ListViewItem
            ' The file name is the item text, the image key and the saved code, so
            ' principale.mImageList must hold an image under that file name for it to be drawn.
            itemx = list_icone.Items.Add(fi.Name, fi.Name)
            itemx.SubItems.Add(fi.Name)


            ' Files are grouped by their first character. Names starting with anything that is
            ' neither a listed letter nor a digit go to VARI.
            Select Case nome(0).ToString.ToUpper
                Case "A", "B", "C"
                    categoria1.Items.Add(itemx)
                Case "D", "E", "F", "G"
                    categoria2.Items.Add(itemx)
                Case "H", "I", "J", "K", "L"
                    categoria3.Items.Add(itemx)
                Case "M", "N", "O", "P", "Q"
                    categoria4.Items.Add(itemx)
                Case "R", "S", "T"
                    categoria5.Items.Add(itemx)
                Case "U", "V", "W", "X", "Y", "Z"
                    categoria6.Items.Add(itemx)
                Case Else
                    ' For example "7zip.png" goes to "0 a 9", while "_nota.png" or an accented
                    ' first letter goes to VARI.
                    If IsNumeric(nome(0).ToString) Then
                        categoria7.Items.Add(itemx)
                    Else
                        categoria8.Items.Add(itemx)
                    End If

            End Select

        Next

        ' Runs after both the built-in and PNG items exist, so either kind can be preselected; the
        ' first match wins, and if none matches nothing is selected and Save will ask for an icon.
        For i = 0 To list_icone.Items.Count - 1
            If list_icone.Items(i).SubItems(1).Text.ToLower.Replace(" ", "") = iconaselect Then
                list_icone.Items(i).Selected = True
                list_icone.Items(i).EnsureVisible()
                ' Focusing the list makes the preselected item show as highlighted.
                list_icone.Select()
                Exit For

            End If
        Next


    End Sub

    Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
        ' Opens a fresh group manager locked to the 'Fascicoli' container category; since
        ' ShowDialog is modal, caricagruppi runs after it closes and picks up any added or renamed
        ' groups.
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "Fascicoli"
        gestione_gruppi.combo_categoria.Enabled = False
        gestione_gruppi.ShowDialog()

        caricagruppi()
    End Sub
End Class

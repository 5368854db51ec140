''' <summary>
''' A form that edits one folder record in the fascicolo table: its name, its icon code and its
''' group. On Load it checks the edit permission, fills combo_gruppo through caricagruppi, and reads
''' the record whose id is in column 3 of the row selected in visualizza_sottocarpette.ListView1. It
''' then adds the built-in colour icons and starts icon_timer. The timer's single tick adds the PNG
''' icons from disk and selects the stored icon. Saving finds the same record again from that list
''' selection, writes the three fields, refreshes the list and closes the form.
''' </summary>
Public Class modifica_fasciloli
    ''' <summary>
    ''' Set on Load to the name read from the database; it is declared without a type, so it holds
    ''' an Object.
    ''' </summary>
    Dim nomeoriginalefascicoli
    ''' <summary>
    ''' Normalised icon key of the record (lower case, spaces removed), compared in the timer tick
    ''' with column 1 of each icon; it stays "0" if the record could not be read, which matches the
    ''' "Gialla" icon's code.
    ''' </summary>
    Dim iconaselect As String = "0"

    ''' <summary>
    ''' Any exception from hiding, disposing or closing the form while it is already closing is
    ''' discarded.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        ' This only fires for keys the form itself receives.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds combo_gruppo from every group linked to 'SottoCarpette', sorted by name, then puts
    ''' the current folder's group in the combo; it is called on Load and again after the group
    ''' manager closes.
    ''' </summary>
    Sub caricagruppi()
        Dim db As New ADODB.Connection
        Try
            combo_gruppo.Items.Clear()
            Dim rs As New ADODB.Recordset
            db.ConnectionString = loading.stringa_connect_db
            db.Open()

            Dim sql As String = "Select * From gruppo_contenitori where legame_gruppo ='SottoCarpette' ORDER BY nomegruppo Asc"
            rs.Open(sql, db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(rs.Fields("id").Value, rs.Fields("nomegruppo").Value))
                rs.MoveNext()
            End While
            rs.Close()
            db.Close()

        Catch ex As Exception
            ' The connection is closed before the error is logged and shown, so a failed query
            ' does not leave it open.
            If db.State = ADODB.ObjectStateEnum.adStateOpen Then db.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default form instance first means the next access builds a fresh one,
            ' so the dialog shows only this error's texts.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
        ' This runs after the Try, so even a failed query leaves the blank entry (value 0) in the
        ' list, and SelectedIndex = 0 below has an item to select; when groups load, the blank
        ' entry sits after them.
        combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        ' An empty Text selects index 0: the first group by name, or the blank entry when there
        ' are no groups.
        If combo_gruppo.Text = "" Then
            combo_gruppo.SelectedIndex = 0
        End If
        Try
            ' Shows the selected row's group name; no selection or a row without a group throws,
            ' and the combo keeps its previous choice.
            combo_gruppo.Text = visualizza_sottocarpette.ListView1.SelectedItems.Item(0).Group.Name.ToString()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub modifica_fasciloli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Users without the raccoglitori_modifica right are refused unless their id text is
        ' "Programmatore"; the form closes before anything is loaded.
        If login.raccoglitori_modifica = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        DoubleBuffered = True
        ' Setting TopMost on and then off raises the window above others once without keeping it
        ' always on top.
        TopMost = True
        TopMost = False
        Icon = principale.Icon
        nomefascicolo.Text = ""

        ' Each colour component is raised by 35 for a lighter shade, e.g. 200 becomes 235;
        ' Color.FromArgb throws if any base component exceeds 220.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_crea.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        caricagruppi()


        Dim db As New ADODB.Connection
        Try
            db.ConnectionString = loading.stringa_connect_db
            db.Open()

            Dim rs As New ADODB.Recordset
            ' The id comes from column 3 of the selected row; no selection or non-numeric text
            ' throws, and the Catch only closes the connection, leaving the name empty and
            ' iconaselect at "0".
            rs.Open("Select * From fascicolo where id = " & CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems(3).Text), db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            nomefascicolo.Text = rs.Fields("nomefascicolo").Value
            nomeoriginalefascicoli = rs.Fields("nomefascicolo").Value

            ' Normalised the same way as the icon keys in the timer tick, e.g. " 12 " becomes
            ' "12".
            iconaselect = rs.Fields("icona").Value.ToString().ToLower.Replace(" ", "")
            Me.Text += " -  ID : " & rs.Fields("id").Value
            rs.Close()
            db.Close()
        Catch ex As Exception
            If db.State = ADODB.ObjectStateEnum.adStateOpen Then db.Close()
        End Try

        ' -- INSERIMENTO ICONE NEI GRUPPI


        Dim group0 As New ListViewGroup("ICONE STANDARD")

        list_icone.Groups.Add(group0)
        list_icone.LargeImageList = principale.mImageList
        list_icone.SmallImageList = principale.mImageList
        Dim lvi7 As ListViewItem = list_icone.Items.Add("Gialla", "fascicoli0")
        lvi7.SubItems.Add("0")
        group0.Items.Add(lvi7)

        Dim lvi18 As ListViewItem = list_icone.Items.Add("Viola", "fascicoli14")
        lvi18.SubItems.Add("14")
        group0.Items.Add(lvi18)

        Dim lvi19 As ListViewItem = list_icone.Items.Add("Viola", "fascicoli31")
        lvi19.SubItems.Add("31")

        group0.Items.Add(lvi19)
        Dim lvi29 As ListViewItem = list_icone.Items.Add("Grigia", "fascicoli2")
        lvi29.SubItems.Add("2")


        group0.Items.Add(lvi29)

        Dim lvi30 As ListViewItem = list_icone.Items.Add("Grigia", "fascicoli26")
        lvi30.SubItems.Add("26")
        group0.Items.Add(lvi30)


        Dim lvi37 As ListViewItem = list_icone.Items.Add("Rossa", "fascicoli10")
        lvi37.SubItems.Add("10")

        group0.Items.Add(lvi37)
        Dim lvi38 As ListViewItem = list_icone.Items.Add("Rossa", "fascicoli27")
        lvi38.SubItems.Add("27")

        group0.Items.Add(lvi38)

        Dim lvi43 As ListViewItem = list_icone.Items.Add("Verde", "fascicoli11")
        lvi43.SubItems.Add("11")

        group0.Items.Add(lvi43)
        Dim lvi44 As ListViewItem = list_icone.Items.Add("Verde", "fascicoli28")
        lvi44.SubItems.Add("28")
        group0.Items.Add(lvi44)

        Dim lvi49 As ListViewItem = list_icone.Items.Add("Azzurra", "fascicoli12")
        lvi49.SubItems.Add("12")

        group0.Items.Add(lvi49)
        Dim lvi50 As ListViewItem = list_icone.Items.Add("Azzurra", "fascicoli29")
        lvi50.SubItems.Add("29")

        group0.Items.Add(lvi50)

        Dim lvi55 As ListViewItem = list_icone.Items.Add("Rosa", "fascicoli13")
        lvi55.SubItems.Add("13")
        group0.Items.Add(lvi55)

        Dim lvi56 As ListViewItem = list_icone.Items.Add("Rosa", "fascicoli30")
        lvi56.SubItems.Add("30")
        group0.Items.Add(lvi56)

        Dim lvi67 As ListViewItem = list_icone.Items.Add("Nera", "fascicoli17")
        lvi67.SubItems.Add("17")
        group0.Items.Add(lvi67)

        Dim lvi68 As ListViewItem = list_icone.Items.Add("Nera", "fascicoli32")
        group0.Items.Add(lvi68)
        lvi68.SubItems.Add("32")

        Dim lvi73 As ListViewItem = list_icone.Items.Add("Blu", "fascicoli18")
        lvi73.SubItems.Add("18")
        group0.Items.Add(lvi73)

        Dim lvi74 As ListViewItem = list_icone.Items.Add("Blu", "fascicoli33")
        lvi74.SubItems.Add("33")
        group0.Items.Add(lvi74)

        Dim lvi79 As ListViewItem = list_icone.Items.Add("Marrone", "fascicoli19")
        lvi79.SubItems.Add("19")
        group0.Items.Add(lvi79)

        Dim lvi80 As ListViewItem = list_icone.Items.Add("Marrone", "fascicoli34")
        lvi80.SubItems.Add("34")
        group0.Items.Add(lvi80)

        loading.Pausa(0)


        ' The disk icons and the selection of the stored icon are handled in the timer's tick,
        ' which runs only after Load has returned.
        icon_timer.Start()

        ' -- FINE INSERIMENTO ICONE NEGRLI GRUPPI

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Me.titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent with integer division, e.g. parent width 400 and title
        ' width 121 give 200 - 60 = 140.
        Me.titolo_form.Left = (Me.titolo_form.Parent.Width \ 2) - (Me.titolo_form.Width \ 2)
        Me.titolo_form.Top = (Me.titolo_form.Parent.Height \ 2) - (Me.titolo_form.Height \ 2)

        Me.titolo_form.ForeColor = Color.White
    End Sub
    Private Sub Salva_Click(sender As Object, e As EventArgs) Handles bt_crea.Click
        Dim db As New ADODB.Connection
        Try
            ' Names under three characters are rejected, e.g. "ab"; nothing is written.
            If Len(nomefascicolo.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Campo 'Nome del fascicolo' non compilato correttamente" & Chr(10) & "Minimo 3 caratteri"
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()

                Exit Sub
            End If

            If list_icone.SelectedItems.Count < 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sulla selezione dell'icona."
                msg_show.testo.Text = "Devi selezionare un'icona per poter proseguire." & Chr(10) & "Si prega di selezionare l'icona."
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                Exit Sub
            End If

            db.ConnectionString = loading.stringa_connect_db
            db.Open()
            Dim rs As New ADODB.Recordset
            ' If nothing is selected, gruppo is Nothing and gruppo.Value throws, which the Catch
            ' below reports; the blank entry saves id_gruppo 0.
            Dim gruppo As inseriscidocumenti.ExtendComboBox = combo_gruppo.SelectedItem
            ' The record is found again through the list's current selection, so that row must
            ' still be the folder this form was opened for.
            rs.Open("Select * From fascicolo where id = " & CInt(visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems(3).Text), db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            rs.Fields("nomefascicolo").Value = nomefascicolo.Text
            ' Column 1 holds a numeric code for built-in icons and the file name for disk icons,
            ' so either form can be stored.
            rs.Fields("icona").Value = list_icone.SelectedItems.Item(0).SubItems(1).Text
            rs.Fields("id_gruppo").Value = gruppo.Value
            rs.Update()

            ' The log uses the list row's text, which still holds the old name because the list is
            ' reloaded only afterwards.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Fascicolo '" & visualizza_sottocarpette.ListView1.SelectedItems.Item(0).SubItems(0).Text & "' rinominato.", True)
            rs.Close()
            db.Close()
            ' The list is reloaded before the form closes so it shows the new name, icon and
            ' group.
            visualizza_sottocarpette.caricadocumenti()
            principale.operazioneconclusa()
            Me.Close()
        Catch ex As Exception
            If db.State = ADODB.ObjectStateEnum.adStateOpen Then db.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub nomefascicolo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nomefascicolo.KeyPress
        ' Every keystroke in the name box is passed to loading.controllo_inserimento1 with its
        ' event args.
        loading.controllo_inserimento1(e)
    End Sub

    Private Sub nomefascicolo_TextChanged(sender As Object, e As EventArgs) Handles nomefascicolo.TextChanged

    End Sub


    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles icon_timer.Tick

        ' Stopped first so the groups and files are added only once; later ticks would add them
        ' again.
        icon_timer.Stop()


        Dim groupA As New ListViewGroup("A/B/C")
        Dim groupD As New ListViewGroup("D/E/F/G")
        Dim groupH As New ListViewGroup("H/I/J/K/L")
        Dim groupM As New ListViewGroup("M/N/O/P/Q")
        Dim groupR As New ListViewGroup("R/S/T")
        Dim groupU As New ListViewGroup("U/V/W/X/Y/Z")
        Dim group0a9 As New ListViewGroup("0 a 9")
        Dim groupaltri As New ListViewGroup("VARI")


        list_icone.Groups.Add(groupA)
        list_icone.Groups.Add(groupD)
        list_icone.Groups.Add(groupH)
        list_icone.Groups.Add(groupM)
        list_icone.Groups.Add(groupR)
        list_icone.Groups.Add(groupU)
        list_icone.Groups.Add(group0a9)
        list_icone.Groups.Add(groupaltri)

        Dim dinfo As System.IO.DirectoryInfo
        ' Reads the PNG files under the "icon\categorie" folder next to the executable; GetFiles
        ' throws if the folder is missing, and this handler has no Try.
        dinfo = New System.IO.DirectoryInfo(System.Windows.Forms.Application.StartupPath & "\icon\categorie")
        Dim finfo As System.IO.FileInfo
        Dim lvi As ListViewItem
        For Each finfo In dinfo.GetFiles("*.png")
            Dim nomefile As String = finfo.Name

            ' The file name is the item text, the image-list key and the column-1 value that Save
            ' stores.
            lvi = list_icone.Items.Add(finfo.Name, finfo.Name)
            lvi.SubItems.Add(finfo.Name)

            ' Files are grouped by their first character in upper case, e.g. "fattura.png" goes to
            ' D/E/F/G, "3a.png" to "0 a 9" and "_x.png" to VARI.
            Select Case nomefile.Chars(0).ToString().ToUpper()
                Case "A", "B", "C"

                    groupA.Items.Add(lvi)
                Case "D", "E", "F", "G"

                    groupD.Items.Add(lvi)
                Case "H", "I", "J", "K", "L"

                    groupH.Items.Add(lvi)
                Case "M", "N", "O", "P", "Q"

                    groupM.Items.Add(lvi)
                Case "R", "S", "T"

                    groupR.Items.Add(lvi)
                Case "U", "V", "W", "X", "Y", "Z"

                    groupU.Items.Add(lvi)

                Case Else

                    If IsNumeric(nomefile.Chars(0).ToString()) Then
                        group0a9.Items.Add(lvi)
                    Else
                        groupaltri.Items.Add(lvi)
                    End If

            End Select

        Next

        ' Built-in icons were added first, so their codes are checked before the file names; the
        ' first match is selected and the search stops, e.g. "My Icon.png" normalises to
        ' "myicon.png".
        For i1 = 0 To list_icone.Items.Count - 1

            If list_icone.Items.Item(i1).SubItems.Item(1).Text.ToLower.Replace(" ", "") = iconaselect Then

                list_icone.Items.Item(i1).Selected = True


                list_icone.Items.Item(i1).EnsureVisible()
                ' Gives the list focus so the selected icon shows as highlighted.
                list_icone.Select()
                Exit For
            End If

        Next

    End Sub

    Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
        ' The group manager opens modally with its category fixed to SottoCarpette; the groups are
        ' then reloaded so any change shows in the combo.
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "SottoCarpette"
        gestione_gruppi.combo_categoria.Enabled = False
        gestione_gruppi.ShowDialog()
        caricagruppi()
    End Sub


    Private Sub combo_gruppo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_gruppo.SelectedIndexChanged

    End Sub
End Class

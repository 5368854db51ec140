' Creates a new subfolder record in the carpette table, placed under a chosen category, with an
' optional group and a chosen icon. Load checks permissions and may run the activation count
' check. It then fills the group and category combos and adds the fixed standard icons from
' principale.mImageList. Finally it starts a one-shot timer whose tick adds the PNG icons found on
' disk in alphabetical groups. The save button is enabled only by the title TextChanged rule, and
' salva_Click inserts the row through an ADODB keyset recordset before refreshing the main form.
' Each database routine opens its own connection from loading.stringa_connect_db and logs failures
' through loading.ScriviLogErroreData.
Imports System.IO
Imports System.Object
Imports ADODB
Imports System.Windows.Forms.MouseButtons

Public Class crea_sottocarpetta

    ''' <summary>
    ''' Fills ComboBox1 with every category except the two special ones, sorted by name. Each entry
    ''' is an ExtendComboBox carrying the row id, which salva_Click later reads back as
    ''' id_categoria. The preselection uses principale.appoggiocategoria: an empty value or "Eventi
    ''' da ricordare" picks the first entry, and any other value is written into the combo text.
    ''' </summary>
    Public Sub caricacat()

        'carica list view con tutte le categorie
        Dim cn As Connection = Nothing
        ' Declared before the Try so the outer Catch can still hand both objects to
        ' chiudi_risorse; they stay Nothing if creation failed.
        Dim rs As Recordset = Nothing
        Try
            cn = New ConnectionClass
            rs = New RecordsetClass
            cn.ConnectionString = loading.stringa_connect_db ' imposta stringa di connessione
            cn.Open()
            Dim query As String = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            rs.Open((query), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not rs.EOF()
                'ricava valore e lo mette in ID  in modo da poterlo utilizzare in modo trasparente
                ComboBox1.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(rs.Fields("id").Value), rs.Fields("categorie").Value))
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()
            ' With no categories loaded, SelectedIndex = 0 throws ArgumentOutOfRangeException.
            ' This inner Catch only logs it, and Load then reports the empty list itself.
            Try
                If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                    ComboBox1.SelectedIndex = 0
                Else
                    ComboBox1.Text = principale.appoggiocategoria
                End If
                If principale.appoggiocategoria = "Memo" Then ComboBox1.Text = "Memo"
            Catch ex As Exception
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

        Catch ex As Exception
            ' Closes the wait form first so that it does not stay over the modal error dialog.
            attendere.Close()
            chiudi_risorse(rs, cn)
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default form instance makes the next access create a fresh one, so the
            ' error fields are set on a clean dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Closes only objects that exist and are still open. Each close has its own Try, so a failing
    ''' recordset close does not stop the connection close, and errors here are ignored.
    ''' </summary>
    Private Sub chiudi_risorse(rs As Recordset, cn As Connection)
        Try
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
        Catch
        End Try
        Try
            If cn IsNot Nothing AndAlso cn.State <> ObjectStateEnum.adStateClosed Then cn.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form without saving.
    ''' </summary>
    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Counts every row in carpette. When the count reaches
    ''' principale.maxinserimentisottocarpettegratis, it shows splashdonazione modally with conta
    ''' set to twice the count; for example, 30 rows give conta = 60. Load calls this only when
    ''' principale.verificaattivazione is "no". Errors here are only logged, with no dialog.
    ''' </summary>
    Public Sub controlloattivazione()

        Try
            Dim cn As Connection = New ConnectionClass
            Dim rs As Recordset = New RecordsetClass
            cn.ConnectionString = loading.stringa_connect_db ' imposta stringa di connessione
            cn.Open()
            Dim query As String
            query = "Select COUNT(*) as TotalRecords From carpette"
            rs.Open((query), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.Fields("TotalRecords").Value >= principale.maxinserimentisottocarpettegratis Then
                ' Dispose before use so the default instance is recreated and conta starts from a
                ' fresh form.
                splashdonazione.Dispose()
                splashdonazione.conta = rs.Fields("TotalRecords").Value * 2
                splashdonazione.ShowDialog()
            End If

            rs.Close()
            cn.Close()

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try

    End Sub

    ''' <summary>
    ''' Hides the form as it closes; any exception from Hide is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub titolo_sottocarpetta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles titolo_sottocarpetta.KeyPress

        ' Hands the key event to the shared input routine in loading, which can act on the typed
        ' character.
        loading.controllo_inserimento1(e)

    End Sub

    Sub controllo()

    End Sub

    ''' <summary>
    ''' Save stays enabled only while the title has at least two characters and the icon list has at
    ''' least one item; an empty title gives Len = 0 and disables it.
    ''' </summary>
    Private Sub titolo_sottocarpetta_TextChanged(sender As Object, e As EventArgs) Handles titolo_sottocarpetta.TextChanged

        If Len(titolo_sottocarpetta.Text) >= 2 And list_icone.Items.Count > 0 Then
            salva.Enabled = True
        Else
            salva.Enabled = False
        End If

    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stops the timer at once so the disk icons load a single time after Load has returned. The
    ''' ListViewGroups created here sit alongside the "ICONE STANDARD" group built in Load.
    ''' </summary>
    Private Sub carico_icone_Tick(sender As Object, e As EventArgs) Handles carico_icone.Tick
        carico_icone.Stop()
        loading.Pausa(0)
        Dim groupA = New ListViewGroup("A/B/C")
        Dim groupB = New ListViewGroup("D/E/F/G")
        Dim groupC = New ListViewGroup("H/I/J/K/L")
        Dim groupD = New ListViewGroup("M/N/O/P/Q")
        Dim groupE = New ListViewGroup("R/S/T")
        Dim groupF = New ListViewGroup("U/V/W/X/Y/Z")
        Dim groupG = New ListViewGroup("0 a 9")
        Dim groupH = New ListViewGroup("VARI")
        list_icone.Groups.Add(groupA)
        list_icone.Groups.Add(groupB)
        list_icone.Groups.Add(groupC)
        list_icone.Groups.Add(groupD)
        list_icone.Groups.Add(groupE)
        list_icone.Groups.Add(groupF)
        list_icone.Groups.Add(groupG)
        list_icone.Groups.Add(groupH)

        ' Every *.png file under icon\categorie in the application folder becomes an item.
        Dim di As New IO.DirectoryInfo(Application.StartupPath + "\icon\categorie")
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.png")
        Dim fi As IO.FileInfo
        Dim Particular_Image As ListViewItem
        Dim appo As String

        For Each fi In aryFi

            Dim st As String = fi.Name
            ' The file name serves as the text, the image key and, through SubItems(1), the value
            ' saved in the icona column.
            Particular_Image = list_icone.Items.Add(fi.Name, fi.Name)
            Particular_Image.SubItems.Add(fi.Name)
            ' Groups go by the uppercased first character of the file name. Names starting with
            ' any other non-digit fall to VARI.
            appo = st(0).ToString.ToUpper

            ' Worked cases: "report.png" gives "R" and goes to groupE. "3d.png" gives "3", which
            ' IsNumeric accepts, so it goes to groupG. "èlite.png" uppercases to "È", which no
            ' letter case covers, so it goes to VARI.
            Select Case appo

                Case "A", "B", "C"
                    groupA.Items.Add(Particular_Image)
                Case "D", "E", "F", "G"
                    groupB.Items.Add(Particular_Image)
                Case "H", "I", "J", "K", "L"
                    groupC.Items.Add(Particular_Image)
                Case "M", "N", "O", "P", "Q"
                    groupD.Items.Add(Particular_Image)
                Case "R", "S", "T"
                    groupE.Items.Add(Particular_Image)
                Case "U", "V", "W", "X", "Y", "Z"
                    groupF.Items.Add(Particular_Image)

                Case Else
                    If IsNumeric(st(0).ToString) Then
                        groupG.Items.Add(Particular_Image)
                    Else
                        groupH.Items.Add(Particular_Image)
                    End If

            End Select

        Next
        ' Item 0 is the first standard icon that Load added before starting the timer. Selecting
        ' it means salva_Click's icon check passes unless the user clears the selection.
        list_icone.Items.Item(0).Selected() = True
        list_icone.Items.Item(0).EnsureVisible()
        list_icone.Select()
        ' Focus ends on the title box so the user can type the name straight away.
        titolo_sottocarpetta.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds combo_gruppo from scratch with the groups linked to 'Carpette', sorted by name.
    ''' Clearing first keeps repeated calls, such as the one after group management closes, from
    ''' duplicating entries.
    ''' </summary>
    Sub caricagruppi()
        Try
            combo_gruppo.Items.Clear()
            Dim cn As Connection = New ConnectionClass
            Dim rs As Recordset = New RecordsetClass
            cn.ConnectionString = loading.stringa_connect_db ' imposta stringa di connessione
            cn.Open()
            Dim query As String = "Select * From gruppo_contenitori where legame_gruppo ='Carpette' ORDER BY nomegruppo Asc"
            rs.Open((query), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not rs.EOF()
                ' Each group is stored with its id so salva_Click can save it as id_gruppo.
                combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(rs.Fields("id").Value), rs.Fields("nomegruppo").Value))
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

        ' The blank entry with id 0 is added outside the Try, so the combo always has an item and
        ' SelectedIndex = 0 cannot fail. Because the blank entry is appended last, index 0 is the
        ' first group alphabetically whenever any group exists. The blank entry, which saves
        ' id_gruppo = 0, is preselected only when the query returns nothing.
        combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        combo_gruppo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Order matters here: the permission check runs first, then the optional activation check,
    ''' then the group and category loading under the wait form. The standard icons follow, and the
    ''' disk icons come last through the timer.
    ''' </summary>
    Private Sub crea_sottocarpetta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        loading.Pausa(90)
        ' Each colour component is the shared base plus 35. For example, (40, 60, 80) becomes (75,
        ' 95, 115); a base component above 220 would exceed 255, and Color.FromArgb would throw
        ' ArgumentException.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        ' A user without raccoglitori_inserisci is turned away unless the user id is
        ' "Programmatore".
        If login.raccoglitori_inserisci = False Then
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
        Timer1.Start()
        Me.Icon = principale.Icon
        ' The form stays topmost while the dialogs and loading run and is reset to normal near the
        ' end of Load.
        Me.TopMost = True
        'controlla se il programma è stato attivato
        If principale.verificaattivazione = "no" Then
            controlloattivazione()
        End If

        attendere.Show()
        caricagruppi()
        ' The Finally closes the wait form even if caricacat throws past its own handlers;
        ' caricacat also closes it on its error paths.
        Try
            caricacat()

        Catch ex As Exception
        Finally
            attendere.Close()
        End Try
        ' Subfolders must belong to an existing category, so an empty category list ends the form.
        If ComboBox1.Items.Count <= 0 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi creare una carpetta prima di poter creare una sottocarpetta"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
        End If

        salva.Enabled = False

        'seciod icone disco
        Dim gruppo1 = New ListViewGroup("ICONE STANDARD")
        list_icone.Groups.Add(gruppo1)

        list_icone.LargeImageList = principale.mImageList
        list_icone.SmallImageList = principale.mImageList
        Dim lvItem As ListViewItem
        lvItem = list_icone.Items.Add("Gialla", "0")
        lvItem.SubItems.Add("0")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Viola", "14")
        lvItem.SubItems.Add("14")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Viola", "31")
        lvItem.SubItems.Add("31")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Grigia", "2")
        lvItem.SubItems.Add("2")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Grigia", "26")
        lvItem.SubItems.Add("26")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Rossa", "10")
        lvItem.SubItems.Add("10")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Rossa", "27")
        lvItem.SubItems.Add("27")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Verde", "11")
        lvItem.SubItems.Add("11")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Verde", "28")
        lvItem.SubItems.Add("28")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Azzurra", "12")
        lvItem.SubItems.Add("12")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Azzurra", "29")
        lvItem.SubItems.Add("29")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Rosa", "13")
        lvItem.SubItems.Add("13")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Rosa", "30")
        lvItem.SubItems.Add("30")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Nera", "17")
        lvItem.SubItems.Add("17")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Nera", "32")
        gruppo1.Items.Add(lvItem)
        lvItem.SubItems.Add("32")
        lvItem = list_icone.Items.Add("Blu", "18")
        lvItem.SubItems.Add("18")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Blu", "33")
        lvItem.SubItems.Add("33")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Marrone", "19")
        lvItem.SubItems.Add("19")
        gruppo1.Items.Add(lvItem)
        lvItem = list_icone.Items.Add("Marrone", "34")
        lvItem.SubItems.Add("34")
        gruppo1.Items.Add(lvItem)

        carico_icone.Start() ' lo faccio qui perchè rallenta l'apertura, al suo interno non è asincrono
        TopMost = False

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent with integer division; for example, a parent width of
        ' 400 and a label width of 120 give Left = 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        salva.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
    End Sub

    ''' <summary>
    ''' Checks run in order: a category must exist, then an icon must be selected, then the title
    ''' must be longer than one character, matching the TextChanged rule. An empty category text
    ''' sends the user to crea_carpette and closes this form.
    ''' </summary>
    Private Sub salva_Click(sender As Object, e As EventArgs) Handles salva.Click

        If ComboBox1.Text = "" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi creare una carpetta"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            crea_carpette.Dispose()
            crea_carpette.ShowDialog()
            Me.Close()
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


        Dim cn As Connection = Nothing
        Dim rs As Recordset = Nothing
        Try
            Dim risultato As Object
            risultato = titolo_sottocarpetta.Text
            If Len(risultato) > 1 Then

                attendere.Show()


                cn = New ConnectionClass
                cn.ConnectionString = loading.stringa_connect_db ' imposta stringa di connessione
                cn.Open()
                rs = New RecordsetClass
                'inserisce gruppo
                Dim datiestratti As inseriscidocumenti.ExtendComboBox
                ' The selected group entry supplies id_gruppo; the blank entry gives 0.
                datiestratti = combo_gruppo.SelectedItem
                ' The chosen category name is stored in principale.appoggiocategoria for the main
                ' form, and the same text goes into the categorie column.
                principale.appoggiocategoria = ComboBox1.Text
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Creata sottocarpetta nella carpetta ' *" & ComboBox1.Text & "* con nome " & risultato & " ' ", True)
                ' Opening the table by name with a keyset cursor and optimistic locking lets
                ' AddNew and Update insert the new row.
                rs.Open(("carpette"), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                rs.AddNew()
                rs.Fields.Item("categorie").Value = principale.appoggiocategoria

                rs.Fields.Item("nomecarpetta").Value = risultato
                rs.Fields.Item("id_gruppo").Value = datiestratti.Value
                ' Saves the selected icon's SubItems(1): a numeric image list key for standard
                ' icons or a PNG file name for disk icons.
                rs.Fields("icona").Value = list_icone.SelectedItems.Item(0).SubItems(1).Text

                Dim DatiEstratti1 As inseriscidocumenti.ExtendComboBox = ComboBox1.SelectedItem
                ' The category id comes from the ExtendComboBox built in caricacat, not from the
                ' visible text.
                rs.Fields.Item("id_categoria").Value = DatiEstratti1.Value

                rs.Update()
                rs.Close()

                'rricava valore appena inserito in carpetta
                rs.Open("Select top 1 id From carpette ORDER BY id desc", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Dim id_carpetta = rs.Fields("id").Value
                rs.Close()
                cn.Close()


                principale.appoggiocategoria = ComboBox1.Text
                'aggiorna inserimenti categorie
                principale.controllocarpettabloccata = 0
                principale.visualizzadocumenti()
                attendere.Close()
                loading.Pausa(90000)
                principale.operazioneconclusa()
                principale.aggiornatotalecontatorecategorie()
                Me.Close()
            Else
                attendere.Close()
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Devi inserire un nome obbligatoriamente per unire i file in una carpetta"
                msg_show.icona = "errore"
                msg_show.ShowDialog()

            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            ' Closes whichever of the recordset and connection are still open when a step fails
            ' partway through the insert.
            chiudi_risorse(rs, cn)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Opens group management fixed to container groups of the "Carpette" category, with the
    ''' category combo disabled. After the modal dialog closes, the group list is rebuilt, so the
    ''' selection returns to index 0.
    ''' </summary>
    Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "Carpette"
        gestione_gruppi.combo_categoria.Enabled = False
        gestione_gruppi.ShowDialog()
        caricagruppi()
    End Sub
End Class

Imports System.IO
Imports System.ComponentModel
Imports ADODB
Imports System.Threading
Imports DevComponents.DotNetBar
Imports DevComponents.Tree
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Drawing.Printing
Imports System.Text
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography

Public Class aggiungi_email_entrata_outlook


    Public pulsante
    ''' <summary>
    ''' Stop request shared by the read loops and the close handlers. The stop button and form
    ''' closing set it to "si"; leggimail, outlookconfolders and outlooksenzafolders test it after
    ''' each item, set it back to "no" and leave the method.
    ''' </summary>
    Private ferma = "no"
    ''' <summary>
    ''' Windows user name, set in Load. It names the subfolder of percorsodoc\temp that receives the
    ''' .msg copies and attachments saved during a read, and that FormClosing empties.
    ''' </summary>
    Public Indirizzo As String = ""
    ''' <summary>
    ''' When it equals "inserisci", an inseriscidocumenti form is already in use. archiviaemail then
    ''' fills that form instead of disposing and reopening it, and closes this form afterwards.
    ''' FormClosing also leaves that form open instead of closing it.
    ''' </summary>
    Public flag = ""
    ''' <summary>
    ''' Toggles between 0 and 1 on each listed mail that is not yet linked to a document. It is a
    ''' class field, so the alternation carries on from one read to the next.
    ''' </summary>
    Dim flagcolore As Integer = 0
    ''' <summary>
    ''' Decoded HTML of the currently selected mail. msgoutlook rewrites it on every selection
    ''' change.
    ''' </summary>
    Public testomailanteprima As String = ""
    ''' <summary>
    ''' Running count of items visited across all folders by outlookconfolders and
    ''' outlooksenzafolders, shown in the window title. Both methods reset it to 0 before their
    ''' store loop.
    ''' </summary>
    Dim conta As Integer = 0


    Private Sub AlertClicked(alertId As Long)

    End Sub

    ''' <summary>
    ''' Shutdown sequence: stop any read, kill Outlook, release the document form when this form
    ''' does not own it, empty the user's temp folder, then hide. Any exception skips the remaining
    ''' steps and only closes the wait form.
    ''' </summary>
    Private Sub aggiungi_email_entrata_outlook_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Set first, so that a read loop still running stops at its next per-item check
            ' instead of touching controls that are going away.
            ferma = "si"
            attendere.Show()
            loading.Pausa(9000)
            Dim processi() As Process
            ' Each pass kills only the first match and then looks again, so the loop ends only
            ' when ProcessiPerNome returns an empty array. The same loop is then repeated for the
            ' second process name.
            Do
                processi = ProcessiPerNome("Microsoft Outlook", My.Computer.Name)
                If processi.Length > 0 Then
                    processi(0).Kill()
                    System.Threading.Thread.Sleep(300)
                End If
            Loop While processi.Length > 0
            Do
                processi = ProcessiPerNome("Outlook", My.Computer.Name)
                If processi.Length > 0 Then
                    processi(0).Kill()
                    System.Threading.Thread.Sleep(300)
                End If
            Loop While processi.Length > 0
            Try
                ' With flag "inserisci" the document form belongs to the caller and stays open.
                ' Otherwise it is closed here, and any error from that is ignored.
                If Not flag = "inserisci" Then
                    inseriscidocumenti.Close()
                End If
            Catch ex As Exception
            End Try
            Try
                Call loading.Alert("File Temporanei.", "Svuoto la cartella dei file temporanei di posta.", frmAlert.alertTypeEnum.Success)
                ' Removes the .msg copies and attachments saved by the last read. SvuotaDir
                ' deletes files only, and a failure such as a missing folder is swallowed so
                ' closing continues.
                Call SvuotaDir(loading.percorsodoc.Text + "\temp\" + Indirizzo)
            Catch ex As Exception

            End Try
            Me.Hide()
            attendere.Close()

        Catch ex As Exception
            attendere.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Escape closes the form, which runs FormClosing with its Outlook cleanup. Every other key is
    ''' ignored here.
    ''' </summary>
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If

    End Sub

    Private Sub chiudi_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Raised again after FormClosing, so a read loop still checking ferma sees the stop
            ' request even if closing ran through its error path.
            ferma = "si"
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' ORs bit &amp;H20000 into the class style that WinForms uses when it registers and creates
    ''' this form's window. The style applies from window creation onwards, so it has to be supplied
    ''' through CreateParams rather than set on a live handle.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim parametriCreazione As System.Windows.Forms.CreateParams = MyBase.CreateParams
            parametriCreazione.ClassStyle = parametriCreazione.ClassStyle Or &H20000
            Return parametriCreazione
        End Get
    End Property

    Private Sub aggiungi_email_entrata_outlook_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' A screen wider than 1600 pixels gets the 1080x900 window. Exactly 1600 or less gets
        ' 910x700.
        If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
            Me.Size = New Size(1080, 900)
        Else
            Me.Size = New Size(910, 700)
        End If
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)


        ' The toolbar background comes from a file under the application folder. ImmagineDaFile is
        ' called with that full path.
        barra.BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\logo_posta.png")

        Me.DoubleBuffered = True
        ' TopMost is True only while Load runs and is turned off again further down, after the
        ' combo setup.
        Me.TopMost = True
        Me.Icon = principale.Icon
        slblMess.Text = ""
        ' The save, stop and search buttons and the progress bar all start off. leggimail enables
        ' stop and search once the first mail is listed, and lblMItt_TextChanged enables save.
        bt_salva_come_doc.Enabled = False
        ' The tick handler stops the timer before calling caricaprofilooutlook. Outlook is
        ' therefore contacted only after Load has returned, and only once per opening.
        Timer1.Start()
        bt_ferma.Enabled = False
        bt_cerca.Enabled = False
        ToolStripProgressBar1.Visible = False
        ' When principale.verificaattivazione is "no", the email-count check runs before the rest
        ' of the setup.
        If principale.verificaattivazione = "no" Then
            controlloattivazione()
        End If
        ' The five search choices, in this order, map in lanciocerca to list columns 0 to 4:
        ' sender, subject, received time, recipients and HTML body. Index 0, "Da", is the default.
        ComboBoxItem1.Items.Add("Da")
        ComboBoxItem1.Items.Add("Oggetto")
        ComboBoxItem1.Items.Add("Data")
        ComboBoxItem1.Items.Add("A")
        ComboBoxItem1.Items.Add("Msg")
        ComboBoxItem1.SelectedIndex = 0
        Me.TopMost = False
        Try
            ' The user name becomes a folder name under temp. If reading it throws, the fixed
            ' fallback text is used instead.
            Indirizzo = System.Environment.UserName
        Catch ex As Exception
            Indirizzo = "00d12s58"
        End Try
        ' Both gradient colours use the same three components from loading, so the panel is drawn
        ' in one flat colour.
        KryptonPanel24.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel24.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub


    'Controllo Attivazione

    Public Sub controlloattivazione()
        ' Counts the rows of protocollo_email_entrata. When the count is at or above
        ' principale.maxinserimentiemail, splashdonazione is shown modally with conta set to a
        ' fifth of the count; for example, 250 rows give 50. Errors are only logged, and attendere
        ' is closed in case it was showing.
        Try
            Dim connessione As New Connection
            Dim rsDati As New Recordset
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
            Dim query As String = "Select COUNT(*) as TotalRecords From protocollo_email_entrata"
            rsDati.Open(query, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If rsDati.Fields("TotalRecords").Value >= principale.maxinserimentiemail Then
                ' Disposing the default instance first makes the next reference build a fresh
                ' form, so nothing set during an earlier showing survives. The same
                ' Dispose-then-fill pattern is used below for msg_show, gestione_errore,
                ' titolo_allegati and inseriscidocumenti.
                splashdonazione.Dispose()
                splashdonazione.conta = CInt(rsDati.Fields("TotalRecords").Value) / 5
                splashdonazione.ShowDialog()
            End If
            rsDati.Close()
            connessione.Close()
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds both folder pickers for the store selected in lista_db. combo_cartella receives
    ''' "Posta in arrivo" plus the folder names found by GetSubFolder. Lista_Folders starts with one
    ''' blank entry, which leggimail reads as "no subfolder, read the folder itself".
    ''' </summary>
    Public Sub listafolders()

        combo_cartella.Items.Clear()
        Lista_Folders.Items.Clear()
        If Not Lista_Folders.Items.Contains("") Then
            Lista_Folders.Items.Add("")
            Lista_Folders.Text = ""
        End If
        Dim myNameSpace As Outlook.NameSpace
        Dim app As New Outlook.Application()
        myNameSpace = app.GetNamespace("mapi")
        Dim mainCalendarFolder As Outlook.MAPIFolder = Nothing
        ' Logs on with the profile chosen in Comboprofilo and shows no logon dialog. The last
        ' argument requests a new session.
        myNameSpace.Logon(Comboprofilo.Text, "", False, True)
        ' Session.Folders is 1-based, so list position 0 maps to store 1. The mapping holds only
        ' while lista_db lists the stores in Session.Folders order, as listapst builds it.
        mainCalendarFolder = myNameSpace.Session.Folders(lista_db.SelectedIndex + 1)
        Dim subcalendarFolders As Outlook.Folders = mainCalendarFolder.Folders
        Dim i As Integer = 0
        subcalendarFolders.GetFirst()
        ' This loop runs once per child of the store root. Its only effect is to make sure "Posta
        ' in arrivo" is the first entry in combo_cartella and is selected.
        While i < subcalendarFolders.Count
            If Not combo_cartella.Items.Contains("Posta in arrivo") Then
                combo_cartella.Items.Add("Posta in arrivo")
                combo_cartella.SelectedIndex = 0
            End If
            If Not combo_cartella.Items.Contains(mainCalendarFolder.Name) And lista_db.Items.Contains(mainCalendarFolder.Name) Then
            End If
            i = i + 1
        End While
        ' The whole tree below the store root is then walked, and both combo_cartella and
        ' Lista_Folders are filled.
        GetSubFolder(mainCalendarFolder)
    End Sub
    ''' <summary>
    ''' Walks a folder tree depth-first. A folder that has at least one child is added to
    ''' combo_cartella. The children of the folder currently shown in combo_cartella are added to
    ''' Lista_Folders. Duplicate names are skipped in both lists.
    ''' </summary>
    Private Sub GetSubFolder(ByVal folder As Outlook.MAPIFolder)

        If folder.Folders.Count > 0 Then

            Dim subcalendarFolders As Outlook.Folders = folder.Folders
            Dim i As Integer = 0
            Dim subcal As Outlook.MAPIFolder
            ' GetFirst and GetNext step through the children while i counts them, so exactly Count
            ' children are visited.
            subcal = subcalendarFolders.GetFirst()
            While i < subcalendarFolders.Count
                If Not combo_cartella.Items.Contains("Posta in arrivo") Then
                    combo_cartella.Items.Add("Posta in arrivo")
                    combo_cartella.SelectedIndex = 0
                End If
                ' A folder reaches combo_cartella only if it has children and its name is not one
                ' of the store names in lista_db. Store roots therefore never appear as folders.
                If Not combo_cartella.Items.Contains(folder.Name) And Not lista_db.Items.Contains(folder.Name) Then
                    combo_cartella.Items.Add(folder.Name)
                End If
                ' Example: the tree store root, then "Posta in arrivo", then "Clienti". With
                ' "Posta in arrivo" selected in combo_cartella, "Clienti" is added to
                ' Lista_Folders when its parent is visited.
                If combo_cartella.Text = folder.Name Then
                    If Not Lista_Folders.Items.Contains(subcal.Name) Then
                        Lista_Folders.Items.Add(subcal.Name)
                    End If
                End If

                ' The child's own subtree is finished before GetNext moves to its sibling.
                GetSubFolder(subcal)
                subcal = subcalendarFolders.GetNext()
                i = i + 1
            End While
        End If
    End Sub
    ''' <summary>
    ''' Fills lista_db with the top-level stores of the chosen profile, selects the first one and
    ''' builds the folder pickers. On any Outlook error it offers to kill Outlook and retry the
    ''' whole load.
    ''' </summary>
    Public Sub listapst()
        Try
            lista_db.Items.Clear()
            Dim myNameSpace As Outlook.NameSpace
            Dim app As New Outlook.Application()
            myNameSpace = app.GetNamespace("mapi")
            Dim mainCalendarFolder As Outlook.MAPIFolder = Nothing
            myNameSpace.Logon(Comboprofilo.Text, "", False, True)
            Dim lung As Integer = myNameSpace.Session.Folders.Count

            ' Store names are added once each. A store whose name is already listed is skipped,
            ' which shifts the position mapping that listafolders relies on.
            For idx As Integer = 1 To lung
                mainCalendarFolder = myNameSpace.Session.Folders.Item(idx)
                If Not lista_db.Items.Contains(mainCalendarFolder.Name) Then
                    lista_db.Items.Add(mainCalendarFolder.Name)

                End If
            Next idx
            If Len(lista_db.Items.Count) > 0 Then
                ' Setting SelectedIndex raises lista_db_SelectedIndexChanged, which already calls
                ' listafolders. The explicit call on the next line therefore runs it a second
                ' time.
                lista_db.SelectedIndex = 0
            End If
            listafolders()
        Catch ex As Exception
            ' The failure is logged with the user's name, message and stack trace, and then a
            ' Yes/No/Cancel dialog asks whether to close Outlook.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            msg_show.Dispose()
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.titolo.Text = "Errore riscontrato."
            msg_show.testo.Text = "È stato riscontrato un errore sulla lettura da Outlook, verificare che outlook non sia aperto o che sia configurato correttamente." + vbLf + vbLf + "Desideri provare a chiudere outlook ?!?"
            msg_show.icona = "esclamativo"

            msg_show.ShowDialog()
            ' Only a Yes answer (si = 1) goes on. No or Cancel leave the lists as they are.
            If Not msg_show.si = 1 Then
                Exit Sub
            End If
            If msg_show.si = 1 Then
                Dim processi() As Process
                Do
                    processi = ProcessiPerNome("Microsoft Outlook", My.Computer.Name)
                    If processi.Length > 0 Then
                        processi(0).Kill()
                        System.Threading.Thread.Sleep(300)
                    End If
                Loop While processi.Length > 0
                Do
                    processi = ProcessiPerNome("Outlook", My.Computer.Name)
                    If processi.Length > 0 Then
                        processi(0).Kill()
                        System.Threading.Thread.Sleep(300)
                    End If
                Loop While processi.Length > 0
                ' After Outlook is killed, the load restarts from caricaprofilooutlook, which
                ' calls listapst again. A further failure asks the question again, so each Yes
                ' starts one more retry.
                caricaprofilooutlook()
                loading.Pausa(9000)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns the raw body of a mail into displayable HTML and shows it in wb1. The header boxes are
    ''' filled from the selected row, so a row must be selected when this runs.
    ''' </summary>
    Public Sub msgoutlook(ByVal messag As String)

        Dim aa, pa As Integer
        'Declaring the integer variables
        Dim formato_lettera As String = ""
        aa = -1
        'Assigning -1 to the variable aa
        pa = -1
        'Assigning -1 to the variable pa
        messag = messag.Replace("=" & vbCrLf, "")
        'Replacing "=" & vbCrLf with "" in the message variable
        For i As Short = 1 To 255
            ' Quoted-printable decoding. Each "=XX" from "=01" to "=FF" becomes the character with
            ' that code; for example, "=3D" becomes "=" and "=41" becomes "A". The codes are
            ' applied in ascending order, with one Replace per code over the whole text.
            formato_lettera = Hex(i)
            ' Hex(10) gives "A", so one-digit results are padded to "0A" to match the two-digit
            ' form.
            If Len(formato_lettera) = 1 Then
                formato_lettera = "0" & formato_lettera
            End If
            formato_lettera = "=" & formato_lettera
            messag = messag.Replace(formato_lettera, CType(Chr(i), String))
        Next
        ' Takes the case-insensitive position of the first "<html"; if it is absent, the text is
        ' shown whole. Example: "<html" at 10 and "</html>" starting at 100 give Substring(10,
        ' 97), which ends just after the 7-character closing tag. With no closing tag, pa becomes
        ' length − 7 and the cut runs to the end of the text.
        aa = LCase(messag).IndexOf("<html")
        'Converting the string variable message to its equivalent lowercase 
        'representation then IndexOf will give the position of the substring html and store it in the variable aa
        If aa > -1 Then
            pa = LCase(messag).LastIndexOf("</html>")
            'Converting the string variable message to its equivalent lowercase 
            'representation then LastIndexOf will give the position of the last index 
            'of the substring </html> and store it in the variable pa
            If pa = -1 Then pa = Len(messag) - 7
            'Assigning the value of pa as length of the message - 7
            messag = messag.Substring(aa, Math.Abs(pa - aa + 7))
            'Assigning a portion of the message starting from the position aa with the length of the 
            'substring as absolute value of (pa - aa + 7) to the message variable.
        End If
        testomailanteprima = ""
        ' The same text goes to the browser and to testomailanteprima. Setting lblMItt below
        ' raises lblMItt_TextChanged, which enables the save button.
        wb1.DocumentText = messag
        testomailanteprima = messag
        lblMItt.Text = listview1.SelectedItems(0).SubItems(0).Text
        txtOg.Text = listview1.SelectedItems(0).SubItems(1).Text
        txtDest.Text = listview1.SelectedItems(0).SubItems(3).Text
    End Sub
    ''' <summary>
    ''' Stopped before the call so the profile load runs only once. If it reopened a dialog, the
    ''' timer could otherwise fire again meanwhile.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        caricaprofilooutlook()
    End Sub

    ''' <summary>
    ''' Lists the mails of the store named in lista_db that lie in folders two levels below the
    ''' store root. Only folders whose name matches the Lista_Folders entry produce rows. Each
    ''' matching mail is saved as .msg together with its attachments, and is colour-coded by whether
    ''' a document already links to it.
    ''' </summary>
    Private Sub outlookconfolders()
        Try
            Try
                ' Makes sure temp and temp\<user> exist. An existing user folder is emptied so
                ' that only this read's files remain. Errors here are swallowed and reading goes
                ' on.
                If Not My.Computer.FileSystem.DirectoryExists(loading.percorsodoc.Text + "\temp") Then
                    My.Computer.FileSystem.CreateDirectory(loading.percorsodoc.Text + "\temp")
                End If
                If Not My.Computer.FileSystem.DirectoryExists(loading.percorsodoc.Text + "\temp\" + Indirizzo) Then
                    My.Computer.FileSystem.CreateDirectory(loading.percorsodoc.Text + "\temp\" + Indirizzo)
                Else
                    SvuotaDir(loading.percorsodoc.Text + "\temp\" + Indirizzo)
                End If
            Catch ex As Exception
            End Try

            wb1.DocumentText = ""
            Dim giornimessaggio As String = String.Empty
            Dim myNameSpace As Outlook.NameSpace
            myNameSpace = Nothing
            Dim strcheck As String = ""
            attendere.Show()
            myNameSpace = New Outlook.ApplicationClass().GetNamespace("MAPI")

            ' The chosen profile is logged on without a dialog in a new session, followed by a
            ' second Logon with no arguments.
            myNameSpace.Logon(Comboprofilo.Text, System.Reflection.Missing.Value, False, True)
            myNameSpace.Logon()
            Dim x As Integer = 0
            conta = 0
            ' Stores are scanned from the last index to the first. Only the one whose DisplayName
            ' equals the lista_db text is read.
            For I As Integer = myNameSpace.Stores.Count To 1 Step -1
                Dim oStore As Outlook.Store = myNameSpace.Stores.Item(I)
                If oStore.DisplayName = lista_db.Text Then
                    Dim objSubFolderPublic As Outlook.Folders = oStore.GetRootFolder().Folders
                    ' Only grandchildren of the root are visited. Items in every grandchild are
                    ' counted in conta and in the window title, but rows are added only for the
                    ' folder named like Lista_Folders, compared case-insensitively.
                    For Each objSubFolder As Outlook.Folder In objSubFolderPublic
                        For Each objSubSubFolder As Outlook.MAPIFolder In objSubFolder.Folders
                            Dim olItems As Outlook.Items = objSubSubFolder
                            Dim k As Short = 0
                            x = olItems.Count
                            ' Items are read from the last index down to 1.
                            While x >= 1
                                conta = conta + 1
                                Me.Text = "Email in entrata da Outlook - Leggo elemento " & conta
                                If olItems.Item(x).MessageClass = "IPM.Note" Then
                                    If TypeOf (olItems.Item(x)) Is Outlook.MailItem Then
                                        If objSubSubFolder.Name.ToLower = Lista_Folders.Text.ToLower Then
                                            k = k + 1
                                            ToolStripProgressBar1.Maximum = olItems.Count
                                            slblMess.Text = "Email lette " + CStr(k) + "/" + CStr(olItems.Count)
                                            Dim stringadocallegato = ""
                                            Dim sOutput As New StringBuilder
                                            Dim allegatiMail As Outlook.Attachments = olItems(x).Attachments
                                            Dim aggiungaacap As Integer = 0
                                            If allegatiMail.Count > 0 Then
                                                aggiungaacap = 1
                                            Else
                                                aggiungaacap = 0
                                            End If

                                            Me.Text = "Email in entrata da Outlook  " + CStr(conta)
                                            ' The file name is the subject with invalid characters
                                            ' and spaces removed, plus a timestamp formatted from
                                            ' Now and the .msg extension.
                                            Dim nome_file_msg = loading.rimuovicaratterinonvalidi(olItems.Item(x).Subject).ToString.Replace(" ", "") + Format(Now, " ddmmyyyyhhnnss") + ".msg"
                                            Try
                                                ' A failed save is swallowed. Its name is then
                                                ' missing from the "&" list, so archiviaemail never
                                                ' tries to attach it.
                                                olItems.Item(x).SaveAs(loading.percorsodoc.Text + "\temp\" + Indirizzo + "\" + nome_file_msg, Microsoft.Office.Interop.Outlook.OlSaveAsType.olMSG)
                                                stringadocallegato += nome_file_msg + "&"
                                            Catch ex As Exception
                                            End Try

                                            ' The row uses the same ten-column layout as
                                            ' leggimail. The image index 1 marks a mail with
                                            ' attachments.
                                            Dim Lvt As ListViewItem = listview1.Items.Add(olItems.Item(x).SenderEmailAddress & " ( " & olItems.Item(x).SenderName & " )", aggiungaacap)
                                            With Lvt.SubItems
                                                .Add(olItems.Item(x).Subject)
                                                .Add(olItems.Item(x).ReceivedTime)
                                                .Add(olItems.Item(x).to)
                                                .Add(olItems.Item(x).HTMLBody)
                                            End With
                                            Try
                                                ' The link key is the cleaned subject followed by
                                                ' the cleaned received time, with spaces removed.
                                                ' verificasalvataggio returns "No" or "id|documento"
                                                ' for it.
                                                strcheck = verificasalvataggio(loading.rimuovicaratterinonvalidi(olItems.Item(x).Subject).ToString.Replace(" ", "") & loading.rimuovicaratterinonvalidi(olItems.Item(x).ReceivedTime.ToString.Replace(" ", "")))
                                            Catch ex As Exception
                                            End Try
                                            Try
                                                If Not IsNothing(allegatiMail) Then
                                                    Dim numbers As Integer = allegatiMail.Count
                                                    For l As Integer = 1 To numbers
                                                        Dim itms As Outlook.Attachment = allegatiMail(l)
                                                        If Not IsNothing(itms) Then
                                                            sOutput.AppendFormat("#{0}", l)
                                                            sOutput.AppendLine()
                                                            sOutput.AppendFormat("File Name: {0}", itms.FileName)
                                                            sOutput.AppendLine()
                                                            sOutput.AppendFormat("Diplay Name: {0}", itms.DisplayName)
                                                            sOutput.AppendLine()
                                                            sOutput.AppendFormat("Type: {0}", itms.Type)
                                                            sOutput.AppendLine()
                                                            sOutput.AppendLine()
                                                            ' Each attachment is saved in temp\<user> under the
                                                            ' name returned by nomeallegato, and that same name
                                                            ' is appended to the "&" list.
                                                            itms.SaveAsFile(loading.percorsodoc.Text + "\temp\" + Indirizzo + "\" + nomeallegato(itms.FileName))
                                                            stringadocallegato += nomeallegato(itms.FileName) + "&"
                                                            If System.Runtime.InteropServices.Marshal.IsComObject(itms) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(itms)
                                                        End If
                                                    Next
                                                    ' More than 2 characters means at least one name was
                                                    ' recorded, either the .msg copy or an attachment.
                                                    ' Otherwise columns 5 and 6 get empty text so that
                                                    ' the later columns keep their positions.
                                                    If Len(stringadocallegato) > 2 Then
                                                        Lvt.SubItems.Add(stringadocallegato)
                                                        Lvt.SubItems.Add(allegatiMail.Count() & " allegato/i")
                                                        If System.Runtime.InteropServices.Marshal.IsComObject(allegatiMail) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(allegatiMail)
                                                    Else
                                                        Lvt.SubItems.Add("")
                                                        Lvt.SubItems.Add("")
                                                    End If
                                                End If
                                                Lvt.SubItems.Add(strcheck)
                                                Lvt.SubItems.Add(loading.rimuovicaratterinonvalidi(olItems.Item(x).Subject).ToString.Replace(" ", "") & loading.rimuovicaratterinonvalidi(olItems.Item(x).ReceivedTime.ToString.Replace(" ", "")))
                                                Lvt.SubItems.Add(restituiscidimensione(olItems.Item(x).Size.ToString))
                                                ' A mail already linked to a document is shown white
                                                ' on dark green.
                                                If Not strcheck = "No" Then
                                                    Lvt.SubItems(0).BackColor = Color.DarkGreen
                                                    Lvt.SubItems(0).ForeColor = Color.White
                                                Else
                                                    ' flagcolore still toggles for each unlinked row,
                                                    ' and the two assignments after this block leave
                                                    ' every unlinked row black on white.
                                                    If flagcolore = 1 Then
                                                        Lvt.SubItems(0).BackColor = Color.Beige
                                                        Lvt.SubItems(0).ForeColor = Color.Black
                                                        flagcolore = 0
                                                    Else
                                                        Lvt.SubItems(0).BackColor = Color.White
                                                        Lvt.SubItems(0).ForeColor = Color.Black
                                                        flagcolore = 1
                                                    End If
                                                    Lvt.SubItems(0).BackColor = Color.White
                                                    Lvt.SubItems(0).ForeColor = Color.Black
                                                End If
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    End If
                                    ToolStripProgressBar1.Value = k
                                    ' The stop request is checked once per item, including items
                                    ' that added no row.
                                    If ferma = "si" Then
                                        ferma = "no"
                                        ButtonItem2.Enabled = True
                                        ToolStripProgressBar1.Value = 0
                                        attendere.Close()
                                        myNameSpace = Nothing
                                        Exit Sub
                                    End If
                                    ' When the first matching mail has been processed, reading is
                                    ' locked out and stopping is enabled.
                                    If k = 1 Then
                                        ButtonItem2.Enabled = False
                                        bt_ferma.Enabled = True
                                        ToolStripProgressBar1.Visible = True
                                    End If
                                    If k = olItems.Count Then
                                        ToolStripProgressBar1.Visible = False
                                    End If
                                End If
                                x = x - 1
                            End While
                        Next
                    Next
                End If
            Next
            myNameSpace = Nothing
        Catch ex As Exception
            attendere.Close()
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Visible = False
            ButtonItem2.Enabled = True
            bt_ferma.Enabled = False
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
        Finally
            ' This block runs also after the Exit Sub taken on a stop request, so the wait form
            ' and the buttons end up reset on every path.
            attendere.Close()
            ToolStripProgressBar1.Visible = False
            ToolStripProgressBar1.Value = 0
            ButtonItem2.Enabled = True
            bt_ferma.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the files directly inside cartella; subfolders and their contents stay. A
    ''' missing folder makes GetFiles throw, and every caller in this class catches that.
    ''' </summary>
    Public Sub SvuotaDir(cartella As String)
        Dim di As New DirectoryInfo(cartella)
        Dim fi As FileInfo() = di.GetFiles()
        Dim fileCorrente As FileInfo

        For Each fileCorrente In fi
            fileCorrente.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Builds a file name for a saved attachment. Each listed special character becomes a space,
    ''' then every space becomes "_"; for example, "Fattura: marzo.pdf" becomes
    ''' "Fattura__marzo.pdf". GetFileName then keeps only the part after the last path separator, so
    ''' a name carrying a directory part still lands directly in the temp folder.
    ''' </summary>
    Private Function nomeallegato(nome As String) As String
        Dim ridotto As String = nome.Replace(Chr(34), " ").Replace("~", " ").Replace("%", " ").Replace("^", " ").Replace("{", " ").Replace("[", " ").Replace("}", " ").Replace("]", " ").Replace(":", " ").Replace(",", " ").Replace(";", " ").Replace(">", " ").Replace("<", " ").Replace("?", " ").Replace("#", " ").Replace("*", " ").Replace("&", " ").Replace("$", " ").Replace("£", " ").Replace(" ", "_")
        ridotto = Path.GetFileName(ridotto)
        ' A bare "." becomes "_" and ".." becomes "__", so neither can be taken as the folder
        ' itself.
        If ridotto = "." OrElse ridotto = ".." Then
            ridotto = ridotto.Replace(".", "_")
        End If
        Return ridotto
    End Function
    ''' <summary>
    ''' Formats a byte count as KB, MB or GB with two decimals. Callers pass Size.ToString, and late
    ''' binding converts the string for the comparisons and divisions.
    ''' </summary>
    Public Function restituiscidimensione(dimesionedelfile) As String
        Dim uscita As String = ""
        ' Examples: 2048 gives "2 KB", 5242880 gives "5 MB" and 2147483648 gives "2 GB". A value
        ' of exactly 1073741824 falls in the MB branch and gives "1024 MB".
        If dimesionedelfile > 1073741824 Then
            dimesionedelfile = "" & Math.Round((((dimesionedelfile / 1024) / 1024) / 1024), 2)
            uscita = " GB"
        ElseIf dimesionedelfile >= 1048576 And dimesionedelfile <= 1073741824 Then
            dimesionedelfile = "" & Math.Round(((dimesionedelfile / 1024) / 1024), 2)
            uscita = " MB"
        Else
            dimesionedelfile = "" & Math.Round((dimesionedelfile / 1024), 2)
            uscita = " KB"
        End If
        Return dimesionedelfile & uscita
    End Function

    ''' <summary>
    ''' Works like outlookconfolders, but reads the direct children of the store root and keeps only
    ''' the folder named like combo_cartella. k counts every item, including skipped ones, so the
    ''' progress bar covers the whole folder. Linked mails are coloured dark orange here.
    ''' </summary>
    Private Sub outlooksenzafolders()
        Try
            Try
                If Not My.Computer.FileSystem.DirectoryExists(loading.percorsodoc.Text + "\temp") Then
                    My.Computer.FileSystem.CreateDirectory(loading.percorsodoc.Text + "\temp")
                End If
                If Not My.Computer.FileSystem.DirectoryExists(loading.percorsodoc.Text + "\temp\" + Indirizzo) Then
                    My.Computer.FileSystem.CreateDirectory(loading.percorsodoc.Text + "\temp\" + Indirizzo)
                Else
                    SvuotaDir(loading.percorsodoc.Text + "\temp\" + Indirizzo)
                End If
            Catch ex As Exception
            End Try
            wb1.DocumentText = ""
            Dim giornimessaggio As String = String.Empty
            Dim myNameSpace As Outlook.NameSpace
            myNameSpace = Nothing
            attendere.Show()

            myNameSpace = New Outlook.ApplicationClass().GetNamespace("MAPI")
            myNameSpace.Logon(Comboprofilo.Text, System.Reflection.Missing.Value, False, True)
            myNameSpace.Logon()
            Dim x As Integer = 0
            conta = 0
            For Each oStore As Outlook.Store In myNameSpace.Stores
                If oStore.DisplayName = lista_db.Text Then
                    Dim objSubFolderPublic As Outlook.Folders = oStore.GetRootFolder().Folders
                    For Each objSubFolder As Outlook.Folder In objSubFolderPublic
                        Dim olItems As Outlook.Items = objSubFolder.Items
                        ' The maximum is set per folder before reading it. k restarts at 0 for
                        ' each folder while conta keeps growing.
                        ToolStripProgressBar1.Maximum = olItems.Count
                        Dim k As Short = 0
                        x = olItems.Count
                        While x >= 1
                            k = k + 1
                            conta = conta + 1
                            Me.Text = "Email in entrata da Outlook - Leggo elemento " & conta
                            If olItems.Item(x).MessageClass = "IPM.Note" Then
                                If TypeOf (olItems.Item(x)) Is Outlook.MailItem Then
                                    If objSubFolder.Name.ToLower = combo_cartella.Text.ToLower Then
                                        Dim sOutput As New StringBuilder
                                        Dim allegatiMail As Outlook.Attachments = olItems.Item(x).Attachments
                                        Dim aggiungaacap As Integer = 0
                                        If allegatiMail.Count > 0 Then
                                            aggiungaacap = 1
                                        Else
                                            aggiungaacap = 0
                                        End If
                                        ' k was already incremented for this item, so the label
                                        ' shows the number of items read before it.
                                        slblMess.Text = "Email lette " + CStr(k - 1) + "/" + CStr(olItems.Count)
                                        Dim stringadocallegato = ""
                                        Dim nome_file_msg = loading.rimuovicaratterinonvalidi(olItems.Item(x).Subject).ToString.Replace(" ", "") + Format(Now, " ddmmyyyyhhnnss") + ".msg"
                                        Try
                                            olItems.Item(x).SaveAs(loading.percorsodoc.Text + "\temp\" + Indirizzo + "\" + nome_file_msg, Microsoft.Office.Interop.Outlook.OlSaveAsType.olMSG)
                                            stringadocallegato += nome_file_msg + "&"
                                        Catch ex As Exception
                                        End Try
                                        Dim Lvt As ListViewItem = listview1.Items.Add(olItems.Item(x).SenderEmailAddress & " ( " & olItems.Item(x).SenderName & " )", aggiungaacap)
                                        With Lvt.SubItems
                                            .Add(olItems.Item(x).Subject)
                                            .Add(olItems.Item(x).ReceivedTime)
                                            .Add(olItems.Item(x).to)
                                            .Add(olItems.Item(x).HTMLBody)
                                        End With
                                        Dim strcheck As String
                                        Try
                                            strcheck = verificasalvataggio(loading.rimuovicaratterinonvalidi(olItems.Item(x).Subject).ToString.Replace(" ", "") & loading.rimuovicaratterinonvalidi(olItems.Item(x).ReceivedTime.ToString.Replace(" ", "")))
                                        Catch ex As Exception
                                        End Try
                                        Try
                                            If Not IsNothing(allegatiMail) Then
                                                Dim numbers As Integer = allegatiMail.Count
                                                For l As Integer = 1 To numbers
                                                    Dim itms As Outlook.Attachment = allegatiMail(l)
                                                    If Not IsNothing(itms) Then
                                                        sOutput.AppendFormat("#{0}", l)
                                                        sOutput.AppendLine()
                                                        sOutput.AppendFormat("File Name: {0}", itms.FileName)
                                                        sOutput.AppendLine()
                                                        sOutput.AppendFormat("Diplay Name: {0}", itms.DisplayName)
                                                        sOutput.AppendLine()
                                                        sOutput.AppendFormat("Type: {0}", itms.Type)
                                                        sOutput.AppendLine()
                                                        sOutput.AppendLine()
                                                        itms.SaveAsFile(loading.percorsodoc.Text + "\temp\" + Indirizzo + "\" + nomeallegato(itms.FileName))
                                                        stringadocallegato += nomeallegato(itms.FileName) + "&"
                                                        If System.Runtime.InteropServices.Marshal.IsComObject(itms) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(itms)
                                                    End If
                                                Next
                                                If Len(stringadocallegato) > 2 Then
                                                    Lvt.SubItems.Add(stringadocallegato)
                                                    Lvt.SubItems.Add(allegatiMail.Count() & " allegato/i")
                                                    If System.Runtime.InteropServices.Marshal.IsComObject(allegatiMail) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(allegatiMail)
                                                Else
                                                    Lvt.SubItems.Add("")
                                                    Lvt.SubItems.Add("")
                                                End If
                                                Lvt.SubItems.Add(strcheck)
                                                Lvt.SubItems.Add(loading.rimuovicaratterinonvalidi(olItems.Item(x).Subject).ToString.Replace(" ", "") & loading.rimuovicaratterinonvalidi(olItems.Item(x).ReceivedTime.ToString.Replace(" ", "")))
                                                Lvt.SubItems.Add(restituiscidimensione(olItems.Item(x).Size.ToString))

                                                ' A linked mail gets DarkOrange in this method,
                                                ' while leggimail and outlookconfolders use
                                                ' DarkGreen.
                                                If Not strcheck = "No" Then
                                                    Lvt.SubItems(0).BackColor = Color.DarkOrange
                                                    Lvt.SubItems(0).ForeColor = Color.White
                                                Else
                                                    ' flagcolore toggles per unlinked row and sets the
                                                    ' background. The foreground is black in both cases.
                                                    If flagcolore = 1 Then
                                                        Lvt.SubItems(0).BackColor = Color.Beige
                                                        flagcolore = 0
                                                    Else
                                                        Lvt.SubItems(0).BackColor = Color.White
                                                        flagcolore = 1
                                                    End If
                                                    Lvt.SubItems(0).ForeColor = Color.Black
                                                End If
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    End If
                                End If
                                ToolStripProgressBar1.Value = k
                                If ferma = "si" Then
                                    ferma = "no"
                                    ButtonItem2.Enabled = True
                                    ToolStripProgressBar1.Value = 0
                                    attendere.Close()
                                    myNameSpace = Nothing
                                    Exit Sub
                                End If
                                If k = 1 Then
                                    ButtonItem2.Enabled = False
                                    bt_ferma.Enabled = True
                                    ToolStripProgressBar1.Visible = True
                                End If
                            End If
                            x = x - 1
                        End While
                    Next
                End If
            Next
            myNameSpace = Nothing
        Catch ex As Exception
            attendere.Close()
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Visible = False
            ButtonItem2.Enabled = True
            bt_ferma.Enabled = False
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
        Finally
            attendere.Close()
            ToolStripProgressBar1.Visible = False
            ToolStripProgressBar1.Value = 0
            ButtonItem2.Enabled = True
            bt_ferma.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' The read button always lists from the pickers' current store, folder and subfolder through
    ''' leggimail.
    ''' </summary>
    Private Sub ButtonItem2_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItem2.Click

        leggimail()


    End Sub


    Public Sub ListView1ColumnClick0(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles listview1.ColumnClick
        ' Sorting is delegated to loading.ordina_listview, which receives the list and the clicked
        ' column.
        loading.ordina_listview(listview1, e)
    End Sub

    Private Sub lsvEmail_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles listview1.SelectedIndexChanged
        ' Each new selection replaces the preview with the HTML body held in column 4 of the
        ' selected row.
        If listview1.SelectedItems.Count > 0 Then


            wb1.DocumentText = ""
            msgoutlook(listview1.SelectedItems(0).SubItems(4).Text)
        Else
            ' With nothing selected, the browser is navigated to an empty address and the header
            ' boxes keep their last values.
            wb1.Navigate("")
        End If
    End Sub
    ''' <summary>
    ''' Fills Comboprofilo with the active Outlook profile and then loads the stores. On an Outlook
    ''' error it offers to kill Outlook and retry, like listapst.
    ''' </summary>
    Public Sub caricaprofilooutlook()
        Try
            Dim OlApp As New Outlook.Application
            Dim olAcct As Outlook.Account
            Dim Nspc As Outlook.NameSpace = OlApp.GetNamespace("mapi")
            ' CurrentProfileName is the same for every account, so at most one entry, the active
            ' profile, is added however many accounts exist. With no accounts nothing is added.
            For Each olAcct In OlApp.Session.Accounts
                If Not Comboprofilo.Items.Contains(Nspc.CurrentProfileName) Then
                    Comboprofilo.Items.Add(Nspc.CurrentProfileName)
                End If
            Next
            ' Logs off and drops the references. listapst opens its own session later.
            Nspc.Logoff()

            OlApp = Nothing
            Nspc = Nothing
            ' A profile entry enables reading and triggers listapst. Without one, the read button
            ' stays off and lista_db is not filled.
            If Comboprofilo.Items.Count > 0 Then
                Comboprofilo.SelectedIndex = 0
            End If
            If Comboprofilo.Items.Count > 0 Then
                ButtonItem2.Enabled = True
            Else
                ButtonItem2.Enabled = False
            End If
            If Comboprofilo.Items.Count > 0 Then
                listapst()
            End If
        Catch ex As Exception
            ' The read button state follows whatever profile entries were added before the
            ' failure.
            If Comboprofilo.Items.Count > 0 Then
                ButtonItem2.Enabled = True
            Else
                ButtonItem2.Enabled = False
            End If
            msg_show.Dispose()
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.titolo.Text = "Errore riscontrato."
            msg_show.testo.Text = "È stato riscontrato un errore sulla lettura da Outlook, verificare che outlook non sia aperto o che sia configurato correttamente." + vbLf + vbLf + "Desideri provare a chiudere outlook ?!?"
            msg_show.icona = "esclamativo"

            msg_show.ShowDialog()
            If Not msg_show.si = 1 Then
                Exit Sub
            End If
            If msg_show.si = 1 Then
                Dim processi() As Process
                Do
                    processi = ProcessiPerNome("Microsoft Outlook", My.Computer.Name)
                    If processi.Length > 0 Then
                        processi(0).Kill()
                        System.Threading.Thread.Sleep(300)
                    End If
                Loop While processi.Length > 0
                Do
                    processi = ProcessiPerNome("Outlook", My.Computer.Name)
                    If processi.Length > 0 Then
                        processi(0).Kill()
                        System.Threading.Thread.Sleep(300)
                    End If
                Loop While processi.Length > 0
                ' The retry waits with Pausa(90), a shorter wait than the Pausa(9000) used after
                ' the retry in listapst.
                caricaprofilooutlook()
                loading.Pausa(90)
            End If
        End Try
    End Sub

    Private Sub lblMItt_TextChanged(sender As System.Object, e As System.EventArgs) Handles lblMItt.TextChanged
        ' More than one character of sender text enables saving. Nothing here disables it again;
        ' leggimail does that when it clears the boxes.
        If Len(lblMItt.Text) > 1 Then
            bt_salva_come_doc.Enabled = True
        End If
    End Sub

    Private Sub lista_db_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lista_db.SelectedIndexChanged
        ' Picking another store rebuilds both folder pickers for it.
        listafolders()
    End Sub

    Private Sub ButtonItem4_Click(sender As System.Object, e As System.EventArgs) Handles bt_ferma.Click
        ' The flag is read by the running loop at its next item. buttonannulla resets the buttons
        ' and the progress bar immediately.
        ferma = "si"
        Call buttonannulla()
    End Sub

    ''' <summary>
    ''' Rebuilds listview1 from listview_clone, keeping the rows whose chosen column contains the
    ''' search text case-insensitively. The clone is filled only by leggimail.
    ''' </summary>
    Public Sub lanciocerca()
        listview1.Items.Clear()
        Dim colonna
        For i As Integer = 0 To listview_clone.Items.Count - 1
            If ComboBoxItem1.Text = "Da" Then
                colonna = 0
            ElseIf ComboBoxItem1.Text = "Oggetto" Then
                colonna = 1
            ElseIf ComboBoxItem1.Text = "Data" Then
                colonna = 2
            ElseIf ComboBoxItem1.Text = "A" Then
                colonna = 3
            ElseIf ComboBoxItem1.Text = "Msg" Then
                colonna = 4
            End If
            ' InStr returns the 1-based position or 0; for example, "arrivo" in "posta in arrivo"
            ' gives 10. An empty search text makes InStr return 1, so every row matches and the
            ' full list comes back.
            If InStr(listview_clone.Items(i).SubItems.Item(colonna).Text.ToLower, txt_cerca.Text.ToLower) > 0 Then
                ' Matching rows are copied with all ten columns, image index 0 and default
                ' colours. The attachment icon and link colouring of the original rows are not
                ' carried over.
                With listview1.Items.Add(listview_clone.Items(i).SubItems(0).Text, 0)
                    .SubItems.Add(listview_clone.Items(i).SubItems(1).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(2).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(3).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(4).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(5).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(6).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(7).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(8).Text)
                    .SubItems.Add(listview_clone.Items(i).SubItems(9).Text)
                End With
            End If
        Next
    End Sub


    Private Sub bt_cerca_Click(sender As System.Object, e As System.EventArgs) Handles bt_cerca.Click
        Call lanciocerca()
    End Sub

    Private Sub ButtonItem1_Click(sender As System.Object, e As System.EventArgs) Handles bt_cancella_ricerca.Click
        ' Restores every row from the clone. Icons and colours come out the same as after
        ' lanciocerca.
        listview1.Items.Clear()
        For i As Integer = 0 To listview_clone.Items.Count - 1
            With listview1.Items.Add(listview_clone.Items(i).SubItems(0).Text, 0)
                .SubItems.Add(listview_clone.Items(i).SubItems(1).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(2).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(3).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(4).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(5).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(6).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(7).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(8).Text)
                .SubItems.Add(listview_clone.Items(i).SubItems(9).Text)
            End With
        Next
    End Sub

    Private Sub txt_cerca_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txt_cerca.KeyDown
        ' Enter in the search box runs the same filter as the search button.
        If e.KeyCode = Keys.Enter Then
            Call lanciocerca()
        End If
    End Sub

    ''' <summary>
    ''' Looks up doc rows whose legame_di_riferimento_con_email equals the link key. It returns
    ''' "id|documento" from the first matching row, for example "42|Contratto", or "No" when none
    ''' matches. Connection and query errors propagate to the caller.
    ''' </summary>
    Public Function verificasalvataggio(stringa As String) As String
        Dim risultato As String = ""
        loading.Pausa(1)
        Dim connessione As New Connection
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        Dim rsDati As New Recordset
        Dim comando As New ADODB.Command
        comando.ActiveConnection = connessione
        comando.CommandText = "Select * From doc where legame_di_riferimento_con_email=?"
        ' The key is passed as an ADO parameter rather than joined into the SQL text. Its declared
        ' length must be at least 1, hence Math.Max; an empty key is sent with size 1.
        comando.Parameters.Append(comando.CreateParameter("legame", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(stringa), 1), stringa))
        ' A keyset cursor is used so that RecordCount reports the real number of rows. A
        ' forward-only cursor would report -1.
        rsDati.Open(comando, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If rsDati.RecordCount > 0 Then
            risultato = rsDati.Fields("id").Value & "|" & rsDati.Fields("documento").Value
        Else
            risultato = "No"
        End If
        rsDati.Close()
        connessione.Close()
        Return risultato
    End Function

    ''' <summary>
    ''' Turns the selected mail into a document. It writes a header plus the body to stampa.html,
    ''' converts that file to stampa.pdf with wkhtmltopdf, opens or reuses inseriscidocumenti,
    ''' attaches the saved .msg copy and attachments, and sets the title and the link key. A row
    ''' must be selected, because every step reads SelectedItems(0).
    ''' </summary>
    Public Sub archiviaemail()
        attendere.Show()
        Try
            Try
                ' Leftovers from a previous run are removed first, so that the existence checks
                ' below see only files written by this run.
                File.Delete(Application.StartupPath + "\stampa.bat")
                File.Delete(loading.percorsodoc.Text + "\stampa.html")
                File.Delete(loading.percorsodoc.Text + "\stampa.pdf")
            Catch ex As Exception

            End Try
            ' The document form's attachment list is emptied before new files are added to it.
            inseriscidocumenti.lista_allegati.Items.Clear()
            Dim myStreamWriter As StreamWriter
            ' The UTF-8 header lines are followed by the raw HTML body from column 4, so the PDF
            ' shows the sender, subject, recipients and time above the message.
            myStreamWriter = New System.IO.StreamWriter(File.Create(loading.percorsodoc.Text + "\stampa.html"), System.Text.Encoding.UTF8)
            myStreamWriter.WriteLine("<br>")
            myStreamWriter.WriteLine("*****************************************<br>")
            myStreamWriter.WriteLine("Mittente : " + listview1.SelectedItems(0).SubItems(0).Text + "<br>")
            myStreamWriter.WriteLine("Oggetto : " + listview1.SelectedItems(0).SubItems(1).Text + "<br>")
            myStreamWriter.WriteLine("Destinatario : " + listview1.SelectedItems(0).SubItems(3).Text + "<br>")
            myStreamWriter.WriteLine("Data/Ora : " + listview1.SelectedItems(0).SubItems(2).Text + "<br>")
            myStreamWriter.WriteLine("*****************************************<br>")
            myStreamWriter.WriteLine(listview1.SelectedItems(0).SubItems(4).Text)
            myStreamWriter.Flush()
            myStreamWriter.Close()
            loading.Pausa(9000)
            ' Waits with no timeout until the HTML file can be seen on disk.
            Do While Not File.Exists(loading.percorsodoc.Text + "\stampa.html")
            Loop
            Dim title As String
            title = ""
            msg_show.Dispose()
            msg_show.titolo.Text = "Titolo del documento."
            msg_show.testo.Text = "Vuoi riproporre l'oggetto come titolo per il tuo documento?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            ' Yes reuses the cleaned subject as the title. Otherwise titolo_allegati asks for one,
            ' prefilled with the subject.
            If msg_show.si = 1 Then
                title = loading.rimuovicaratterinonvalidi(txtOg.Text)
            Else
                titolo_allegati.Dispose()
                titolo_allegati.KryptonLabel1.Text = "Inserisci un titolo alla mail con Oggetto:"
                titolo_allegati.nome_allegato.Text = listview1.SelectedItems(0).SubItems(1).Text
                titolo_allegati.Text = "Titolo Email"
                titolo_allegati.ShowDialog()
                title = loading.rimuovicaratterinonvalidi(titolo_allegati.txt_titolo.Text)
            End If
            ' When flag is not "inserisci", a fresh document form is created and shown. With
            ' "inserisci" the existing one is filled as it stands.
            If Not flag = "inserisci" Then
                inseriscidocumenti.Dispose()
            End If
            If Not flag = "inserisci" Then
                inseriscidocumenti.Show()
            End If

            loading.Pausa(90000)
            Dim myStreamWriter1 As StreamWriter
            myStreamWriter1 = File.CreateText(Application.StartupPath + "\stampa.bat")
            myStreamWriter1.WriteLine("@echo off")
            ' In a batch file "%" starts a variable reference, so each "%" in the path is written
            ' as "%%"; for example, C:\Doc%1 becomes C:\Doc%%1.
            myStreamWriter1.WriteLine("start wkhtmltopdf.exe " + Chr(34) + loading.percorsodoc.Text.Replace("%", "%%") + "\stampa.html" + Chr(34) + " " + Chr(34) + loading.percorsodoc.Text.Replace("%", "%%") + "\stampa.pdf" + Chr(34))
            myStreamWriter1.Close()

            loading.Pausa(9000)

            Do While Not File.Exists(Application.StartupPath + "\stampa.bat")
            Loop
            Dim objProcess As New System.Diagnostics.Process()
            ' stampa.bat only runs wkhtmltopdf.exe, which is started directly: a .bat runs on Windows alone.
            objProcess.StartInfo.FileName = IO.Path.Combine(Application.StartupPath, "wkhtmltopdf.exe")
            ' Both paths are quoted so that folders with spaces reach wkhtmltopdf as single
            ' arguments. The first argument is the input HTML and the second the output PDF.
            objProcess.StartInfo.Arguments = Chr(34) + loading.percorsodoc.Text + "\stampa.html" + Chr(34) + " " + Chr(34) + loading.percorsodoc.Text + "\stampa.pdf" + Chr(34)
            objProcess.Start()

            ' Blocks until the converter exits. The loop below then also waits, with no timeout,
            ' until the PDF exists.
            objProcess.WaitForExit()
            objProcess.Close()
            Do While Not File.Exists(loading.percorsodoc.Text + "\stampa.pdf")
            Loop
            Try
                File.Delete(Application.StartupPath + "\stampa.bat")

                File.Delete(loading.percorsodoc.Text + "\stampa.html")

            Catch ex As Exception

            End Try
            attendere.Close()
            principale.operazioneconclusa()
            ' The generated PDF becomes the main file of the new document.
            inseriscidocumenti.FileName.Text = loading.percorsodoc.Text + "\stampa.pdf"
            loading.Pausa(900)
            ' Column 5 holds the saved names joined by "&", for example
            ' "Offerta.msg&fattura.pdf&". Split gives the two names plus a trailing empty piece,
            ' which the length test skips. Each name is attached from temp\<user> with its cleaned
            ' name, without extension, as its title.
            If Len(listview1.SelectedItems(0).SubItems(5).Text) > 1 Then
                Dim temp = listview1.SelectedItems(0).SubItems(5).Text.Split("&"c)
                Dim des As New ArrayList(temp)
                Dim is1 As Integer = 0
                For Each ris As String In des
                    If Len(des(is1).ToString) > 2 Then
                        inseriscidocumenti.inserisciallegato(loading.percorsodoc.Text + "\temp\" + Indirizzo + "\" + des(is1).ToString, loading.rimuovicaratterinonvalidi(System.IO.Path.GetFileNameWithoutExtension(des(is1).ToString)))
                        loading.Pausa(9000)
                        is1 = is1 + 1
                    End If
                Next
            End If
            inseriscidocumenti.titolo_documento.Text = loading.rimuovicaratterinonvalidi(title)
            ' Column 8 carries the same key that verificasalvataggio looks up. A document stored
            ' with it makes this mail show as linked on the next read.
            inseriscidocumenti.legameconmail = listview1.SelectedItems(0).SubItems(8).Text
            inseriscidocumenti.Top = -1
            loading.Pausa(9000)
            ' In "inserisci" mode the caller's form gets disabilatasti applied, and this form
            ' closes, which runs FormClosing.
            If flag = "inserisci" Then
                inseriscidocumenti.disabilatasti()
                Me.Close()
            End If
        Catch ex As Exception
            ' On any failure the document form is closed as well. The error is then logged and
            ' shown in the modal error dialog.
            attendere.Close()
            inseriscidocumenti.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Private Sub ButtonItem1_Click_2(sender As System.Object, e As System.EventArgs) Handles bt_salva_come_doc.Click
        archiviaemail()
    End Sub

    Private Sub Wb1_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb1.DocumentCompleted

    End Sub

    Private Sub Combo_cartella_Click(sender As System.Object, e As System.EventArgs) Handles combo_cartella.Click
    End Sub

    Private Sub listview1_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles listview1.MouseDoubleClick
        ' A left double-click opens the preview form with the sender and subject of the selected
        ' row. testomailanteprima already holds that row's decoded HTML from msgoutlook.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            aggiungi_email_entrata_outlook_anteprima_mail.Dispose()
            aggiungi_email_entrata_outlook_anteprima_mail.txt_autore.Text = "Mittente : " + listview1.SelectedItems(0).SubItems(0).Text
            aggiungi_email_entrata_outlook_anteprima_mail.oggetto.Text = listview1.SelectedItems(0).SubItems(1).Text
            loading.Pausa(900)
            aggiungi_email_entrata_outlook_anteprima_mail.ShowDialog()
        End If
    End Sub

    Private Sub combo_cartella_MouseLeave(sender As System.Object, e As System.EventArgs) Handles combo_cartella.MouseLeave

    End Sub

    Private Sub combo_cartella_LostFocus(sender As System.Object, e As System.EventArgs) Handles combo_cartella.LostFocus
        ' Refills Lista_Folders for the folder now in combo_cartella by walking the selected store
        ' again. Unlike listafolders, this does not add the blank entry first.
        Lista_Folders.Items.Clear()
        Dim myNameSpace As Outlook.NameSpace
        Dim app As New Outlook.Application()
        myNameSpace = app.GetNamespace("mapi")
        Dim mainCalendarFolder As Outlook.MAPIFolder = Nothing
        myNameSpace.Logon(Comboprofilo.Text, "", False, True)
        mainCalendarFolder = myNameSpace.Session.Folders(lista_db.SelectedIndex + 1)
        mainCalendarFolder.Folders.GetFirst()
        GetSubFolder(mainCalendarFolder)
    End Sub

    Private Sub lista_db_Click(sender As System.Object, e As System.EventArgs) Handles lista_db.Click

    End Sub

    Private Sub Lista_Folders_Click(sender As System.Object, e As System.EventArgs) Handles Lista_Folders.Click

    End Sub

    Private Sub listview1_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles listview1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The context menu is offered only for rows whose column 7 is not "No", that is, mails
            ' already linked to a document.
            If Not listview1.SelectedItems(0).SubItems(7).Text = "No" Then
                Dim pnt As System.Drawing.Point
                pnt.X = MousePosition.X
                pnt.Y = MousePosition.Y
                ContextMenuStrip1.Show(pnt.X, pnt.Y)
            End If
        End If
    End Sub

    Private Sub VisualizzaLegameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VisualizzaLegameToolStripMenuItem.Click


        ' Opens the link viewer as a sibling MDI child, on page "legame_email". It is shown only
        ' for a linked row.
        If Not listview1.SelectedItems(0).SubItems(7).Text = "No" Then
            Dim objemodificaruolo As visualizza
            objemodificaruolo = New visualizza
            objemodificaruolo.MdiParent = Me.MdiParent
            objemodificaruolo.page = "legame_email"
            objemodificaruolo.Show()
        End If
    End Sub

    ''' <summary>
    ''' Main read path. It resolves the chosen folder by name, lists its mails from the last index
    ''' to the first, saves each mail as .msg with its attachments into temp\&lt;user&gt;, and
    ''' mirrors each row into listview_clone for searching. The stop flag is honoured after every
    ''' item.
    ''' </summary>
    Public Sub leggimail()
        ' Mails and attachments are saved in temp\<user>, which only the unused outlookconfolders made.
        My.Computer.FileSystem.CreateDirectory(loading.percorsodoc.Text + "\temp\" + Indirizzo)
        ' Both lists and the preview are cleared, and saving and searching are disabled, until the
        ' new rows arrive.
        listview1.Items.Clear()
        listview_clone.Items.Clear()
        wb1.DocumentText = ""
        slblMess.Text = ""
        lblMItt.Text = ""
        txtOg.Text = ""
        txtDest.Text = ""
        bt_salva_come_doc.Enabled = False
        bt_cerca.Enabled = False
        Dim appOutlook As New Microsoft.Office.Interop.Outlook.ApplicationClass
        Dim myCriteria As String = "IPM.Note"
        Dim myNameSpace As Microsoft.Office.Interop.Outlook.NameSpace = appOutlook.GetNamespace("MAPI")
        'Root folder
        Dim root As Microsoft.Office.Interop.Outlook.MAPIFolder = myNameSpace.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderInbox)


        If Len(Lista_Folders.Text) > 1 Then
            ' Folders are looked up by name: the store from lista_db, the folder from
            ' combo_cartella, and the subfolder from Lista_Folders when its text is longer than
            ' one character. The blank entry therefore selects the folder itself, and the inbox
            ' assigned above is replaced in both branches.
            root = myNameSpace.Folders(lista_db.Text).Folders(combo_cartella.Text).Folders(Lista_Folders.Text)
        Else
            root = myNameSpace.Folders(lista_db.Text).Folders(combo_cartella.Text)
        End If

        'All mail folders
        Dim MailFolder As Microsoft.Office.Interop.Outlook.Items = root.Items
        ' Columns added per mail: 0 sender, 1 subject, 2 received time, 3 recipients, 4 HTML body,
        ' 5 "&"-joined saved names, 6 attachment count text, 7 link check, 8 link key, 9 size.
        ' lanciocerca, archiviaemail and the mouse handlers read them by these positions.
        Dim mi As Microsoft.Office.Interop.Outlook.MailItem
        Dim Lvt As ListViewItem
        Dim strcheck As String
        Dim k As Short = 0
        ' Indexes run from Count down to 1.
        For I As Integer = MailFolder.Count To 1 Step -1
            Try
                ' Only items of class "IPM.Note" are listed. Items of any other class are skipped,
                ' but they still count towards the progress maximum and are still followed by the
                ' stop check.
                If MailFolder.Item(I).MessageClass = myCriteria Then
                    mi = CType(MailFolder.Item(I), Microsoft.Office.Interop.Outlook.MailItem)
                    k = k + 1
                    slblMess.Text = CStr(k) + "/" + CStr(MailFolder.Count)
                    ' Set on the first listed mail. Maximum is the folder's total item count, so
                    ' the bar may stop short of full when items are skipped.
                    If k = 1 Then
                        ButtonItem2.Enabled = False
                        bt_ferma.Enabled = True
                        ToolStripProgressBar1.Visible = True
                        bt_cerca.Enabled = True
                        ToolStripProgressBar1.Maximum = MailFolder.Count
                    End If
                    ToolStripProgressBar1.Value = k
                    Dim stringadocallegato = ""
                    Dim sOutput As New StringBuilder
                    Dim allegatiMail As Outlook.Attachments = mi.Attachments
                    Dim aggiungaacap As Integer = 0
                    Dim testoallegati As String = ""
                    Dim assuntoemail As String = ""
                    Dim dataricezioneemail As String = ""
                    Dim destinataridellemail As String = ""
                    Dim htmlbbody As String = ""
                    Dim senderemail As String = ""
                    Dim sendername As String = ""


                    If allegatiMail.Count > 0 Then
                        aggiungaacap = 1
                    Else
                        aggiungaacap = 0
                    End If
                    ' Each Len test turns a missing property into "", since Len of Nothing is 0.
                    ' The row therefore never holds Nothing.
                    If Len(mi.Subject) > 0 Then
                        assuntoemail = mi.Subject
                    Else
                        assuntoemail = ""
                    End If
                    If Len(mi.ReceivedTime) > 0 Then
                        dataricezioneemail = mi.ReceivedTime
                    Else
                        dataricezioneemail = ""
                    End If
                    If Len(mi.To) > 0 Then
                        destinataridellemail = mi.To
                    Else
                        destinataridellemail = ""
                    End If


                    If Len(mi.HTMLBody) > 0 Then
                        htmlbbody = mi.HTMLBody
                    Else
                        htmlbbody = ""
                    End If
                    If Len(mi.SenderEmailAddress) > 0 Then
                        senderemail = mi.SenderEmailAddress
                    Else
                        senderemail = ""
                    End If
                    If Len(mi.SenderName) > 0 Then
                        sendername = mi.SenderName
                    Else
                        sendername = ""
                    End If

                    Try
                        ' The file name is the cleaned subject without spaces, plus a timestamp
                        ' formatted from Now and ".msg". A failed save is swallowed, and the name
                        ' then stays out of column 5.
                        Dim nome_file_msg = loading.rimuovicaratterinonvalidi(assuntoemail).ToString.Replace(" ", "") + Format(Now, " ddmmyyyyhhnnss") + ".msg"
                        mi.SaveAs(loading.percorsodoc.Text + "\temp\" + Indirizzo + "\" + nome_file_msg, Outlook.OlSaveAsType.olMSG)
                        stringadocallegato += nome_file_msg + "&"
                    Catch ex As Exception
                    End Try

                    ' Unlike the other two read methods, this one writes the sender as "( Name )
                    ' <address>".
                    Lvt = listview1.Items.Add("( " + sendername + " ) <" + senderemail + ">", aggiungaacap)
                    Lvt.SubItems.Add(assuntoemail)
                    Lvt.SubItems.Add(dataricezioneemail)
                    Lvt.SubItems.Add(destinataridellemail)
                    Lvt.SubItems.Add(htmlbbody)
                    Try
                        ' The key is the cleaned subject followed by the cleaned received time,
                        ' with spaces removed. The same text goes into column 8 below.
                        strcheck = verificasalvataggio(loading.rimuovicaratterinonvalidi(assuntoemail).ToString.Replace(" ", "") & loading.rimuovicaratterinonvalidi(dataricezioneemail.ToString.Replace(" ", "")))
                    Catch ex As Exception
                    End Try
                    Try
                        If Not IsNothing(allegatiMail) Then
                            Dim numbers As Integer = allegatiMail.Count
                            For l As Integer = 1 To numbers
                                Dim itms As Outlook.Attachment = allegatiMail(l)
                                If Not IsNothing(itms) Then
                                    sOutput.AppendFormat("#{0}", l)
                                    sOutput.AppendLine()
                                    sOutput.AppendFormat("File Name: {0}", itms.FileName)
                                    sOutput.AppendLine()
                                    sOutput.AppendFormat("Diplay Name: {0}", itms.DisplayName)
                                    sOutput.AppendLine()
                                    sOutput.AppendFormat("Type: {0}", itms.Type)
                                    sOutput.AppendLine()
                                    sOutput.AppendLine()
                                    itms.SaveAsFile(loading.percorsodoc.Text + "\temp\" + Indirizzo + "\" + nomeallegato(itms.FileName))
                                    stringadocallegato += nomeallegato(itms.FileName) + "&"
                                    If System.Runtime.InteropServices.Marshal.IsComObject(itms) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(itms)
                                End If
                            Next
                            ' More than 2 characters means at least one file name was recorded.
                            ' Otherwise two empty columns keep the later positions in place.
                            If Len(stringadocallegato) > 2 Then
                                Lvt.SubItems.Add(stringadocallegato)
                                Lvt.SubItems.Add(allegatiMail.Count() & " allegato/i")
                                If System.Runtime.InteropServices.Marshal.IsComObject(allegatiMail) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(allegatiMail)
                            Else
                                Lvt.SubItems.Add("")
                                Lvt.SubItems.Add("")
                            End If
                        End If
                        Lvt.SubItems.Add(strcheck)
                        Lvt.SubItems.Add(loading.rimuovicaratterinonvalidi(assuntoemail).ToString.Replace(" ", "") & loading.rimuovicaratterinonvalidi(dataricezioneemail.ToString.Replace(" ", "")))
                        ' When the size cannot be read, the fixed text "0,00 KB" keeps column 9
                        ' filled.
                        Try
                            Lvt.SubItems.Add(restituiscidimensione(mi.Size.ToString))
                        Catch ex As Exception
                            Lvt.SubItems.Add("0,00 KB")
                        End Try



                        ' The clone receives a copy of all ten texts. lanciocerca and the
                        ' clear-search button rebuild listview1 from it, so a row missing here
                        ' cannot be found by search.
                        Dim Lvc As ListViewItem = listview_clone.Items.Add(Lvt.SubItems(0).Text)

                        With Lvc.SubItems
                            .Add(Lvt.SubItems(1).Text)
                            .Add(Lvt.SubItems(2).Text)
                            .Add(Lvt.SubItems(3).Text)
                            .Add(Lvt.SubItems(4).Text)
                            .Add(Lvt.SubItems(5).Text)
                            .Add(Lvt.SubItems(6).Text)
                            .Add(Lvt.SubItems(7).Text)
                            .Add(Lvt.SubItems(8).Text)
                            .Add(Lvt.SubItems(9).Text)
                        End With
                        ' Linked mails are shown white on dark green. flagcolore still toggles for
                        ' unlinked rows, and the final two assignments leave them black on white.
                        If strcheck <> "No" Then

                            Lvt.SubItems(0).BackColor = Color.DarkGreen
                            Lvt.SubItems(0).ForeColor = Color.White
                        Else
                            If flagcolore = 1 Then
                                Lvt.SubItems(0).BackColor = Color.Beige
                                Lvt.SubItems(0).ForeColor = Color.Black
                                flagcolore = 0
                            Else
                                Lvt.SubItems(0).BackColor = Color.White
                                Lvt.SubItems(0).ForeColor = Color.Black
                                flagcolore = 1
                            End If
                            Lvt.SubItems(0).BackColor = Color.White
                            Lvt.SubItems(0).ForeColor = Color.Black
                        End If
                    Catch ex As Exception
                    End Try
                End If
                ' Checked after every index. Stopping releases the references and leaves the
                ' method without calling buttonannulla; the stop button has already called it.
                If ferma = "si" Then
                    ferma = "no"
                    ButtonItem2.Enabled = True
                    ToolStripProgressBar1.Value = 0
                    attendere.Close()
                    myNameSpace = Nothing
                    MailFolder = Nothing
                    mi = Nothing
                    Exit Sub
                End If
            Catch ex As Exception
                ' A failure on one item is logged and shown in a modal error dialog, and then the
                ' loop moves on to the next index.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End Try

        Next I
        myNameSpace = Nothing
        MailFolder = Nothing
        mi = Nothing


        ' Once the loop finishes normally, the buttons, the progress bar and the wait form are
        ' reset.
        Call buttonannulla()
    End Sub
    ''' <summary>
    ''' Common reset after a read ends or is stopped: stop is disabled, reading is enabled again,
    ''' and the progress bar is hidden and zeroed.
    ''' </summary>
    Public Sub buttonannulla()
        bt_ferma.Enabled = False
        ToolStripProgressBar1.Visible = False
        ButtonItem2.Enabled = True
        ToolStripProgressBar1.Value = 0
        attendere.Close()
    End Sub

End Class

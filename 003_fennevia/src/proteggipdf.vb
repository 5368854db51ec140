' Adds or removes the password on a PDF document stored under loading.percorsodoc, working on the
' row currently selected in one of four list views. The caller must set page and flag before the
' form loads, because Load reads them to fill url and idappoggio, and the button handler reads
' them again to pick the mode and the list to update. In either mode the new file is first written
' next to the original as url + "_temp.pdf", and then checked. The original is then replaced by
' it, and the doc table's crypt and protezione fields are updated. Finally, the row's ImageKey is
' changed.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class proteggipdf
    ''' <summary>
    ''' page names the calling list ("principale." with its trailing dot, "piupagine", "fascicoli"
    ''' or "sottofascicoli"), and flag names the mode ("inserisci" or "eliminapsw"). Both are
    ''' compared as strings. A flag matching neither value makes the button just close the form.
    ''' </summary>
    Public page, flag As Object
    ''' <summary>
    ''' File name relative to loading.percorsodoc.Text, read from SubItems(1). It is also the
    ''' documento key that aggiorna_password uses.
    ''' </summary>
    Public url As String = ""
    ''' <summary>
    ''' Id of the doc row, read from the list text by implicit conversion. Non-numeric text raises
    ''' an error during Load.
    ''' </summary>
    Public idappoggio As Integer
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keys.Escape has the value 27, the Escape character code, so Chr(Keys.Escape) matches the
    ''' typed Escape key.
    ''' </summary>
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide
        Catch ex As Exception
        End Try
    End Sub
    Private Sub proteggipdf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
        ' Each theme channel is lightened by 35. Color.FromArgb throws if a channel goes past 255:
        ' for example, coloreuno 230 gives 265.
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        pulsante.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ' Every branch reads SelectedItems(0), so a row must be selected or Load throws. An
        ' unmatched page value leaves url empty and idappoggio at 0.
        If page = "principale." Then
            ' principale keeps the id in column 3, while the other three lists keep it in column
            ' 5.
            idappoggio = principale.ListView1.SelectedItems(0).SubItems(3).Text
            url = principale.ListView1.SelectedItems(0).SubItems(1).Text
        ElseIf page = "piupagine" Then
            idappoggio = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(5).Text
            url = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(1).Text
        ElseIf page = "fascicoli" Then
            idappoggio = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(5).Text
            url = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(1).Text
        ElseIf page = "sottofascicoli" Then
            idappoggio = visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(5).Text
            url = visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(1).Text
        End If
        ' Uses the same four-character threshold as txt_passwordnuova_TextChanged, so the icon and
        ' button start in the state that handler would give.
        If Len(txt_password.Text) <= 3 Then
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma_1.png")
        Else
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma.png")
        End If
        If Len(txt_password.Text) <= 3 Then
            pulsante.Enabled = False
        Else
            pulsante.Enabled = True
        End If

        Me.TopMost = False
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ' Centres the title with integer division. With a parent 400 wide and a label 120 wide,
        ' Left = 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2

        titolo_form.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Opens a keyset recordset on the doc row whose documento equals nome_doc and writes
    ''' protezione. An empty password clears the field, and any other value stores loading.Crypt's
    ''' result. Only the current (first) matching row is written. If no row matches, the recordset
    ''' sits at EOF and the assignment raises an error that the caller's Catch handles.
    ''' </summary>
    Public Sub aggiorna_password(ByVal nome_doc As String, password As String)
        Dim cnt As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cnt.ConnectionString = loading.stringa_connect_db
        cnt.Open()
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cnt
        cmd.CommandText = "Select * From doc where documento=?"
        ' Math.Max keeps the parameter size at least 1, so an empty name still gets a valid size
        ' for a variable-length text parameter.
        cmd.Parameters.Append(cmd.CreateParameter("documento", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(nome_doc)), nome_doc))
        rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If password = "" Then
            rs.Fields("protezione").Value = ""
        Else
            rs.Fields("protezione").Value = loading.Crypt(password)
        End If
        rs.Update()
        rs.Close()
        cnt.Close()


    End Sub
    ''' <summary>
    ''' Copies every page of the source into a new encrypted file with PdfCopy. Errors are logged
    ''' and shown here and not rethrown, so the caller's Catch never sees them. The caller detects a
    ''' failure only through its later IsPasswordProtectedCorrect check.
    ''' </summary>
    Private Sub CreatePDFPassword(sourcePdfPath As String, outputPdfPath As String, PasswordNew As String)
        Try
            Dim pageNumber As Integer = 0
            Dim currentPage As Integer = 0
            Dim doc As Document = Nothing
            Dim copy As PdfCopy = Nothing
            Dim page As PdfImportedPage = Nothing

            Dim ReadDocument As New PdfReader(sourcePdfPath)
            ' The document starts with page 1's rotated size. Each later page resets the size
            ' before NewPage, so pages of mixed sizes keep their own dimensions.
            doc = New Document(ReadDocument.GetPageSizeWithRotation(1))
            Dim uscita As New FileStream(outputPdfPath, FileMode.OpenOrCreate, FileAccess.Write)
            copy = New PdfCopy(doc, uscita)
            ' The call must come before doc.Open. True selects 128-bit encryption, the same text
            ' becomes both the user and the owner password, and the last argument is the
            ' permissions mask.
            copy.SetEncryption(True, txt_password.Text, txt_password.Text, 16)
            pageNumber = ReadDocument.NumberOfPages
            doc.Open()

            ' Pages are 1-based. With 3 pages, currentPage goes 1, 2, 3, and the loop stops when 3
            ' < 3 fails.
            While currentPage < pageNumber
                currentPage += 1
                doc.SetPageSize(ReadDocument.GetPageSizeWithRotation(currentPage))
                doc.NewPage()
                page = copy.GetImportedPage(ReadDocument, currentPage)
                copy.AddPage(page)
            End While
            doc.Close()
            ' iTextSharp.LGPLv2.Core leaves the output stream open after Close, and the file then
            ' cannot be reopened with the password below.
            uscita.Close()
        Catch ex As Exception
            ' Writes a four-line log entry with the message and the space-stripped trace. It then
            ' disposes the default gestione_errore instance, so a fresh one shows the details.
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
    ''' <summary>
    ''' Opening without a password raises BadPasswordException only when the file needs a user
    ''' password. Any other exception, such as a missing or unreadable file, reaches the caller.
    ''' </summary>
    Private Function IsPasswordProtected(pdfFullname As String) As Boolean
        Try
            Dim pdfDocument As New PdfReader(pdfFullname)
            Return False
        Catch badPass As BadPasswordException
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Uses the same copy loop as CreatePDFPassword, but without SetEncryption. The reader is
    ''' opened with the password, so the output carries no encryption. Returns True on success and
    ''' False after showing the error.
    ''' </summary>
    Private Function eliminapsw(sourcePdfPath As String, outputPdfPath As String, ByVal password As String, ByVal PasswordNew As String) As Boolean
        Try
            Dim pageNumber As Integer = 0
            Dim currentPage As Integer = 0
            Dim doc As Document = Nothing
            Dim copy As PdfCopy = Nothing
            Dim page As PdfImportedPage = Nothing
            ' ASCII encoding turns any non-ASCII character into '?', so a password containing
            ' accented letters is sent with '?' in their place.
            Dim ReadDocument As New PdfReader(sourcePdfPath, System.Text.ASCIIEncoding.ASCII.GetBytes(password))

            doc = New Document(ReadDocument.GetPageSizeWithRotation(1))
            Dim uscita As New FileStream(outputPdfPath, FileMode.OpenOrCreate, FileAccess.Write)
            copy = New PdfCopy(doc, uscita)
            pageNumber = ReadDocument.NumberOfPages
            doc.Open()
            While currentPage < pageNumber
                currentPage += 1
                doc.SetPageSize(ReadDocument.GetPageSizeWithRotation(currentPage))
                doc.NewPage()
                page = copy.GetImportedPage(ReadDocument, currentPage)
                copy.AddPage(page)
            End While
            doc.Close()
            ' As in CreatePDFPassword, the output stream stays open after Close: the unprotected file
            ' moved in place of the original would stay locked.
            uscita.Close()
            Return True
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Returns True whenever the reader opens with these bytes, which includes files that have no
    ''' password at all. Only BadPasswordException gives False, and other exceptions reach the
    ''' caller.
    ''' </summary>
    Private Function IsPasswordProtectedCorrect(pdfFullname As String, ByVal Passwords As String) As Boolean
        Try
            Dim pdfDocument As New PdfReader(pdfFullname, System.Text.ASCIIEncoding.ASCII.GetBytes(Passwords))
            Return True
        Catch badPass As BadPasswordException
            Return False
        End Try
    End Function

    Private Sub pulsante_Click(sender As Object, e As EventArgs) Handles pulsante.Click
        Try

            ' The protect mode refuses files that already need a password, so an existing password
            ' is never layered over.
            If flag = "inserisci" Then
                If IsPasswordProtected(loading.percorsodoc.Text + "\" + url) Then
                    msg_show.titolo.Text = "Errore sul documento."
                    msg_show.testo.Text = "Documento già protetto con password."
                    msg_show.icona = "esclamativo"
                    msg_show.ShowDialog()
                    Exit Sub
                End If
                Dim pathsource As String
                pathsource = loading.percorsodoc.Text + "\" + url
                ' This repeats the four-character minimum that already governs pulsante.Enabled.
                If Len(txt_password.Text) >= 4 Then
                    Try
                        CreatePDFPassword(pathsource, loading.percorsodoc.Text + "\" + url + "_temp.pdf", txt_password.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                        Exit Sub
                    End Try
                    ' The temp file must open with the typed password before the original is
                    ' touched. If CreatePDFPassword failed and left no temp file, the reader
                    ' throws and the outer Catch handles it.
                    If IsPasswordProtectedCorrect(loading.percorsodoc.Text + "\" + url + "_temp.pdf", txt_password.Text) Then
                        ' The original is deleted only when the temp file exists, which frees its
                        ' name for the Rename below.
                        If System.IO.File.Exists(loading.percorsodoc.Text + "\" + url + "_temp.pdf") Then
                            System.IO.File.Delete(loading.percorsodoc.Text + "\" + url)
                        End If
                        Rename(loading.percorsodoc.Text + "\" + url + "_temp.pdf", loading.percorsodoc.Text + "\" + url)
                        Dim cnt As New ADODB.Connection
                        Dim rs As New ADODB.Recordset
                        cnt.ConnectionString = loading.stringa_connect_db
                        cnt.Open()
                        loading.Pausa(9000)
                        ' The crypt flag is set on the row matched by id, while aggiorna_password
                        ' below matches the row by document name.
                        rs.Open("Select * From doc where id =" & idappoggio, cnt, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        rs.Fields("crypt").Value = True
                        rs.Update()
                        rs.Close()
                        cnt.Close()
                        ' Sets the ImageKey of the row the form was opened from. The removal
                        ' branch sets the same row back to 4.
                        If page = "principale." Then
                            principale.ListView1.SelectedItems(0).ImageKey = 5
                        ElseIf page = "piupagine" Then
                            visualizza_sottocarpette.ListView1.SelectedItems(0).ImageKey = 5
                        ElseIf page = "fascicoli" Then
                            visualizza_fascicoli.ListView1.SelectedItems(0).ImageKey = 5
                        ElseIf page = "sottofascicoli" Then
                            visualizza_sottofascicoli.ListView1.SelectedItems(0).ImageKey = 5
                        End If
                        principale.operazioneconclusa()
                        ' Stores the encrypted password in protezione after the file and the crypt
                        ' flag have already changed.
                        aggiorna_password(url, txt_password.Text)
                        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Documento '" + url + ".pdf' protetto correttamente ", True)
                        principale.salvalogmodifica(idappoggio, "")
                        Me.Close()
                    Else
                        msg_show.titolo.Text = "Errore sul documento."
                        msg_show.testo.Text = "Errore nella creazione del file."
                        msg_show.icona = "errore"
                        msg_show.ShowDialog()
                    End If
                Else
                    msg_show.titolo.Text = "Errore sulla password"
                    msg_show.testo.Text = "Password troppo corta."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    ' A too-short password closes the form without touching the file.
                    Me.Close()
                    Exit Sub
                End If

            ElseIf flag = "eliminapsw" Then
                ' Removal only proceeds when opening without a password fails, that is, when the
                ' file currently needs one.
                If IsPasswordProtected(loading.percorsodoc.Text + "\" + url) Then
                    Dim pathsource As String = loading.percorsodoc.Text + "\" + url
                    Dim outputPdfPath As String = loading.percorsodoc.Text + "\" + url + "_temp.pdf"
                    If File.Exists(pathsource) Then
                        ' Because the outer check already established that a password is needed, a
                        ' True result here means the typed password opens the file.
                        If IsPasswordProtectedCorrect(pathsource, txt_password.Text) Then  ' Non è protetto o password corretta
                            ' A failed copy stops here, before the original is replaced.
                            If Not eliminapsw(pathsource, outputPdfPath, txt_password.Text, " ") Then Exit Sub
                            If System.IO.File.Exists(loading.percorsodoc.Text + "\" + url + "_temp.pdf") Then
                                System.IO.File.Delete(loading.percorsodoc.Text + "\" + url)
                            End If
                            ' File.Move throws if the destination exists, which is why the
                            ' original is deleted just above.
                            System.IO.File.Move(loading.percorsodoc.Text + "\" + url + "_temp.pdf", loading.percorsodoc.Text + "\" + url)
                            Dim cnt As New ADODB.Connection
                            Dim rs As New ADODB.Recordset
                            cnt.ConnectionString = loading.stringa_connect_db
                            cnt.Open()
                            rs.Open("Select * From doc where id =" & idappoggio, cnt, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                            ' Clears the crypt flag, and aggiorna_password(url, "") below empties
                            ' protezione, so both fields go back to the unprotected state.
                            rs.Fields("crypt").Value = False
                            rs.Update()
                            rs.Close()
                            cnt.Close()
                            If page = "principale." Then
                                principale.ListView1.SelectedItems(0).ImageKey = 4
                            ElseIf page = "piupagine" Then
                                visualizza_sottocarpette.ListView1.SelectedItems(0).ImageKey = 4
                            ElseIf page = "fascicoli" Then
                                visualizza_fascicoli.ListView1.SelectedItems(0).ImageKey = 4
                            ElseIf page = "sottofascicoli" Then
                                visualizza_sottofascicoli.ListView1.SelectedItems(0).ImageKey = 4
                            End If
                            principale.operazioneconclusa()


                            aggiorna_password(url, "") ' salva a DB password
                            principale.salvalogmodifica(idappoggio, "")
                            Me.Close()
                        Else
                            msg_show.titolo.Text = "Errore sulla password."
                            msg_show.testo.Text = "La Password inserita non è corretta"
                            msg_show.icona = "errore"
                            msg_show.ShowDialog()
                            Me.Close()
                        End If
                    Else
                        ' Disposing the default msg_show instance first means the message is set
                        ' on a fresh form.
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore sul documento."
                        msg_show.testo.Text = "Il documento non esistente."
                        msg_show.icona = "errore"
                        msg_show.ShowDialog()
                        Me.Close()
                    End If
                    Me.Close()
                Else
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul documento."
                    msg_show.testo.Text = "Il documento non è protetto da password."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Me.Close()
                End If
                Me.Close()

            End If
            Me.Close()
        Catch ex As Exception
            '***************************** GESTIONE ERRORE *********************************
            loading.ScriviLogErroreData("  ***  ", False)
            ' Errors anywhere in either mode, including from the file checks and database updates,
            ' end here and are logged and shown in the same way as in CreatePDFPassword.
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            '******************************************************************************
        End Try

    End Sub
    ''' <summary>
    ''' Passes every keystroke to loading.controllo_inserimento together with its event arguments.
    ''' </summary>
    Private Sub txt_password_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_password.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    ''' <summary>
    ''' Keeps the icon and the button in step with the length: 3 characters show conferma_1.png and
    ''' disable the button, while 4 show conferma.png and enable it.
    ''' </summary>
    Private Sub txt_passwordnuova_TextChanged(sender As Object, e As EventArgs) Handles txt_password.TextChanged

        If Len(txt_password.Text) <= 3 Then
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma_1.png")
        Else
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma.png")
        End If

        If Len(txt_password.Text) <= 3 Then
            pulsante.Enabled = False
        Else
            pulsante.Enabled = True
        End If
    End Sub

End Class

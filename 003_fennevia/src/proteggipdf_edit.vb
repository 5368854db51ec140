' Changes the password of a PDF document selected in one of the application's list forms. On load
' the form reads the selected row's record id and file name from the list form named by page,
' which must be set before the form is shown. The confirm button checks the old password against
' the file and writes an encrypted copy under a new name with the new password. It then points the
' list row and the doc database row at the new file and writes log entries. Load and the two
' TextChanged handlers keep the check icons in step with the four-character minimum the button
' enforces.
Imports System.Text
Imports iTextSharp
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Public Class proteggipdf_edit
    ''' <summary>
    ''' Selects which list form supplies the document: "principale." (with the trailing dot),
    ''' "piupagine", "fascicoli" or "sottofascicoli". Any other value leaves url as Nothing and
    ''' idappoggio at 0.
    ''' </summary>
    Public page

    Public flag
    ''' <summary>
    ''' File name relative to loading.percorsodoc, read from column 1 of the selected row.
    ''' </summary>
    Public url As String
    ''' <summary>
    ''' Id of the doc table row, taken from a list cell's text, so a non-numeric cell makes Load
    ''' throw on the implicit conversion.
    ''' </summary>
    Public idappoggio As Integer
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Any exception from Hide is swallowed.
    ''' </summary>
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub proteggipdf_edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' TopMost is held only while Load runs and is cleared at its end, so the form opens in
        ' front of the list forms without staying there.
        Me.TopMost = True
        Me.Icon = principale.Icon
        ' Adds 35 to each theme channel for a lighter shade. Color.FromArgb throws if a channel
        ' passes 255, so theme values must stay at or below 220.
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        pulsante.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        ' Each branch reads the first selected row of its list form, so that list needs a
        ' selection when this form loads or SelectedItems(0) throws. The id sits in column 3 on
        ' the main list and in column 5 on the others.
        If page = "principale." Then
            idappoggio = principale.ListView1.SelectedItems(0).SubItems(3).Text
            Me.url = principale.ListView1.SelectedItems(0).SubItems(1).Text
        ElseIf page = "piupagine" Then
            idappoggio = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(5).Text
            Me.url = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(1).Text
        ElseIf page = "fascicoli" Then
            idappoggio = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(5).Text
            Me.url = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(1).Text
        ElseIf page = "sottofascicoli" Then
            idappoggio = visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(5).Text
            Me.url = visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(1).Text
        End If
        ' Shows conferma_1 for up to three characters and conferma from four, the same limit
        ' pulsante_Click enforces.
        If Len(txt_passwordnuova.Text) <= 3 Then
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma_1.png")
        Else
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma.png")
        End If
        If Len(txt_vecchiapassword.Text) <= 3 Then
            verifica_vecchia.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma_1.png")
        Else
            verifica_vecchia.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma.png")
        End If
        Me.TopMost = False

        'nuovo
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title with integer division, e.g. a parent 400 wide and a label 120 wide
        ' give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Returns True only when opening without a password raises BadPasswordException. Any other
    ''' read error propagates.
    ''' </summary>
    Private Function IsPasswordProtected(ByVal pdfFullname As [String]) As Boolean
        Try
            Dim reader As New PdfReader(pdfFullname)
            Return False
        Catch e As BadPasswordException
            Return True
        End Try
    End Function
    ''' <summary>
    ''' Opening succeeds only with a valid password, so success means a match. ASCIIEncoding turns
    ''' non-ASCII characters into '?'. Errors other than BadPasswordException propagate.
    ''' </summary>
    Private Function IsPasswordProtectedCorrect(ByVal pdfFullname As [String], ByVal Passwords As [String]) As Boolean
        Try
            Dim reader As New PdfReader(pdfFullname, New ASCIIEncoding().GetBytes(Passwords))
            Return True
        Catch e As BadPasswordException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reopens the source with the old password and copies every page through PdfCopy, using the
    ''' new password as both user and owner password and allowing copying. Returns True on success.
    ''' On any exception it shows gestione_errore with the message and the stack trace (spaces
    ''' removed) and returns False.
    ''' </summary>
    Private Function ChangePasswordPDF(ByVal sourcePdfPath As [String], ByVal outputPdfPath As [String], ByVal password As [String], ByVal PasswordNew As [String]) As Boolean
        Try
            Dim numberOfPages As Integer = 0
            Dim i As Integer = 0
            Dim doc As iTextSharp.text.Document = Nothing
            Dim writer As iTextSharp.text.pdf.PdfCopy = Nothing
            Dim page As iTextSharp.text.pdf.PdfImportedPage = Nothing

            Dim sourcePdf As New PdfReader(sourcePdfPath, New ASCIIEncoding().GetBytes(password))
            ' Starts with page 1's size. Each page is resized in the loop before it is added.
            doc = New iTextSharp.text.Document(sourcePdf.GetPageSizeWithRotation(1))
            ' OpenOrCreate does not truncate a file that already exists at this path.
            Dim uscita As New IO.FileStream(outputPdfPath, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            writer = New iTextSharp.text.pdf.PdfCopy(doc, uscita)
            ' Encryption has to be set before doc.Open, because iText rejects it once the document
            ' is open.
            writer.SetEncryption(True, PasswordNew, PasswordNew, PdfWriter.ALLOW_COPY)
            numberOfPages = sourcePdf.NumberOfPages
            doc.Open()
            ' PdfReader pages are 1-based, so i is incremented before use and runs from 1 to
            ' numberOfPages. Calling SetPageSize before NewPage keeps each page's own size and
            ' rotation.
            While i < numberOfPages
                i += 1
                doc.SetPageSize(sourcePdf.GetPageSizeWithRotation(i))
                doc.NewPage()
                page = writer.GetImportedPage(sourcePdf, i)
                writer.AddPage(page)
            End While
            doc.Close()
            ' iTextSharp.LGPLv2.Core leaves the output stream open after Close, which keeps the
            ' file locked for the readers that open it with the password.
            uscita.Close()
            Return True
        Catch ex As Exception
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            Return False
        End Try
    End Function


    Private Sub pulsante_Click(sender As Object, e As EventArgs) Handles pulsante.Click
        Dim percoso_orig As String
        percoso_orig = loading.percorsodoc.Text + "\" + url
        Dim c As Random = New Random()
        ' Of the 63 characters listed, c.Next(chars.Length - 2) draws indices 0 to 60, so the last
        ' two, '8' and '9', never appear.
        Dim chars As Char() = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLOMNOPQRSTUVWXYZ0123456789".ToCharArray()
        Dim result = [String].Empty
        For I As Integer = 0 To 7
            result += chars(c.Next(chars.Length - 2))
        Next

        ' Keeps characters 3 to 6 of the eight drawn, e.g. "aB3xQz7k" becomes "3xQz". The copy is
        ' written to a new name, so the source file being read is left in place.
        result = Mid(result, 3, 4)
        Dim percoso_dest = loading.percorsodoc.Text + "\" + url + result + ".pdf"
        ' Both checks run before any form is disposed or any file is written. Failing either shows
        ' msg_show and leaves this form open.
        If txt_vecchiapassword.Text = txt_passwordnuova.Text Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "La password nuova deve essere diversa dalla vecchia"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        If Len(txt_passwordnuova.Text) < 4 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Password troppo corta"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If


        ' visualizza_sottocarpette is kept when it is the list being edited, because its selected
        ' row is updated below.
        visualizza.Dispose()

        If page <> "piupagine" Then visualizza_sottocarpette.Dispose()
        If System.IO.File.Exists(percoso_orig) Then
            ' A wrong old password leaves the form open for another try, while a missing file
            ' closes it.
            If IsPasswordProtectedCorrect(percoso_orig, txt_vecchiapassword.Text) Then
                ' ChangePasswordPDF shows its own error dialog; a failed copy stops here, before
                ' the list, database and log updates below.
                If Not ChangePasswordPDF(percoso_orig, percoso_dest, txt_vecchiapassword.Text, txt_passwordnuova.Text) Then Exit Sub

                ' The integer 5 is converted to the string image key "5".
                If page = "principale." Then
                    principale.ListView1.SelectedItems(0).ImageKey = 5
                    principale.ListView1.SelectedItems(0).SubItems(1).Text = url + result + ".pdf"
                ElseIf page = "piupagine" Then
                    visualizza_sottocarpette.ListView1.SelectedItems(0).ImageKey = 5
                    visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(1).Text = url + result + ".pdf"
                ElseIf page = "fascicoli" Then
                    visualizza_fascicoli.ListView1.SelectedItems(0).ImageKey = 5
                    visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(1).Text = url + result + ".pdf"
                ElseIf page = "sottofascicoli" Then
                    visualizza_sottofascicoli.ListView1.SelectedItems(0).ImageKey = 5
                    visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(1).Text = url + result + ".pdf"
                End If

                ' proteggipdf receives the old name with the new password, then the doc row with
                ' id idappoggio gets the new file name in its documento field.
                proteggipdf.aggiorna_password(url, txt_passwordnuova.Text)
                Dim adoCon As New ADODB.Connection
                adoCon.ConnectionString = loading.stringa_connect_db
                adoCon.Open()
                loading.Pausa(9000)
                Dim adoRs As New ADODB.Recordset
                ' The keyset cursor with optimistic locking lets the fetched row be edited and
                ' saved by Update.
                adoRs.Open("Select * From doc where id =" & idappoggio, adoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                adoRs.Fields("documento").Value = url + result + ".pdf"
                adoRs.Update()
                adoRs.Close()
                adoCon.Close()
                ' The log records the old name with ".pdf" appended, not the new file name.
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Password al documento '" + url + ".pdf' modificata ", True)
                principale.operazioneconclusa()
                principale.salvalogmodifica(idappoggio, "")
                Me.Close()
            Else
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La Password inserita non è corretta"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
        Else
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Il documento non esiste"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
        End If

        Me.Close()
    End Sub

    Private Sub txt_passwordnuova_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_passwordnuova.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    ''' <summary>
    ''' Refreshes the new-password icon on each edit, using the same three-character limit as Load.
    ''' </summary>
    Private Sub txt_passwordnuova_TextChanged(sender As Object, e As EventArgs) Handles txt_passwordnuova.TextChanged
        If Len(txt_passwordnuova.Text) <= 3 Then
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma_1.png")
        Else
            verifica.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma.png")
        End If
    End Sub

    Private Sub txt_vecchiapassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_vecchiapassword.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    ''' <summary>
    ''' Does the same for the old-password icon.
    ''' </summary>
    Private Sub KryptonTextBox1_TextChanged(sender As Object, e As EventArgs) Handles txt_vecchiapassword.TextChanged
        If Len(txt_vecchiapassword.Text) <= 3 Then
            verifica_vecchia.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma_1.png")
        Else
            verifica_vecchia.Image = ImmagineDaFile(Application.StartupPath + "\icon\conferma.png")
        End If
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class

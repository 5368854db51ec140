' Shows an error-report form. On load, it compares the error text in testo and the trace in testo1
' against known failures. When one matches, it shows a plain message through msg_show and closes
' instead of offering a report. For any other error the form stays open, showing the operating
' system and a sender address taken from loading. The send button checks the user's input, builds
' an HTML mail with installation details and both error texts, and sends it over SMTP using
' settings held in loading's fields. Failures are logged through loading.ScriviLogErroreData and
' end in a message, and success ends in a thank-you and closing the form.
Imports System.Threading
Imports System.Net
Imports System.Net.Mail

Public Class gestione_errore

    Public controlla = 0

    ''' <summary>
    ''' Closing the report also closes the attendere form. Any exception from that call is
    ''' swallowed, so a failure there cannot stop the close.
    ''' </summary>
    Private Sub errore_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            attendere.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The checks below run in order, and each uses exact, case-sensitive text. A message that
    ''' differs by one character falls through to the normal report form.
    ''' </summary>
    Private Sub errore_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = principale.Icon
        TopMost = True
        ' Bitness is inferred only from whether "C:\Program Files (x86)" exists: if the folder is
        ' present the text is "64 Bit", otherwise "32 Bit". The result becomes part of so.Text,
        ' which is later copied into the mail body.
        Dim os As Object = "64 Bit" : If System.IO.Directory.Exists(("C:\Program Files (x86)")) = False Then os = "32 Bit"
        ' Mesaggio visualizzato nella form di errore
        so.Text = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion & "  " & os

        ' The sender address starts as the one held by loading, but the user may edit it before
        ' sending, and the send button validates the edited value.
        mittente.Text = loading.txt_email.Text


        ''CONTROLLI ERRORE
        If testo.Text = "PdfReader not opened with owner password" Then
            Me.Hide()
            msg_show.Dispose()
            msg_show.titolo.Text = "Protezione sul file che stai cercando d'importare."
            msg_show.testo.Text = "Impossibile leggere il Pdf.. Il formato non è valido o il file è protetto per evitare eventuali modifiche e non può essere importato." & vbLf & vbLf & "Prova a stamparlo e scansionarlo."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
        End If


        ' A cancelled operation is not reported: the form hides and closes without showing any
        ' message.
        If testo.Text = "Operazione annullata dall'utente" Then
            Me.Hide()
            Me.Close()
        End If

        If testo.Text = "trailer not found." Then
            Me.Hide()
            msg_show.Dispose()
            msg_show.titolo.Text = "Problemi sul file che stai cercando d'importare."
            msg_show.testo.Text = "Impossibile leggere il Pdf.. Il formato non è valido o il file è protetto per evitare eventuali modifiche e non può essere importato." & vbLf & vbLf & "Prova a stamparlo e scansionarlo."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
        End If

        If testo.Text = "Cannot handle iref streams. The current implementation of PDFsharp cannot handle this PDF feature introduced with Acrobat 6." Then
            Me.Hide()
            msg_show.Dispose()
            msg_show.titolo.Text = "Problemi sul file che stai cercando d'importare."
            msg_show.testo.Text = "Impossibile leggere il Pdf.. Il formato non è valido o il file è protetto per evitare eventuali modifiche e non può essere importato." & vbLf & vbLf & "Prova a stamparlo e scansionarlo."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
        End If

        If testo.Text = "Nessuna applicazione associata al file specificato per questa operazione" Then
            Me.Hide()
            msg_show.Dispose()
            msg_show.titolo.Text = "Problemi sull'associazione del file."
            msg_show.testo.Text = "Non mi e' possibile aprire il file in quanto non risulta associato a nessun programma."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
        End If

        ' InStr returns 0 when the text is absent. Unlike the earlier checks, this one searches
        ' testo1 rather than testo, and it matches part of the text, not the whole. The search
        ' string has no spaces, so the trace must hold text in that form to match.
        If InStr(testo1.Text, "inADODB.ConnectionClass.Open") > 0 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sulla lettura del database"
            msg_show.testo.Text = "Potrebbe esserci stato un problema di lettura del database." & vbLf & vbLf & "Se il database dovesse trovarsi su una cartella remota, verificare che non ci siano problemi." & vbLf & vbLf & "Premi ok per riprovare la riconnessione"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            ' After the user presses OK, the main form reloads its categories and steps back
            ' before this form closes, which acts as the reconnection attempt the message
            ' promises.
            principale.caricacat()
            principale.indietro()
            Me.Close()
        End If

        ' Both conditions must hold: the failure must come from the merge routine named in the
        ' trace, and the error text must say a file or resource was not found.
        If InStr(testo1.Text, "inarkiv.inseriscipiudocumenti.MergePdfFiles(String[]pdfFiles,StringoutputPath)") > 0 Then
            If InStr(testo.Text, "not found as file or resource.") > 0 Then
                Me.Hide()
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sulla lettura di uno o più file."
                msg_show.testo.Text = "Il file risulta in lettura o momentaniamente non disponibile." & vbLf & "Si prega di riprovare nuovamente ad importare il file."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Me.Close()
            End If

        End If

        ' Each colour channel is lifted by 35, for example 100,120,140 becomes 135,155,175.
        ' Color.FromArgb throws if a channel passes 255, so each base component must be at most
        ' 220.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        KryptonButton1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent. For example, a parent 400 wide and a
        ' label 120 wide give Left = 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - (titolo_form.Width \ 2)
        titolo_form.Top = titolo_form.Parent.Height \ 2 - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub
    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles KryptonButton1.Click
        TopMost = False
        ' Len returns 0 for an empty value, so any address shorter than four characters, such as
        ' "a@b", is rejected before anything is sent.
        If Len(mittente.Text) < 4 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul campo email."
            msg_show.testo.Text = "Il campo email non può essere lasciato vuoto."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
            Exit Sub
        End If
        ' One of the two answers must be chosen. This guarantees that primavolta below is set to
        ' "Si" or "No" before it is written into the body.
        If erroresi.Checked = False And erroreno.Checked = False Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul modulo"
            msg_show.testo.Text = "Devi specificare se è la prima volta che si presenta tale problema."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
            Exit Sub
        End If
        If Len(testo_utente.Text) < 4 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul campo Testo Breve"
            msg_show.testo.Text = "Spiega al programmatore in quale circostanza si sia manifestato l'errore in modo da poter intervenire alla risoluzione del problema."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
            Exit Sub
        End If


        TopMost = False

        Dim primavolta As Object
        If erroresi.Checked = True Then
            primavolta = "Si"
        ElseIf erroreno.Checked = True Then
            primavolta = "No"
        End If

        ' Sleep(0) only gives up the rest of the current time slice and does not delay the send.
        Thread.Sleep(0)

        Dim SmtpMail As Net.Mail.SmtpClient = Nothing
        Dim mail As Net.Mail.MailMessage = Nothing
        Dim inviato As Boolean = False
        Try
            Dim strBody As New Text.StringBuilder("")

            ' The body is built as one HTML string. Line breaks in the error texts and the user's
            ' text are turned into <br> below so they still show in the mail.
            strBody.Append("<html><head><meta http-equiv='Content-Language' content='it'></head><body>" &
                           "<div align='center'><table border='0' width='31%' cellspacing='0' cellpadding='0' height='363'><tr><td height='274'><p style='margin-top: 0; margin-bottom: 0'><center>" & "<img border='0' src='http://www.archivio-software.example/images/logo.png' width='916' height='274'>" & "</center></td></tr>" &
                           "<tr><td><p align='center' style='margin-top: 0; margin-bottom: 0'><font face='Consolas' size='2'><b>Un utente ha appena mandato un errore dal programma.</b></font></p>" &
                           "<p align='center' style='margin-top: 0; margin-bottom: 0'>&nbsp;</p><p align='center' style='margin-top: 0; margin-bottom: 0'>")
            strBody.Append("</center><b>" & loading.emailtestosopra() & "</b>")
            ' The divider is added only when the top text from loading has at least four
            ' characters, so an empty header does not leave a stray line.
            If Len(loading.emailtestosopra()) >= 4 Then
                strBody.Append("<hr align='left' size='1' width='100' color='#C0C0C0' noshade>")
            End If
            strBody.Append("<br>")
            strBody.Append("<br><font size='1'>" & "Id d'installazione: " & principale.id_installazione)
            strBody.Append("<br> " & "Versione: " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            strBody.Append("<br> " & "Licenza: " & principale.testoattivazione)
            strBody.Append("<br> " & "S.O: " & so.Text)
            strBody.Append("<br> " & "È la prima volta che si manifesti l'errore: " & primavolta)
            strBody.Append("<br> " & "Email: " & mittente.Text)
            strBody.Append("<br> " & "Percorso Installazione: " & Application.StartupPath)
            strBody.Append("</font>")
            strBody.Append("<br><br>" & " È stato riscontrato un errore nel programma: <br>" & "<b>" & testo.Text.Replace(vbCrLf, "<br>") & "</b><br>")
            strBody.Append("<br><br>" & " Riga dove è stato rilevato l'errore: <br>" & "<b>" & testo1.Text.Replace(vbCrLf, "<br>") & "</b><br>")
            strBody.Append("<br><br>" & " Testo Utente: " & "<b>" & testo_utente.Text.Replace(vbCrLf, "<br>") & "</b>")
            strBody.Append("<br><br>")
            strBody.Append("<hr align='left' size='1' width='300' color='red' noshade>")
            strBody.Append("<br>")
            strBody.Append(loading.emailtestosotto())
            strBody.Append("<br><br>")
            strBody.Append("<font size='1'>" & "Software utilizzato : <a target='_blank' href='https://www.archivio-software.example'>Fennevia Software Documentale</a></font>")
            strBody.Append(loading.privacyemail())
            strBody.Append("</td></tr></table></div>")
            strBody.Append("</body></html>")

            SmtpMail = New Net.Mail.SmtpClient()
            SmtpMail.UseDefaultCredentials = False
            SmtpMail.Credentials = New System.Net.NetworkCredential(loading.smtp_user.Text, loading.smtp_psw.Text)
            SmtpMail.Host = loading.smtp.Text
            ' Both settings are converted implicitly from text. EnableSsl needs text such as
            ' "True" or "False", and the port needs a number. Any other value throws before
            ' sending, and the general Catch turns that into the failure message.
            SmtpMail.EnableSsl = loading.smtp_EnableSsl.Text
            SmtpMail.Port = loading.smtp_porta.Text
            mail = New Net.Mail.MailMessage()
            ' The user's typed address becomes the From address, and an address that cannot be
            ' parsed throws here. The recipient is always the support address held by loading.
            mail.From = New System.Net.Mail.MailAddress(mittente.Text)
            mail.To.Add(loading.emailperricevereassistenza)
            mail.Subject = "Ti e'stato inviato un errore da fennevia"

            mail.IsBodyHtml = True
            mail.Body = strBody.ToString
            SmtpMail.Send(mail)
            ' The flag is set only after Send returns. Any exception skips this line, leaving
            ' inviato False for the check after the Try block.
            inviato = True


        Catch ex As SmtpException
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)


            ' Only an "invalid domain" failure shows a message and stops here. Every other failure
            ' is logged, and a failure message is shown after the Try block.
            If ex.Message.Contains("invalid domain") Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Verificare le email e riprovare."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
        Catch ex As Exception
            ' General failures are logged with the same four-line block as SMTP failures, with
            ' spaces removed from the stack trace. Then attendere is closed.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()

        Finally
            ' The message and the client are disposed on every path, including the Exit Sub taken
            ' for an invalid domain.
            If mail IsNot Nothing Then mail.Dispose()
            If SmtpMail IsNot Nothing Then SmtpMail.Dispose()
        End Try

        ' Reached after every failure except an invalid domain: the user sees a retry-later
        ' message and the form stays open, so the report can be sent again.
        If Not inviato Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Impossibile inviare l'errore. Riprovare più tardi."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        ' Only a successful send reaches here: the user sees a confirmation and the report form
        ' closes.
        msg_show.Dispose()
        msg_show.titolo.Text = "Invio effettutato."
        msg_show.testo.Text = "Invio errore effettuato correttamente!" & vbNewLine & vbNewLine & "Grazie per aver comunicato l'errore"
        msg_show.icona = "esclamativo"
        msg_show.ShowDialog()
        Me.Close()

    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub testo_utente_TextChanged(sender As Object, e As EventArgs) Handles testo_utente.TextChanged

    End Sub
End Class

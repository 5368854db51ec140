' Collects a support request from the user and sends it as an HTML email with diagnostic details
' and an optional attached file. The send button first validates the attachment, the name and the
' sender address. It then builds the body from this form's fields and values held by the loading,
' principale and login forms. SMTP settings come from an ini file beside the executable, and the
' host, user and password are decrypted there. Errors are logged and shown in dialogs, and a
' Finally block always re-enables the button and closes the wait form.
Imports System.Text.RegularExpressions
Imports System.Net.Mail
Imports System.Text
Imports System.IO


Public Class contatta_programmatore

#Region "CHIUDI SCHEDA"
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Hides the form once closing has finished, and ignores any exception this raises.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Copies the icon, installation ID and saved email from other forms, then derives the accent
    ''' colour from the loading form's base colour.
    ''' </summary>
    Private Sub modulo_invioid_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        ' Setting TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        TopMost = True : TopMost = False

        Me.Icon = principale.Icon
        id_inst.Text = principale.id_installazione
        mittente.Text = loading.txt_email.Text

        ' Each base component gets 35 added before Color.FromArgb, which rejects values over 255,
        ' so each base must stay at or below 220. For example, 200,100,50 gives 235,135,85.
        Panel_button.BackColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))
        bt_invio.OnHovercolor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))
        Me.sopra1.BackColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title inside its parent using integer division, after the font is set so
        ' that the width used is the final one.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub

#Region "CHIUDI CON ESC"
    ''' <summary>
    ''' Escape is character 27, so pressing it closes the form.
    ''' </summary>
    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
#End Region

    Private Function ValidaEmail(indirizzo As String) As Boolean
        Dim modello As String = "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$"
        Return Regex.IsMatch(indirizzo, modello)
    End Function

    ''' <summary>
    ''' Checks run in order: attachment size, then name, then email. A Return inside the Try still
    ''' runs the Finally, so the button is re-enabled and the wait form is closed on every path.
    ''' </summary>
    Private Sub bt_invio_Click(sender As Object, e As EventArgs) Handles bt_invio.Click
        Try
            If IO.File.Exists(txt_allegato.Text) Then
                Try
                    ' Stops when the file is larger than this fixed byte limit. If reading the
                    ' file info throws, the exception is swallowed and the check is skipped.
                    If My.Computer.FileSystem.GetFileInfo(txt_allegato.Text).Length > 15233681 Then
                        ShowErrorMessage("Errore.", "Le dimensioni dell'allegato superano le dimensioni consentite.")
                        Return
                    End If
                Catch ex As Exception

                End Try

            End If
            ' A name must be non-blank and at least 3 characters long. An email must be non-blank,
            ' at least 4 characters long and then match ValidaEmail.
            If String.IsNullOrWhiteSpace(nome_cognome.Text) OrElse nome_cognome.Text.Length < 3 Then
                ShowErrorMessage("Errore.", "Il campo Nome e Cognome risulta vuoto")
                Return
            End If


            If String.IsNullOrWhiteSpace(mittente.Text) OrElse mittente.Text.Length < 4 Then
                ShowErrorMessage("Errore.", "Il campo E-mail risulta vuoto")
                Return
            End If

            If Not ValidaEmail(mittente.Text) Then
                ShowErrorMessage("Errore.", "L'email inserita non è corretta.")
                Return
            End If

            ' Disabling the button stops a second send while this one is in progress.
            bt_invio.Enabled = False

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Inviato modulo al programmatore ", True)

            ' The wait form is shown before the pause and the slow SMTP work. Only the Finally
            ' block closes it.
            attendere.Show()
            loading.Pausa(9000)
            ' A blank login ID falls back to "Amministratore", and this name appears in both the
            ' reset line and the user line.
            Dim nomeUtente As String = If(String.IsNullOrWhiteSpace(login.txt_idutente.Text), "Amministratore", login.txt_idutente.Text)

            Dim htmlBody As New StringBuilder()

            htmlBody.AppendLine("<html><head><meta http-equiv='Content-Language' content='it'></head><p align='center'>&nbsp;</p><div align='center'><table border='0' width='45%' cellspacing='0' cellpadding='0'><tr>")

            htmlBody.AppendLine("<td><p style='margin-top: 0; margin-bottom: 0'><img width='916' height='274' id='_x0000_i1025' src='http://www.docsoftware.example/images/logo.png' border='0'></td></tr><tr><td><p style='margin-top: 0; margin-bottom: 0'>&nbsp;</p>")
            htmlBody.AppendLine("<p style='margin-top: 0; margin-bottom: 0'>")
            If loading.emailtestosopra.Length >= 4 Then
                htmlBody.AppendLine("<b>" & loading.emailtestosopra & "</b><hr align='left' size='1' width='100' color='#C0C0C0' noshade><br>")
            End If

            htmlBody.AppendLine(String.Format("<br><font size='1'> ID d'installazione: {0}", id_inst.Text))
            ' Joins the installation ID and the user name with "||" on one line.
            htmlBody.AppendLine(String.Format("<br> ID Reset Password: {0}||{1}", id_inst.Text, nomeUtente))
            htmlBody.AppendLine(String.Format("<br> Percorso Installazione: {0}", Application.StartupPath))
            htmlBody.AppendLine(String.Format("<br> Utente: {0}", nomeUtente))
            htmlBody.AppendLine(String.Format("<br> Versione: {0}", FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion))
            htmlBody.AppendLine(String.Format("<br> Email: {0}", mittente.Text))
            htmlBody.AppendLine(String.Format("<br> Licenza: {0}", principale.testoattivazione))
            htmlBody.AppendLine(String.Format("<br> Nome e Cognome: {0}</font><br><br>", nome_cognome.Text))

            ' Line breaks in the message become <br> tags because the body is sent as HTML. An
            ' empty message is replaced with a fixed sentence.
            If testo.Text.Length >= 1 Then
                htmlBody.AppendLine(testo.Text.Replace(vbCrLf, "<br>"))
            Else
                htmlBody.AppendLine("L'utente non ha scritto nessun messaggio")
            End If
            ' The header text and footer text are added only when they have at least 4 characters,
            ' so short or empty values are left out of the body.
            If loading.emailtestosotto.Length >= 4 Then
                htmlBody.AppendLine("<br><br><hr align='left' size='1' width='300' color='red' noshade><br>" & loading.emailtestosotto)
            End If

            htmlBody.AppendLine("<br><br><font size='1'>Software utilizzato : <a target='_blank' href='https://www.docsoftware.example'>Fennevia Software Documentale</a></font>")
            htmlBody.AppendLine(loading.privacyemail)

            htmlBody.AppendLine("</td></tr></table></div></html>")


            ' Leggi il file ini cifrato
            Dim percorsoEcrypt As String = Application.StartupPath & "\System.invio.dll"

            ' The host, user and password are stored encrypted and go through LeggiEDecryptIni.
            ' SSL and the port are read as plain text.
            Dim smtpClientAddress As String = LeggiEDecryptIni(percorsoEcrypt, "Credenziali", "smtp")
            Dim smtpUsername As String = LeggiEDecryptIni(percorsoEcrypt, "Credenziali", "User")
            Dim smtpPassword As String = LeggiEDecryptIni(percorsoEcrypt, "Credenziali", "Psw")

            ' Boolean.Parse accepts only "True" or "False", and Integer.Parse needs digits. Any
            ' other value throws outside the inner Try and ends in the "Errore generale." handler.
            Dim EnableSsl As Boolean = Boolean.Parse(CStr(loading.leggi_ini(percorsoEcrypt, "Credenziali", "EnableSsl")))
            Dim porta As Integer = Integer.Parse(CStr(loading.leggi_ini(percorsoEcrypt, "Credenziali", "porta")))


            Dim smtpClient As New SmtpClient(smtpClientAddress) With {
                .UseDefaultCredentials = False,
                .Credentials = New Net.NetworkCredential(smtpUsername, smtpPassword),
                .EnableSsl = EnableSsl,
                .Port = porta
            }
            ' Creazione del messaggio email
            Dim mailMessage As New MailMessage() With {
                .From = New MailAddress(mittente.Text),
                .Subject = "Ti è stata inviata un'email tramite il modulo di Fennevia",
                .IsBodyHtml = True,
                .Body = htmlBody.ToString()
            }


            ' Aggiunta del destinatario
            mailMessage.To.Add(loading.emailperricevereassistenza)

            ' Aggiunta dell'allegato se presente
            If IO.File.Exists(txt_allegato.Text) Then
                ' Aggiunge l'allegato proveniente da txt_allegato
                mailMessage.Attachments.Add(New Attachment(txt_allegato.Text))
            End If
            Try
                smtpClient.Send(mailMessage)
                ShowSuccessMessage("Conferma.", "Invio effettuato correttamente! Attendere una comunicazione da parte del programmatore")
                Me.Close()
            Catch exRecipient As SmtpFailedRecipientsException
                ' Gestisci errori di invio a uno o più destinatari
                HandleException(exRecipient, "Errore nel inviare a uno o più destinatari.")
            Catch exFormat As FormatException
                ' Gestisci errori di formato dell'indirizzo email
                HandleException(exFormat, "Errore nel formato dell'email.")
            Catch exSmtp As SmtpException
                ' Gestisci errori specifici del server SMTP
                If exSmtp.Message.Contains("invalid domain") Then
                    ' A server error that mentions "invalid domain" is treated as a bad sender
                    ' address and shown as a message, without logging.
                    ShowErrorMessage("Errore.", "L'email del mittente non risulta valida")
                Else
                    HandleException(exSmtp, "Errore SMTP durante l'invio dell'email.")
                End If
            Catch ex As Exception
                ' Gestisci altri errori generici
                HandleException(ex, "Errore durante l'invio dell'email.")
            End Try

        Catch ex As Exception
            ' Catches failures from building the body, reading the ini file or creating the client
            ' and the message.
            HandleException(ex, "Errore generale.")
        Finally
            ' Operazioni di pulizia o finalizzazione, se necessarie
            bt_invio.Enabled = True : attendere.Close()
        End Try

    End Sub
    Sub ShowErrorMessage(titolo As String, testo As String)
        ' Disposing the default form instance makes the next access create a new one, so each
        ' message starts from a fresh dialog.
        msg_show.Dispose()

        msg_show.titolo.Text = titolo
        msg_show.testo.Text = testo
        msg_show.icona = "errore"
        msg_show.ShowDialog()
    End Sub
    Sub ShowSuccessMessage(titolo As String, testo As String)
        msg_show.Dispose()
        msg_show.titolo.Text = titolo
        msg_show.testo.Text = testo
        msg_show.icona = "esclamativo"
        msg_show.ShowDialog()
    End Sub
    ''' <summary>
    ''' Writes the message and the stack trace to the log between "***" marker lines, with spaces
    ''' removed from the trace. It then shows the same details in the error dialog and re-enables
    ''' the send button.
    ''' </summary>
    Sub HandleException(ex As Exception, messaggio As String)
        ' Gestisci le eccezioni (log, mostra messaggio, ecc.)
        loading.ScriviLogErroreData("  ***  ", False)
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
        loading.ScriviLogErroreData("  ***  ", False)

        gestione_errore.Dispose()
        gestione_errore.testo.Text = ex.Message
        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
        gestione_errore.ShowDialog()
        bt_invio.Enabled = True
    End Sub


    ''' <summary>
    ''' Passes the raw ini value through the loading form's appoggio control before loading.Decrypt
    ''' turns it into the returned plain text.
    ''' </summary>
    Public Function LeggiEDecryptIni(path As String, section As String, key As String) As String
        loading.appoggio.Text = CStr(loading.leggi_ini(path, section, key))
        Return loading.Decrypt(loading.appoggio.Text)
    End Function


    ''' <summary>
    ''' Hands every keypress in the name field to loading.controllo_inserimento.
    ''' </summary>
    Private Sub nome_cognome_KeyPress(sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nome_cognome.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Private Sub nome_cognome_TextChanged(sender As Object, e As EventArgs) Handles nome_cognome.TextChanged

    End Sub

    ''' <summary>
    ''' Only stores the chosen path. Whether the file exists and how large it is are checked only
    ''' when sending.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                txt_allegato.Text = OpenFileDialog1.FileName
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
        End Try
    End Sub
End Class

''' <summary>
''' Lets a user regain access either by writing to the developer or by having a service password
''' emailed. ButtonX1 builds a one-day password from the installation ID, the user ID on the login
''' form and today's date. It shows that password and part of the recipient address masked in a
''' confirmation box, then sends an HTML mail using SMTP settings read from a file in the startup
''' folder. Button1 shows a clause notice that depends on principale.verificaattivazione, then opens
''' the prefilled contact form. Other forms are used through their default instances, each reset
''' with Dispose first, and errors outside sending are logged through loading and shown in
''' gestione_errore.
''' </summary>
Public Class recuperopassword
    ''' <summary>
    ''' Compared with "si" to choose where the recipient address comes from. It is only read here,
    ''' so the caller must set it before the form is used; it is declared without a type, so it
    ''' holds Object.
    ''' </summary>
    Public impostazioni
    Sub chiudi_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Handle keys - only escape will cause action
        If e.KeyChar = ChrW(Keys.Escape) Then
            ' Escape - abort
            Me.Close()
        End If
    End Sub
    Private Sub recuperopassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Double buffering reduces flicker when the form repaints, and TopMost keeps the window
        ' above non-topmost windows.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Disposing a default form instance makes the next access create a fresh one, so the text
        ' set below goes into a new, unshown form and not into an earlier one.
        contatta_programmatore.Dispose()
        contatta_programmatore.testo.Text = "Ciao, ho dimenticato la password e mi trovo in difficoltà per accedere al programma." & vbCrLf &
            "Dichiaro di aver preso visione della clausula, e che sono l'admin del programma e consapevole di poter incorrere in sanzioni qualora dichiarassi il falso."
        contatta_programmatore.testo.ReadOnly = True
        genera_password_provvisoria.Dispose()
        ' With any value other than "si" or "no", no clause message appears and the contact form
        ' opens directly.
        If principale.verificaattivazione = "si" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Clausula."
            msg_show.testo.Text = "Prima di proseguire volevo precisarti che solo l'admin del programma è autorizzato a richiedere lo sblocco della password, e che potrai incorrere in sanzioni penali." & vbCrLf & vbCrLf &
                "E' obbligo usare la stessa email con il quale è stata effettuata la donazione del software."
            msg_show.icona = "info"
            msg_show.ShowDialog()
        ElseIf principale.verificaattivazione = "no" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Clausula."
            msg_show.testo.Text = "Prima di proseguire volevo precisarti che solo l'admin del programma è autorizzato a richiedere lo sblocco della password, e che potrai incorrere in sanzioni penali."

            msg_show.icona = "info"
            msg_show.ShowDialog()
        End If
        ' Shown modally only after the clause box is closed, so the notice is always seen first
        ' when one applies.
        contatta_programmatore.ShowDialog()
    End Sub
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Dim id_utente As String = ""
        ' The user ID is taken from the login form's text box and is used both for the password
        ' and in the mail body.
        id_utente = login.txt_idutente.Text
        Dim email_utente As String = ""
        ' Any failure, such as a user ID missing from login.listaemail, is swallowed and leaves
        ' email_utente empty, which the length check below turns into the "not found" path.
        Try
            If impostazioni = "si" Then
                email_utente = loading.txt_email.Text
            Else
                email_utente = login.listaemail(login.txt_idutente.Text)
            End If
        Catch ex As Exception
        End Try
        ' Fewer than 3 characters counts as no address, and the form closes without generating a
        ' password.
        If Len(email_utente) < 3 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Email non Trovata."
            msg_show.testo.Text = "Non e' stata trovata nessun email inserita per l'utente." & vbCrLf & vbCrLf &
                "La procedura verra' chiusa."
            msg_show.icona = "info"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        Try
            '' password connessione per reset
            Dim password_connessione As String = loading.SHA1(loading.MD5(loading.id_installazione & "||" & id_utente & Now.Day & Now.ToString("MM") & Now.Year))
            ' The hashed text is the installation ID, then "||", then the user ID, then the day
            ' unpadded, the month with two digits and the year. For example, day 5 of March adds
            ' "5" then "03", so the password stays the same for the whole calendar day. Only the
            ' first 20 characters of the hash string are kept and hyphens are removed, so the
            ' result has at most 20 characters; a shorter hash string throws and ends in the outer
            ' Catch.
            password_connessione = password_connessione.Substring(0, 20).Replace("-", "")
            ' Asterisks of the same length reveal the password's length but not its content.
            Dim password_visualizzazione As String = New String("*"c, password_connessione.Length)
            ' The last seven characters are masked. An address of 3 to 6 characters passes the
            ' earlier check but makes Substring throw, which reaches the error Catch.
            Dim email_visualizzazione As String = email_utente.Substring(0, email_utente.Length - 7) & "*******"
            Dim risultato As Integer = MsgBox("LA TUA PASSWORD PROVVISORIA E' STATA GENERATA. " & vbLf & vbLf & "CONFERMI L'INVIO DELLA PASSWORD PROVVISORIA " & vbLf & vbLf & password_visualizzazione & vbLf & vbLf & " A: " & email_visualizzazione & " ?", MsgBoxStyle.YesNoCancel)
            ' No or Cancel sends nothing and leaves the form open.
            If risultato = MsgBoxResult.Yes Then
                Threading.Thread.Sleep(0)
                Dim bodyTxt As New System.Text.StringBuilder
                Dim message As New Net.Mail.MailMessage
                Dim mitt As String = "assistenza@gestione-documenti.example"
                Dim dest As String = email_utente
                Dim _confermalettura As Boolean = True
                Dim _confermaConsegna As Integer = 1
                bodyTxt.Append("<html><head><meta http-equiv='Content-Language' content='it'></head><body>")
                bodyTxt.Append("<div align='center'><table border='0' width='31%' cellspacing='0' cellpadding='0' height='363'><tr>")
                bodyTxt.Append("<td height='274'><p style='margin-top: 0; margin-bottom: 0'><img border='0' src='http://www.gestione-documenti.example/images/document_management_fennevia.png' width='916' height='274'></td></tr><tr>")
                bodyTxt.Append("<td><p align='center' style='margin-top: 0; margin-bottom: 0'><font face='Consolas' size='2'><br><b>Come da te richiesto t'invio la password di servizio per poter effettuare il reset dell'account '")
                bodyTxt.Append(id_utente & "'.<center><p><p>Se non dovessi avere il modulo login attivo puoi utilizzare la password per poterlo attivare.<br><p>La password avrà validità dalle ore 00:00 di giorno ")
                ' The mail states that the password is valid for the current day, which matches
                ' the date inputs used in the hash.
                bodyTxt.Append(Now.Day & " del mese in corso, fino alle 23 dello stesso.</p><p align='center' style='margin-top: 0; margin-bottom: 0'><p>")
                bodyTxt.Append("<b>La password di servizio è funzionante solo dall'account da cui si e' richiesto il reset.<font color='#FF0000' face='Consolas'></center><p><p><p align='center' style='margin-top: 0; margin-bottom: 0'>Password di servizio : ")
                bodyTxt.Append(password_connessione & "</b></font>")
                bodyTxt.Append("<p><p align='center' style='margin-top: 0; margin-bottom: 0'>La password è valida solo per l'ID:<br><br>")
                bodyTxt.Append(loading.id_installazione & "<br><br><font FACE='Consolas' SIZE='2'><b>Download&nbsp;" & "<a target='_blank' href='http://download.gestione-documenti.example/'>http://download.gestione-documenti.example</a></b><p align='center' style='margin-top: 0; margin-bottom: 0'><b>Sito Web&nbsp;" & "<a target='_blank' href='http://www.gestione-documenti.example/'>http://www.gestione-documenti.example</a></b></font><p><p>")
                bodyTxt.Append("<br>")
                bodyTxt.Append(loading.privacyemail)
                bodyTxt.Append("</td></tr></table></div></body></html>")
                ' Both flags are fixed above, so a read receipt and a delivery receipt to the
                ' sender are always requested.
                If _confermalettura = True Then
                    message.Headers.Add("Disposition-Notification-To", mitt)
                End If
                If _confermaConsegna <> 0 Then
                    message.Headers.Add("Return-Receipt-To", mitt)
                    message.DeliveryNotificationOptions = System.Net.Mail.DeliveryNotificationOptions.OnFailure Or System.Net.Mail.DeliveryNotificationOptions.OnSuccess
                End If
                ' Server, user and password are decrypted from this file, while SSL and port are
                ' read as plain values.
                Dim path As String = Application.StartupPath + "\System.invio.dll"
                Dim smtp As String = contatta_programmatore.LeggiEDecryptIni(path, "Credenziali", "smtp")
                Dim user As String = contatta_programmatore.LeggiEDecryptIni(path, "Credenziali", "User")
                Dim pass As String = contatta_programmatore.LeggiEDecryptIni(path, "Credenziali", "Psw")
                ' Boolean.Parse and Integer.Parse throw on missing or malformed values. That leads
                ' to the outer Catch and the error form, not to the send-failure message.
                Dim ssl As Boolean = Boolean.Parse(loading.leggi_ini(path, "Credenziali", "EnableSsl"))
                Dim porta As Integer = Integer.Parse(loading.leggi_ini(path, "Credenziali", "porta"))
                message.From = New System.Net.Mail.MailAddress(mitt)
                message.To.Add(dest)
                message.Subject = "Reset password di Fennevia - Document Management"
                message.Priority = Net.Mail.MailPriority.High
                message.IsBodyHtml = True
                message.Body = bodyTxt.ToString
                Dim smtpserver As New Net.Mail.SmtpClient(smtp)
                smtpserver.Port = porta
                smtpserver.EnableSsl = ssl
                smtpserver.Credentials = New System.Net.NetworkCredential(user, pass)
                ' Only failures of Send reach this Catch, and the form stays open so Yes can be
                ' tried again. Finally releases the client and the message in either case.
                Try
                    smtpserver.Send(message)
                    MsgBox("La mail è stata inviata correttamente!")
                    Me.Close()
                Catch ex As Exception
                    MsgBox("Errore durante l'invio della mail: " & ex.Message)
                Finally
                    smtpserver.Dispose()
                    message.Dispose()
                End Try

            End If
        Catch ex As Exception
            ' Four log lines are written: a separator, the message, the stack trace with spaces
            ' stripped, and a separator. A fresh gestione_errore then shows the same message and
            ' trace.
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

    Private Sub label5_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
End Class

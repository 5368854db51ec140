Imports System.Net.Mail
Imports System.Text
''' <summary>
''' Support form that derives a temporary service password from an installation ID and the current
''' date, shows it, and can email it to the user.
''' </summary>
Public Class genera_password_provvisoria

    Private Sub generapasswordprovvisoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fixed form size, then the title is centred and the close button pinned 6 pixels from the
        ' right edge; day and year are prefilled here, while the month is always read from the
        ' clock when the password is built.
        Me.Size = New Size(610, 309)
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        bt_chiudi.Left = bt_chiudi.Parent.Width - 6 - bt_chiudi.Width
        bt_chiudi.Top = bt_chiudi.Height - 5
        giorno.Text = Now.Day
        anno.Text = Now.Year

    End Sub

    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles KryptonButton1.Click

        ' The hash input is ID, day, two-digit month and year, so the same ID gives the same
        ' password all day and a new one the next day; Now.Day has no leading zero (day 5 gives
        ' "5") while "MM" gives two digits (month 3 gives "03"); editing the day or year boxes
        ' changes the result but the month cannot be overridden.
        Dim stringa_intera As String = loading.SHA1(loading.MD5(id_installazione.Text & giorno.Text & Now.ToString("MM") & anno.Text))
        ' Keeps the first 20 characters and then drops any hyphens, so the password can be shorter
        ' than 20 characters; the hash text must be at least 20 characters long.
        stringa_intera = stringa_intera.Substring(0, 20).Replace("-", "")
        pswgenerata.Text = stringa_intera

        ' Splitta la stringa in base al carattere "|"
        Dim valori As String() = id_installazione.Text.Split("|"c)

        ' Split never returns an empty array, so the last element always exists: "ABC|mario" gives
        ' "mario", and an ID without "|" is used whole as the user name.
        txt_nomeutente.Text = valori(valori.Length - 1)

        ' Only Yes goes on to send; No and Cancel leave the generated password shown and do
        ' nothing else.
        Dim risp As Integer = MsgBox("CONFERMI L'INVIO DELLA PASSWORD " & Chr(10) & Chr(10) & pswgenerata.Text & Chr(10) & Chr(10) & " A: " & email.Text & " ?", MsgBoxStyle.YesNoCancel)
        If risp = vbYes Then

            System.Threading.Thread.Sleep(0)
            Dim corpo As New StringBuilder()

            Dim my_mail As New MailMessage

            Dim mitt As String = "supporto@servizio-posta.example"
            Dim addr As String = email.Text ' indirizzo destinatario 
            ' Both flags are fixed here, so the receipt headers below are always added.
            Dim conferma As Boolean = True
            Dim conferma_visualizzazione As Integer = 1

            ' The HTML body is built in pieces, with the user name, day, password and full
            ' installation ID inserted as plain text.
            corpo.Append("<html>" _
            & "<head>" _
            & "<meta http-equiv='Content-Language' content='it'>" _
            & "</head>" _
            & "<body>")
            corpo.Append("<div align='center'>" _
            & "<table border='0' width='31%' cellspacing='0' cellpadding='0' height='363'>" _
            & "<tr>")
            corpo.Append("<td height='274'>" _
            & "<p style='margin-top: 0; margin-bottom: 0'><img border='0' src='http://www.sito-prodotto.example/images/logo_prodotto.png' width='916' height='274'>" _
            & "</td>" _
            & "</tr>" _
            & "<tr>")
            corpo.Append("<td>" _
            & "<p align='center' style='margin-top: 0; margin-bottom: 0'><font face='Consolas' size='2'><br><b>Come da te richiesto t'invio la password di servizio per poter effettuare il reset dell'account '")
            corpo.Append(txt_nomeutente.Text & "'.<center><p>" _
            & "<p>Se non dovessi avere il modulo login attivo puoi utilizzare la password per poterlo attivare.<br>" _
            & "<p>La password avrà validità dalle ore 00:00 di giorno ")
            corpo.Append(giorno.Text & " del mese in corso, fino alle 23 dello stesso.</p>" _
            & "<p align='center' style='margin-top: 0; margin-bottom: 0'>" _
            & "<p>")
            corpo.Append("<b>La password di servizio è funzionante solo dall'account da cui si e' richiesto il reset.<font color='#FF0000' face='Consolas'></center><p>" _
            & "<p>" _
            & "<p align='center' style='margin-top: 0; margin-bottom: 0'>Password di servizio : ")
            corpo.Append(stringa_intera & "</b></font>")
            corpo.Append("<p>" _
            & "<p align='center' style='margin-top: 0; margin-bottom: 0'>La password è valida solo per l'ID:<br><br>")
            corpo.Append(id_installazione.Text & "<br><br>" _
            & "<font FACE='Consolas' SIZE='2'><b>Download&nbsp;<a target='_blank' href='http://download.sito-prodotto.example/'>http://download.sito-prodotto.example</a></b>" _
            & "<p align='center' style='margin-top: 0; margin-bottom: 0'><b>Sito Web&nbsp;<a target='_blank' href='http://www.sito-prodotto.example/'>http://www.sito-prodotto.example</a></b></font>" _
            & "<p>" _
            & "<p>")
            corpo.Append("<br>")
            ' The privacy text comes from a shared helper and is placed inside the same table
            ' cell, before the closing tags.
            corpo.Append(loading.privacyemail())
            corpo.Append("</td>" _
            & "</tr>" _
            & "</table>" _
            & "</div>" _
            & "</body>" _
            & "</html>")

            If conferma = True Then
                ' Asks the recipient's mail client for a read receipt addressed to the sender.
                my_mail.Headers.Add("Disposition-Notification-To", mitt)
            End If
            If conferma_visualizzazione <> 0 Then
                my_mail.Headers.Add("Return-Receipt-To", mitt) 'CONFERMA
                ' Asks the server for delivery status notifications on both success and failure.
                my_mail.DeliveryNotificationOptions = DeliveryNotificationOptions.OnSuccess Or DeliveryNotificationOptions.OnFailure
            End If

            ' SMTP settings come from an INI-style file in the program folder: host, user and
            ' password are decrypted, while the SSL flag and port are parsed as plain text, so a
            ' missing or malformed value throws here, outside any Try.
            Dim File_di_inizializzazione As String = Application.StartupPath & "\System.invio.dll"
            Dim server As String
            Dim user As String
            Dim psw As String
            Dim enabletCsl As Boolean
            Dim porta_smtp As Integer

            server = contatta_programmatore.LeggiEDecryptIni(File_di_inizializzazione, "Credenziali", "smtp")
            user = contatta_programmatore.LeggiEDecryptIni(File_di_inizializzazione, "Credenziali", "User")
            psw = contatta_programmatore.LeggiEDecryptIni(File_di_inizializzazione, "Credenziali", "Psw")
            enabletCsl = Boolean.Parse(CStr(loading.leggi_ini(File_di_inizializzazione, "Credenziali", "EnableSsl")))
            porta_smtp = Integer.Parse(CStr(loading.leggi_ini(File_di_inizializzazione, "Credenziali", "porta")))


            ' Impostazione mittente e destinatario
            Try
                ' An invalid sender or recipient address is caught here, reported, and the message
                ' disposed before leaving, so nothing is sent.
                my_mail.From = New MailAddress(mitt)
                my_mail.To.Add(addr)
            Catch ex As Exception
                MsgBox("Errore durante l'invio della mail: " & ex.Message)
                my_mail.Dispose()
                Exit Sub
            End Try

            ' Impostazione titolo e messaggio mail
            my_mail.Subject = "Reset password di Fennevia - Document Management"
            my_mail.Priority = MailPriority.High
            my_mail.IsBodyHtml = True
            my_mail.Body = corpo.ToString


            ' Oggetto che andrà ad inviare la mail
            Dim email_client As New SmtpClient(server)

            ' Connessione all'account 
            email_client.Port = porta_smtp
            email_client.EnableSsl = enabletCsl

            ' Connessione all'account 
            email_client.Credentials = New System.Net.NetworkCredential(user, psw)


            ' Impostazione della gestione degli errori
            Try
                ' INVIO DELLA FATIDICA E-MAIL!
                email_client.Send(my_mail)
                ' Reached only if Send returns without throwing.
                MsgBox("La mail è stata inviata correttamente!")
            Catch ex As Exception
                MsgBox("Errore durante l'invio della mail: " & ex.Message)
            Finally
                ' Finally disposes the client and the message whether sending succeeded or failed.
                email_client.Dispose()
                my_mail.Dispose()
            End Try
        End If
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' Same derivation and user-name extraction as the send button, without the confirmation or
        ' email, so the password can be previewed.
        Dim stringa_intera As String = loading.SHA1(loading.MD5(id_installazione.Text & giorno.Text & Now.ToString("MM") & anno.Text))
        stringa_intera = stringa_intera.Substring(0, 20).Replace("-", "")
        pswgenerata.Text = stringa_intera

        ' Splitta la stringa in base al carattere "|"
        Dim valori As String() = id_installazione.Text.Split("|"c)

        txt_nomeutente.Text = valori(valori.Length - 1)
    End Sub

    ''' <summary>
    ''' Closes the form without sending anything.
    ''' </summary>
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click

        Me.Close()
    End Sub
End Class

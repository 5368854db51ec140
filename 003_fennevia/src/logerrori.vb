' Lets the user send the application's error.log by email. On load, the form takes the sender from
' loading's email field, points the attachment at error.log in the startup folder, shows the
' file's size and applies lighter versions of loading's colours. Button1 checks the lengths of the
' sender and name fields, records the send, builds an HTML body, and sends the message with the
' SMTP settings held in loading's text boxes. Any exception along the way is logged and shown in
' gestione_errore.
Imports System.Net.Mail
Imports Microsoft.Office.Interop

Public Class logerrori
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub logerrori_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        ' Setting TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False

        Me.Icon = principale.Icon
        loading.Pausa(0)
        ' Adds 35 to each of loading's base components to get a lighter shade, so 100,150,200
        ' becomes 135,185,235. Each base component must be at most 220, because FromArgb accepts
        ' only 0–255.
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Button1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        Me.email.Text = loading.txt_email.Text
        allegato.Text = Application.StartupPath & "\error.log"
        ' error.log must exist here, because reading Length on a missing file throws and this
        ' handler has no Try.
        Dim infofile As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(allegato.Text)
        dimensionifile.Text = loading.ritornadimensione(infofile.Length, 1)


        Me.sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent. For example, a 400-wide parent and a
        ' 120-wide label give Left = 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White

    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try

            ' Only the length is checked, so the sender needs at least 5 characters. A malformed
            ' address still makes MailAddress throw later, and the outer Catch handles that.
            If Len(email.Text) <= 4 Then

                ' Disposing the default instance first makes My.Forms create a fresh msg_show, so
                ' this dialog starts from a clean state.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Errore nel campo 'Mittente'"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub

            End If

            ' The name needs at least 7 characters.
            If Len(nome.Text) <= 6 Then

                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Errore nel campo 'Nome e Cognome'"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub

            End If

            attendere.Show()
            loading.Pausa(4000)
            loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Log inviati al programmatore ", True)
            loading.Pausa(4000)

            Dim body As New System.Text.StringBuilder("Ecco in allegato i log di errori di fennevia")
            Dim newMail As New MailMessage
            Dim soggetto As String = "Log di errori"
            Dim file_allegato As String = allegato.Text
            Dim id_email As String = email.Text
            Dim sendto As String = "segnalazioni@programmatore.example"
            body.Append("<br>")
            body.Append("<br>Nome e Cognome: " & nome.Text)
            body.Append("<br>")
            body.Append("<br> E-mail: " & email.Text)
            body.Append("<br>")
            body.Append("<br> Errore rilevato: " & testo.Text)
            body.Append("<br>")
            body.Append("<br> Id installazione: " & principale.id_installazione)

            body.Append(loading.privacyemail())

            Dim From As New System.Net.Mail.MailAddress(id_email)

            ' Opening the attachment reads error.log, so a missing file throws here into the outer
            ' Catch.
            Dim data As New Net.Mail.Attachment(file_allegato)
            Try

            newMail.To.Add(sendto)
            newMail.From = From
            newMail.Subject = soggetto & ""
            newMail.Priority = System.Net.Mail.MailPriority.High
            newMail.IsBodyHtml = True
            newMail.Body = body.ToString

            If file_allegato <> "" Then
                newMail.Attachments.Add(data)
            End If


            Threading.Thread.Sleep(0)
            ' ########   Creo oggetto e lo imposto
            Using SmtpServer As New SmtpClient(loading.smtp.Text) With {.Port = CInt(loading.smtp_porta.Text), .EnableSsl = CBool(loading.smtp_EnableSsl.Text)}
            Threading.Thread.Sleep(0)
            ' The host, port, SSL flag and these credentials all come from loading's text boxes. A
            ' non-numeric port or non-boolean SSL text makes CInt or CBool throw.
            SmtpServer.Credentials = New System.Net.NetworkCredential(loading.smtp_user.Text, loading.smtp_psw.Text)
            Threading.Thread.Sleep(0)
            SmtpServer.Send(newMail)
            End Using
            Finally
                ' Runs whether Send succeeds or fails, and releases the attachment's handle on
                ' error.log.
                data.Dispose()
                newMail.Dispose()
            End Try
            Threading.Thread.Sleep(0)


            attendere.Close()

            principale.operazioneconclusa()

            Me.Dispose()
            Me.Close()

        Catch ex As Exception

            ' On any failure, the wait form is closed and the error is logged between two marker
            ' lines before it is shown to the user.
            attendere.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' Replace removes every space, so "at Foo.Bar()" is logged as "atFoo.Bar()".
            loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing first gives a fresh default instance before its text boxes are filled.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()


        End Try
    End Sub

End Class

Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text
Imports ADODB
''' <summary>
''' Lets the user activate a multi-licence by typing an activation code that must match the
''' installation id shown in id_inst; on a match it stores the code in the database, emails a notice
''' and restarts the program.
''' </summary>
Public Class multilicenza
    Private Sub multilicenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost on and then off brings the form to the front once without keeping it
        ' above other windows afterwards.
        Me.TopMost = True
        Me.TopMost = False

        Me.Icon = principale.Icon

        ' The three loading colour components are shared with the other forms, so this panel
        ' matches the program's theme.
        Panel2.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        ' The hover and top-bar colours are the theme colour lightened by 35 on each channel, so
        ' 100,150,200 becomes 135,185,235. Color.FromArgb rejects any channel above 255, so every
        ' base component must stay at or below 220.
        bt_ok.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title inside its parent: a parent 400 wide with a title 120
        ' wide gives Left = 200 - 60 = 140. The font is set first because it can change the
        ' label's size.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Builds an HTML notice about the activation and sends it by SMTP to the support address,
    ''' using the server, port, SSL flag and credentials typed into the loading form. Every failure
    ''' is caught here, so callers never see an exception from this method.
    ''' </summary>
    Private Sub inviomail(stringa As String)
        Try
            Dim logfile As New StringBuilder("")
            Using mailMsg As New System.Net.Mail.MailMessage


            ' devo prendere il file di log e inviarlo all' assistenza altrimenti mi diventa complicato
            Dim file_log As String = "error.log"
            Dim percorso_log As String = Application.StartupPath & "\error.log"


            Dim Vary As Object = Split(My.User.Name, "\")
            Dim autore As String = loading.txt_email.Text
            Dim email_invio As String = "supporto@softwarehouse.example"
            ' Creo la stringa che sarà il corpo della mail in formato html
            logfile.Append("<html>" +
                                "<head>" +
                                    "<meta http-equiv='Content-Language' content='it'>" +
                                "</head>" +
                                "<body>" +
                                     "<div align='center'>" +
                                        "<table border='0' width='31%' cellspacing='0' cellpadding='0' height='363'>" +
                                            "<tr>" +
                                                "<td height='274'>" +
                                                    "<p style='margin-top: 0; margin-bottom: 0'>" +
                                                     "<img border='0' src='http://www.softwarehouse.example/images/logo.png' width='916' height='274'>" +
                                                    "</td>" +
                                            "</tr>" +
                                            "<tr>" +
                                                "<td>" +
                                                "<p align='center' style='margin-top: 0; margin-bottom: 0'><font face='Consolas' size='2'><b>Un utente ha appena attivato una MultiLicenza Fennevia." +
                                                "</b></font></p>" +
                                                                    "<p align='center' style='margin-top: 0; margin-bottom: 0'>&nbsp;</p>" +
                                                                    "<p align='center' style='margin-top: 0; margin-bottom: 0'>")
            logfile.Append("<br>")
            logfile.Append("<br>**************************")
            logfile.Append("<br> Nome Pc: " & My.Computer.Name)
            logfile.Append("<br> Nome Utente: " & Vary(1))
            logfile.Append("<br>**************************")
            ' The version comes from the running executable's file version resource, not from a
            ' setting.
            logfile.Append("<br> Versione Fennevia: " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            logfile.Append("<br>**************************")
            logfile.Append("<br>Attivazione multilicenza con id ")
            ' The installation id in the body is the value on this form, while the subject uses
            ' loading.id_installazione.
            logfile.Append("<br>" & id_inst.Text)
            logfile.Append("<br> Documenti Totali: " & principale.tot_documenti.Text & ")")
            logfile.Append("<br>**************************")
            logfile.Append("</b></td>" +
                                            "</tr>" +
                                        "</table>" +
                                     "</div>" +
                                "</body>" +
                            "</html>")

            ' MailAddress throws FormatException when the address typed in loading.txt_email is
            ' malformed; the second Catch handles that case.
            Dim fromaddress As New System.Net.Mail.MailAddress(autore)
            mailMsg.To.Add(email_invio)
            mailMsg.From = fromaddress
            mailMsg.Subject = "Attivazione multilicenza con id: " & loading.id_installazione
            mailMsg.Priority = System.Net.Mail.MailPriority.High
            mailMsg.IsBodyHtml = True
            mailMsg.Body = logfile.ToString
            Threading.Thread.Sleep(0)
            Using smtp As New System.Net.Mail.SmtpClient(loading.smtp.Text)
            ' Port and EnableSsl are assigned from text through VB's implicit conversion, so the
            ' fields must hold a number and a Boolean word such as True. Any other text throws and
            ' reaches the general Catch.
            smtp.Port = loading.smtp_porta.Text
            smtp.EnableSsl = loading.smtp_EnableSsl.Text
            Threading.Thread.Sleep(0)
            smtp.Credentials = New System.Net.NetworkCredential(loading.smtp_user.Text, loading.smtp_psw.Text)
            Threading.Thread.Sleep(0)

            smtp.Send(mailMsg)
            End Using
            End Using

            'gestione errori dell' invio email

        Catch ex As System.Net.Mail.SmtpFailedRecipientsException

            ' This Catch must come before the SmtpException one because
            ' SmtpFailedRecipientsException derives from it. Otherwise the general SMTP handler
            ' would take these errors.
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            ' Disposing the default form instance makes VB create a fresh one on the next access,
            ' so the dialog never shows text from an earlier error.
            gestione_errore.Dispose()

            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        Catch ex As FormatException
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            gestione_errore.Dispose()

            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        Catch ex As System.Net.Mail.SmtpException
            attendere.Close()

            ' A message containing "invalid domain" is treated as a bad sender address and gets a
            ' short user message with nothing written to the log. Every other SMTP error is logged
            ' and shown in full.
            If ex.Message.ToString.Contains("invalid domain") = True Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'email del mittente non risulta valida"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            Else
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                attendere.Close()
                gestione_errore.Dispose()

                gestione_errore.testo.Text = ex.Message.ToString
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
        Catch ex As Exception
            attendere.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            gestione_errore.Dispose()

            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Checks the code typed by the user and, on a match, saves it and restarts the program. On a
    ''' mismatch it only logs and shows a message.
    ''' </summary>
    Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click
        Dim codice_inserito As Object
        ' The expected code is derived, not stored: the installation id passes through loading.MD5
        ' and then loading.SHA1. The typed code has every space stripped before comparing, so a
        ' code entered in spaced groups still matches.
        codice_inserito = loading.MD5(id_inst.Text)
        codice_inserito = loading.SHA1(codice_inserito)
        If codice_inserito = codice_attivazione.Text.Replace(" ", "").Trim Then
            Dim conn As Connection = New ConnectionClass()
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim rs As Recordset = New RecordsetClass()
            Try
                ' A keyset cursor with optimistic locking is opened because AddNew and Update need
                ' an updatable recordset. A forward-only, read-only cursor would reject the
                ' insert.
                rs.Open("Select * From attivazione", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                rs.AddNew()

                rs.Fields("codiceattivazione").Value = codice_attivazione.Text.Replace(" ", "").Trim

                ' After Update the activation row is committed, and both the recordset and the
                ' connection are closed before the email is attempted.
                rs.Update()
                rs.Close()
                conn.Close()
                ' inserita attivazione considero Fennevia attivato a prescindere dal controllo mail sul invio
                Try
                    ' The email runs only after the row is saved, so a send failure never undoes
                    ' the activation. The empty Catch keeps any stray error from reaching the
                    ' outer handler, which would report the activation as failed.
                    inviomail("")

                Catch ex As Exception

                End Try

                msg_show.Dispose()
                msg_show.titolo.Text = "Congratulazioni."
                msg_show.testo.Text = "Attivazione conclusa correttamente"
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Software in multilicenza attivato correttamente ", True)
                ' tutto ok
                principale.controllochiusura = "saltacontrollo"
                Application.Restart()
            Catch ex As Exception
                ' ADODB states are bit flags, so the open bit is tested with And. CancelUpdate is
                ' needed only while an AddNew is still pending, and the objects are closed here
                ' because the success path never reached its own Close calls.
                If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then
                    If rs.EditMode <> EditModeEnum.adEditNone Then rs.CancelUpdate()
                    rs.Close()
                End If
                If (conn.State And ObjectStateEnum.adStateOpen) <> 0 Then conn.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()

                gestione_errore.testo.Text = ex.Message.ToString
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End Try
        Else
            ' A wrong code is only logged and reported, with no database write. The user can
            ' correct the code and press the button again.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Codice di attivazione non valido ", True)
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Il codice d' attivazione inserito non è valido!! Ricontrollare i campi e ripetere la procedura"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        End If
    End Sub

End Class

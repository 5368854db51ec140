''' <summary>
''' Offers maintenance actions for the installation from a small fixed-size window: resetting the
''' settings file, dropping the two change-log tables, filling empty fields in the doc table,
''' opening the temporary-password form, mailing a copy of the database, and compacting the archive.
''' Each button handler works on its own and shares only state held by the loading and principale
''' forms: the connection string, database and backup paths, SMTP settings, current user and
''' installation id. Shared dialogs such as msg_show and gestione_errore are disposed before use, so
''' the default instance is rebuilt before its labels are filled. Most actions end by restarting the
''' application or by launching an external helper that closes it.
''' </summary>
Public Class manutenzione

    Private Sub manutenzione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = New Size(615, 365)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost to True and then straight back to False brings the window in front of
        ' the others without leaving it pinned above them.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' The version suffix is stripped before it is appended again, so reloading the form leaves
        ' one suffix rather than a growing chain of them.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        ' The sender address is copied from the loading form; the database-sending handler later
        ' uses it as the mail's From address and in the body.
        email.Text = loading.txt_email.Text

        ' btn chiudi finestra
        bt_chiudi.Left = bt_chiudi.Parent.Width - 6 - bt_chiudi.Width
        ' Places the close button 6 pixels in from its parent's right edge, with a top offset of
        ' its own height minus 5.
        bt_chiudi.Top = bt_chiudi.Height - 5
    End Sub
    Private Sub bt_chiudi_MouseHover(sender As Object, e As EventArgs) Handles bt_chiudi.MouseHover
        bt_chiudi.ForeColor = Color.Red
    End Sub
    Private Sub bt_chiudi_MouseLeave(sender As Object, e As EventArgs) Handles bt_chiudi.MouseLeave
        bt_chiudi.ForeColor = Color.Black
    End Sub
    Private Sub bt_invio_Click(sender As Object, e As EventArgs) Handles reset.Click
        ' Writes default values back to impostazioni.ini in the startup folder; the three path
        ' keys get empty strings and the rest get fixed defaults, and nothing is read back to
        ' check the writes.
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Reset impostazioni - funzione al login", True)
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "avvioridotto", "si")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visualizza_add_in", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_inserisci", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_merge", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_sottocarpetta", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_split", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_backup_ftp", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "ricordopasswordstandard", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "file_max_consentiti", "60")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Backup", "autobackup", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Backup", "giornodibackup", "7")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Backup", "backup_da_salvare", "4")
        'patch 3.0.11
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Standard", "0")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Documenti", "")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Backup", "")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Database", "")

        ' Disposing the default instance first means the next access creates a fresh form, so no
        ' buttons or text are left over from an earlier use.
        msg_show.Dispose()
        msg_show.titolo.Text = "Reset."
        msg_show.testo.Text = "Reset delle impostazioni effettuato correttamente"
        msg_show.icona = "esclamativo"
        msg_show.ShowDialog()
        ' Restarts only after the modal dialog is closed, so the new process reads the freshly
        ' written defaults.
        Application.Restart()
    End Sub
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' Drops doc_logmodifiche and allegati_logmodifiche with an OleDb connection built from the
        ' shared connection string.
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Cancella tabella LOG", True)
        Dim conn As String
        Dim cn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        conn = loading.stringa_connect_db
        cn = New OleDb.OleDbConnection(conn)
        cn.Close()
        cn.Open()
        cmd = New OleDb.OleDbCommand()
        cmd.Connection = cn
        ' Each DROP runs in its own empty Try, so a failure on the first table, for instance
        ' because it is already gone, neither stops the second nor reaches the user.
        Try
            cmd.CommandText = "DROP TABLE doc_logmodifiche"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            cmd.CommandText = "DROP TABLE allegati_logmodifiche"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cn.Close()
        ' The program in principale.filechiusura is launched with the argument "riavvia" only when
        ' that file exists; otherwise the handler ends with no restart.
        If System.IO.File.Exists(principale.filechiusura) = True Then
            Process.Start(principale.filechiusura, "riavvia")
        End If
    End Sub
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Try
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Verifica id fascicolo - funzione al login", True)
            Dim id_errati_doc
            Dim id_errati_all
            Dim id_errati_visuaizza
            Dim id_errati_giorni
            attendere.Show()
            ' An ADODB keyset cursor with optimistic locking lets each row of doc be edited in
            ' place and saved with Update while the loop walks the table.
            Dim connection As New ADODB.Connection
            Dim recordset As New ADODB.Recordset
            connection.ConnectionString = loading.stringa_connect_db
            connection.Open()
            Dim comando As String
            comando = "Select * From doc"
            recordset.Open(comando, connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not recordset.EOF
                ' A null field yields an empty string from ToString, so both null and empty values
                ' are caught; the first three fields default to 0 and giorni_promemoria to 4.
                If recordset.Fields("id_fascicolo").Value.ToString = "" Then
                    recordset.Fields("id_fascicolo").Value = 0
                    recordset.Update()
                    ' The collectors are untyped and start as Nothing, so concatenation builds a
                    ' list of row ids; for example rows 5 and 9 give " ID : 5 /  ID : 9 / ".
                    id_errati_doc += " ID : " & recordset.Fields("id").Value & " / "
                End If
                If recordset.Fields("id_associato").Value.ToString = "" Then
                    recordset.Fields("id_associato").Value = 0
                    recordset.Update()
                    id_errati_all += " ID : " & recordset.Fields("id").Value & " / "
                End If
                If recordset.Fields("visualizza").Value.ToString = "" Then
                    recordset.Fields("visualizza").Value = 0
                    recordset.Update()
                    id_errati_visuaizza += " ID : " & recordset.Fields("id").Value & " / "
                End If
                If recordset.Fields("giorni_promemoria").Value.ToString = "" Then
                    recordset.Fields("giorni_promemoria").Value = 4
                    recordset.Update()
                    id_errati_giorni += " ID : " & recordset.Fields("id").Value & " / "
                End If
                recordset.MoveNext()
            Loop
            recordset.Close()
            connection.Close()
            loading.Pausa(900000)
            ' A collector that got no ids has length 0 and is set to 0, so the message shows "0"
            ' for that check instead of an empty gap.
            If Len(id_errati_doc) < 1 Then id_errati_doc = 0
            If Len(id_errati_all) < 1 Then id_errati_all = 0
            If Len(id_errati_visuaizza) < 1 Then id_errati_visuaizza = 0
            If Len(id_errati_giorni) < 1 Then id_errati_giorni = 0
            msg_show.Dispose()
            msg_show.titolo.Text = "Verifica la correttezza degli ID"
            msg_show.testo.Text = "ID dei fascicoli verificati e corretti. -Errori: " & id_errati_doc
            msg_show.testo.Text += vbLf & "ID delle sottocarpette. - Errori:  " & id_errati_all
            msg_show.testo.Text += vbLf & "ID visualizza.  -  Errori: " & id_errati_visuaizza
            msg_show.testo.Text += vbLf & "Giorni promemoria.  -  Errori: " & id_errati_giorni
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            attendere.Close()
        End Try
        Application.Restart()
    End Sub
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        ' Disposing first means a fresh instance of the temporary-password form opens each time.
        psw_provvisoria.Dispose()
        psw_provvisoria.Show()
    End Sub

    Private Sub ButtonX4_Click(sender As Object, e As EventArgs) Handles ButtonX4.Click
        Try
            attendere.Show()
            loading.Pausa(4000)
            Dim uscita = False
            ' Each loop kills the first matching process, waits 300 ms and queries again, stopping
            ' only when the lookup returns none; the second and third lookups also pass the local
            ' computer name.
            Do Until uscita = True
                Dim procs() As Process = ProcessiPerNome("evento")
                If procs.Length > 0 Then
                    procs(0).Kill()
                    Threading.Thread.Sleep(300)
                    uscita = False
                Else
                    uscita = True
                End If
            Loop
            uscita = False
            Do Until uscita = True
                Dim procs() As Process = ProcessiPerNome("admin", My.Computer.Name)
                If procs.Length > 0 Then
                    procs(0).Kill()
                    Threading.Thread.Sleep(300)
                    uscita = False
                Else
                    uscita = True
                End If
            Loop
            uscita = False
            Do Until uscita = True
                Dim procs() As Process = ProcessiPerNome("fennevia_serv_autobackup", My.Computer.Name)
                If procs.Length > 0 Then
                    procs(0).Kill()
                    Threading.Thread.Sleep(300)
                    uscita = False
                Else
                    uscita = True
                End If
            Loop
            Dim file As String
            ' The database is copied to its own path plus ".bk"; an existing copy is deleted first
            ' because File.Copy without the overwrite flag throws when the target exists.
            file = loading.percorsodatabase.Text
            file += ".bk"
            If System.IO.File.Exists(file) = True Then
                System.IO.File.Delete(file)
            End If
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Invia al programmatore fennevia.dan ", True)
            loading.Pausa(900)
            System.IO.File.Copy(loading.percorsodatabase.Text, file)
            ' Polls until the copy is visible on disk before it is attached.
            Do While Not System.IO.File.Exists(file) = True
                loading.Pausa(900)
            Loop
            Dim email_allegati As String = file
            ' The second attachment is error.log in the startup folder unless
            ' backup_prima_update.bak exists in the backup folder, in which case that file is sent
            ' instead.
            Dim logfile As String = Application.StartupPath + "\error.log"
            If System.IO.File.Exists(loading.percorsoback.Text + "\backup_prima_update.bak") = True Then
                logfile = loading.percorsoback.Text + "\backup_prima_update.bak"
            End If

            System.Threading.Thread.Sleep(0)
            Dim sb As New System.Text.StringBuilder("<html><head><meta http-equiv='Content-Language' content='it'></head><p align='center'>&nbsp;</p><div align='center'><table border='0' width='45%' cellspacing='0' cellpadding='0'><tr>")
            sb.Append("<td><p style='margin-top: 0; margin-bottom: 0'><img width='916' height='274' id='_x0000_i1025' src='http://www.docsoftware.example/images/logo.png' border='0'></td></tr><tr><td><p style='margin-top: 0; margin-bottom: 0'>&nbsp;</p>")
            sb.Append("<p style='margin-top: 0; margin-bottom: 0'>")
            ' The optional text above the details, and its rule line, are added only when the
            ' configured text is at least 4 characters long; the same test guards the text below
            ' the details.
            If Len(loading.emailtestosopra) >= 4 Then
                sb.Append("<b>" & loading.emailtestosopra & "</b>")
            End If
            If Len(loading.emailtestosopra) >= 4 Then
                sb.Append("<hr align='left' size='1' width='100' color='#C0C0C0' noshade><br>")
            End If
            sb.Append("<br><font size='1'> ID d'installazione: " & principale.id_installazione)
            ' The password-reset line is the installation id and the current user name joined by
            ' "||".
            sb.Append("<br> ID Reset Password: " & principale.id_installazione & "||" & principale.label_txt_user.Text)
            sb.Append("<br> Percorso Installazione: " & Application.StartupPath)
            sb.Append("<br> Utente: " & principale.label_txt_user.Text)
            sb.Append("<br> Versione: " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            sb.Append("<br> Email: " & email.Text)
            sb.Append("<br> Licenza: " & principale.testoattivazione)
            sb.Append("</font>")
            sb.Append("<br><br>")
            sb.Append("L'utente ha inviato una copia del database per la manutenzione.")
            If Len(loading.emailtestosotto) >= 4 Then
                sb.Append("<br><br>")
            End If
            If Len(loading.emailtestosotto) >= 4 Then
                sb.Append("<hr align='left' size='1' width='300' color='red' noshade>")
            End If
            If Len(loading.emailtestosotto) >= 4 Then
                sb.Append("<br>")
            End If
            If Len(loading.emailtestosotto) >= 4 Then
                sb.Append(loading.emailtestosotto)
            End If
            sb.Append("<br><br>")
            sb.Append("<font size='1'>Software utilizzato : <a target='_blank' href='https://www.docsoftware.example'>Fennevia Software Documentale</a></font>")
            sb.Append(loading.privacyemail)

            sb.Append("</td></tr></table></div></html>")

            Dim SmtpServer As New Net.Mail.SmtpClient()
            Dim mail As New Net.Mail.MailMessage()
            SmtpServer.UseDefaultCredentials = False
            SmtpServer.Credentials = New Net.NetworkCredential(loading.smtp_user.Text, loading.smtp_psw.Text)
            SmtpServer.Host = loading.smtp.Text
            ' EnableSsl and Port are converted implicitly from textbox text, so those settings
            ' must hold values that convert to a Boolean and an integer, or the general handler
            ' below reports the conversion error.
            SmtpServer.EnableSsl = loading.smtp_EnableSsl.Text
            SmtpServer.Port = loading.smtp_porta.Text
            mail = New Net.Mail.MailMessage
            mail.From = New Net.Mail.MailAddress(email.Text)
            ' The recipient is a single fixed address; the sender is the address copied into this
            ' form when it loaded.
            mail.To.Add("contattami@docsoftware.example")
            ' email_allegati and logfile are always non-empty at this point, so both attachments
            ' are added, and creating one throws if its file is missing.
            If email_allegati <> "" Then
                Dim allega As New Net.Mail.Attachment(email_allegati)
                mail.Attachments.Add(allega)
            End If
            If logfile <> "" Then
                Dim allega As New Net.Mail.Attachment(logfile)
                mail.Attachments.Add(allega)
            End If

            loading.Alert("Invio Database.", "Invio in corso ( " & visualizza.restituiscidimensionefile(file) & " ).", frmAlert.alertTypeEnum.Info)
            loading.Pausa(90)
            ' The installation id is appended to the subject so each mailed copy can be told
            ' apart.
            mail.Subject = "Copia di Fennevia.Dan da parte di un utente." & principale.id_installazione
            mail.IsBodyHtml = True
            mail.Body = sb.ToString
            SmtpServer.Send(mail)
            mail.Dispose()
            msg_show.Dispose()
            msg_show.titolo.Text = "Invio di Fennevia.Dan"
            msg_show.testo.Text = "Fennevia.dan e error.log sono stati inviati correttamente al programmatore."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()

        Catch ex As Net.Mail.SmtpException
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' An SMTP error whose message contains "invalid domain" only asks the user to check
            ' the addresses and leaves at once; any other SMTP error opens the detailed error form
            ' with the stack trace, spaces removed.
            If ex.Message.Contains("invalid domain") Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Verificare le email e riprovare."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            Else
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
        ' Closes the waiting form after success or after either error form; the early exit above
        ' has already closed it.
        attendere.Close()
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub

    Private Sub ButtonX5_Click(sender As Object, e As EventArgs) Handles ButtonX5.Click
        msg_show.Dispose()
        msg_show.titolo.Text = "Compatta il database."
        msg_show.testo.Text = "Sicuro di voler effettuare la compattazione degli archivi?"
        msg_show.icona = "interrogativo"
        msg_show.bt_Si.Visible = True
        msg_show.bt_no.Visible = True
        msg_show.bt_annulla.Visible = True
        msg_show.bt_annulla.Enabled = True
        msg_show.bt_ok.Visible = False
        msg_show.ShowDialog()
        ' The handler goes on only when si equals 1, so answering no or cancelling the dialog
        ' leaves nothing changed.
        If msg_show.no = 1 Then
            Exit Sub
        End If
        If msg_show.si <> 1 Then
            Exit Sub
        End If
        'COMPATTAZIONE DB
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Compattazione Database ", True)
        ' compatta.exe is started and not awaited; after setting controllochiusura to
        ' "saltacontrollo" and pausing, chiusura_programma.exe is launched, and only that second
        ' launch has its errors caught and logged.
        Process.Start(IO.Path.Combine(Application.StartupPath, "compatta.exe"))
        Try
            principale.controllochiusura = "saltacontrollo"
            loading.Pausa(9000)
            Process.Start(IO.Path.Combine(Application.StartupPath, "chiusura_programma.exe"))
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
End Class

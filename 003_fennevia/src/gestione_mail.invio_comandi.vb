' Handles the email form's actions: sending a document by SMTP, recording each sent message, and
' managing the sent-mail list and the attachment list. Sending reads the document's row from the
' doc table and builds an HTML body from it, the attachment list and the message box. It then
' sends the mail with files loaded from the document folder and inserts a row into send_mail. The
' connection string, SMTP settings, colours and logging come from members of loading, and the
' logged user comes from principale. The message, error, preview and address-book dialogs are
' disposed before each use so every showing starts from a fresh form, and the message box keeps a
' gray placeholder that is cleared on entry and restored on leave.
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Net.NetworkInformation
Imports ADODB
Imports DevComponents.DotNetBar
Imports System.Web

Partial Public Class gestione_mail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the sender and recipient, sends the mail, records it in send_mail and closes the
    ''' form. The minimum length of 4 is only a length check: address format is left to MailAddress
    ''' and To.Add, which throw on malformed input.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles invio_bt.Click
        Try
            MessageBoxEx.EnableGlass = False
            Dim numero_protocollo As String
            Dim oggetto_protocollo As String
            Dim iddidoc As Integer
            ' A sender of 3 characters or fewer, such as "a@b", stops here before the wait dialog
            ' opens or the database is touched.
            If Len(mittente.Text) < 4 Then
                ' Disposing the default instance makes the next reference to msg_show create a new
                ' form, so the title, text and icon from an earlier showing do not carry over.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Verifica la correttenza del campo Mittente"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            ' Same length rule for the recipient, checked only after the sender passes.
            If Len(destinatario.Text) < 4 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Verifica la correttenza del campo Destinatario"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If



            ' The wait dialog stays open until one of the attendere.Close calls in the error
            ' handlers, or the one in the Finally after the send_mail insert.
            attendere.Show()
            loading.Pausa(4000)

            Try
                numero_protocollo = ""
                oggetto_protocollo = ""
                Dim data_ora_inserimento As String = ""

                'OTTENGO  DATI DOC
                Try
                    ' Reads the protocol number, title and insertion time of the document whose id
                    ' equals iddi. If any step fails, the empty catch leaves the three strings
                    ' empty and iddidoc at 0, and the mail is still built with those values.
                    Dim cn As Connection = New Connection()
                    cn.ConnectionString = loading.stringa_connect_db
                    cn.Open()
                    Try

                    Dim rs As Recordset = New Recordset()
                    rs.Open("Select * From doc where id =" & iddi, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    ' Number and year are joined with a slash, so field values 15 and 7 give
                    ' "15/7".
                    numero_protocollo = rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString
                    ' The id text is converted back to Integer on assignment.
                    iddidoc = rs("id").Value.ToString
                    oggetto_protocollo = rs("descrizione").Value.ToString
                    data_ora_inserimento = rs("data_inserimento").Value.ToString

                    rs.Close()
                    Finally
                        ' Closed in Finally so the connection is released even when a field read
                        ' throws.
                        cn.Close()
                    End Try
                Catch ex As Exception

                End Try


                ' The body is assembled in this order: optional upper text, document details, one
                ' line per attachment, the user's message, optional lower text, the software link,
                ' then the privacy text.
                Dim strHTMLBody As New StringBuilder

                If Not String.IsNullOrEmpty(loading.emailtestosopra()) Then
                    ' The upper text is HTML-encoded, shown in bold and followed by a short gray
                    ' rule.
                    strHTMLBody.Append("<b>").Append(HttpUtility.HtmlEncode(loading.emailtestosopra())).Append("</b>")
                    strHTMLBody.Append("<hr align='left' size='1' width='100' color='#C0C0C0' noshade>")
                    strHTMLBody.Append("<br>")
                End If

                ' Every document field is HTML-encoded, so characters such as < or & in a title
                ' appear literally instead of being read as markup.
                strHTMLBody.Append("<font size='1'>Documento n.").Append(HttpUtility.HtmlEncode(iddidoc))
                strHTMLBody.Append(" con prot.").Append(HttpUtility.HtmlEncode(numero_protocollo)).Append("<br>")
                strHTMLBody.Append("Titolo del documento : ").Append(HttpUtility.HtmlEncode(oggetto_protocollo)).Append("<br>")
                strHTMLBody.Append("Data/Ora inserimento : ").Append(HttpUtility.HtmlEncode(data_ora_inserimento))
                strHTMLBody.Append(", data/ora invio email : ").Append(HttpUtility.HtmlEncode(Now.ToString)).Append("<br>")

                'allegati
                For i As Integer = 0 To lista_allegati.Items.Count - 1
                    ' Each attachment row reads three columns. Subitem 0 is the file name, which
                    ' is also used below to build the file path. Subitem 1 is shown in parentheses
                    ' and subitem 2 is shown as the MD5 value.
                    strHTMLBody.Append("File allegato -  Nome file : ").Append(HttpUtility.HtmlEncode(lista_allegati.Items.Item(i).SubItems(0).Text))
                    strHTMLBody.Append(" (").Append(HttpUtility.HtmlEncode(lista_allegati.Items.Item(i).SubItems(1).Text)).Append(") ")
                    strHTMLBody.Append("(MD5 : ").Append(HttpUtility.HtmlEncode(lista_allegati.Items.Item(i).SubItems(2).Text)).Append(")").Append("<br>")
                Next

                ' Closes the small-font block opened for the document details.
                strHTMLBody.Append("</font><br><br>")

                'Aggiungo il MIO DESCRIZIONE TESTO EMAIL
                Dim messagioemail As String = If(testo.Text = placeholderText AndAlso testo.ForeColor = Color.Gray, "", testo.Text)
                ' The placeholder counts as empty only while it is still gray, so text the user
                ' typed in black is sent even if it matches. Encoding comes first, then CrLf is
                ' replaced before Lf, so a CrLf break becomes a single <br>; in the opposite order
                ' a stray CR would remain.
                messagioemail = HttpUtility.HtmlEncode(messagioemail) _
           .Replace(ControlChars.CrLf, "<br>") _
           .Replace(ControlChars.Lf, "<br>")
                strHTMLBody.Append(messagioemail).Append("<br><br>")

                ' Unlike the upper text, the lower text is appended without encoding, so any
                ' markup it contains is rendered in the mail.
                If Not String.IsNullOrEmpty(loading.emailtestosotto()) Then
                    strHTMLBody.Append("<hr align='left' size='1' width='300' color='red' noshade>")
                    strHTMLBody.Append("<br>").Append(loading.emailtestosotto()).Append("<br><br>")
                End If

                ' Fixed footer link, placed after the lower text and before the privacy text.
                strHTMLBody.Append("<font size='1'>Software utilizzato : <a target='_blank' href='https://www.software-documentale.example'>Fennevia Software Documentale</a></font>")

                'AGGIUNGO PRIVACY PERSONALIZZATO
                strHTMLBody.Append(loading.privacyemail())

                ' Every SMTP setting is read from text controls on loading. Boolean.Parse and
                ' Integer.Parse throw on text such as "yes" or an empty port, and the general
                ' catch below reports that.
                Dim SmtpMail As New Mail.SmtpClient With {
                    .UseDefaultCredentials = False,
                    .Credentials = New System.Net.NetworkCredential(loading.smtp_user.Text,
                    loading.smtp_psw.Text),
                    .Host = loading.smtp.Text,
                    .EnableSsl = Boolean.Parse(loading.smtp_EnableSsl.Text),
                    .Port = Integer.Parse(loading.smtp_porta.Text)
                    }

                ' MailAddress throws FormatException on a malformed sender. The subject comes from
                ' txt_oggetto and the body is marked as HTML.
                Dim mymail As New System.Net.Mail.MailMessage With {
    .From = New Mail.MailAddress(mittente.Text),
    .Subject = txt_oggetto.Text,
    .IsBodyHtml = True,
    .Body = strHTMLBody.ToString
    }
                Try
                ' The recipient box text is added as one string; MailAddressCollection.Add also
                ' accepts several comma-separated addresses.
                mymail.To.Add(destinatario.Text)

                If lista_allegati.Items.Count > 0 Then
                    For i As Integer = 0 To lista_allegati.Items.Count - 1
                        Dim attachment As Mail.Attachment
                        ' Each file path is the document folder plus the listed name, e.g. folder
                        ' "archivio" and name "a.pdf" give "archivio\a.pdf". A missing file throws
                        ' here, before anything is sent.
                        attachment = New Mail.Attachment(loading.percorsodoc.Text & "\" & lista_allegati.Items.Item(i).SubItems(0).Text)
                        mymail.Attachments.Add(attachment)
                    Next
                End If
                SmtpMail.Send(mymail)
                Finally
                    ' Disposing the MailMessage also disposes its attachments, releasing the file
                    ' handles opened above whether or not Send succeeded.
                    mymail.Dispose()
                    SmtpMail.Dispose()
                End Try

            Catch ex As Mail.SmtpException
                ' SMTP failures close the wait dialog and write a four-line log block: separator,
                ' message, stack trace with spaces removed, separator. They then show an error and
                ' leave the method, so no send_mail row is written.
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

                ' A message containing "invalid domain" gets a short hint to check the addresses
                ' instead of the full error form.
                If ex.Message.Contains("invalid domain") = True Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "Verificare le email e riprovare."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                Else
                    ' Other SMTP errors show the message and the space-stripped stack trace in
                    ' gestione_errore.
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                ' Non-SMTP failures, such as a bad sender address, an unparsable SMTP setting or a
                ' missing attachment, are logged and shown the same way. Unlike the SMTP branch,
                ' this one does not leave the method, so execution continues to the send_mail
                ' insert below.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                attendere.Close()
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            Finally

            End Try

            'AGGIORNO RACCOLTA DELLE EMAIL INVIATE 
            Try
                ' Records the mail as a new row of send_mail. The table is opened by name so that
                ' AddNew and Update insert directly.
                Dim cn As Connection = New Connection()
                cn.ConnectionString = loading.stringa_connect_db
                cn.Open()
                Try

                Dim rs As Recordset = New Recordset()
                rs.Open("send_mail", cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                rs.AddNew()
                rs("email_mittente").Value = mittente.Text
                rs("email_destinatario").Value = destinatario.Text
                ' The row is linked to the document through iddi.
                rs("id_documento").Value = iddi


                ' The allegato column holds attachment names joined by "|" with a trailing
                ' separator, e.g. "a.pdf|b.pdf|", or an empty string when the list is empty. When
                ' the first item's text is exactly "temp\memo.pdf", it stores "Memo/id_" plus iddi
                ' instead, e.g. "Memo/id_42" for iddi 42.
                If lista_allegati.Items.Count = 0 OrElse Not lista_allegati.Items.Item(0).Text = "temp\memo.pdf" Then
                    Dim nomedicons As String = ""

                    If lista_allegati.Items.Count > 0 Then
                        For i As Integer = 0 To lista_allegati.Items.Count - 1
                            nomedicons &= lista_allegati.Items.Item(i).SubItems(0).Text & "|"
                        Next
                    End If

                    rs("allegato").Value = nomedicons

                Else
                    rs("allegato").Value = "Memo/id_" & iddi
                End If


                ' Same placeholder rule as the body: gray placeholder text is stored as an empty
                ' message.
                rs("messaggio").Value = If(testo.Text = placeholderText AndAlso testo.ForeColor = Color.Gray, "", testo.Text)
                rs("oggetto").Value = txt_oggetto.Text
                ' The send time is stored as formatted text, in day/month/year order with a
                ' 24-hour clock.
                rs("data").Value = Format(Now(), "dd/MM/yyyy HH:mm:ss")
                rs.Update()
                ' Logged only after Update succeeded.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Nuova e-mail inviata salvata " & "'" & mittente.Text & "' ", True)
                rs.Close()
                Finally
                    cn.Close()
                End Try
            Catch ex As Exception
                ' A failed insert is only logged, so the steps below still run and the form
                ' closes.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            Finally
                ' Runs whether or not the insert succeeded, so the wait dialog opened before
                ' sending is closed here.
                attendere.Close()
            End Try

            ' Reached after a completed send, or after a non-SMTP failure handled above. It
            ' notifies principale, logs the recipient and closes the form.
            principale.operazioneconclusa()
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  E-mail inviata " & "'" & destinatario.Text & "' ", True)
            Close()
        Catch ex As Exception
            ' Catches anything thrown outside the inner blocks, such as in the length checks or
            ' while showing the wait dialog.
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
    End Sub

    ''' <summary>
    ''' Sets page before ShowDialog, so the fresh rubrica_telefonica instance already holds
    ''' "inviomail" when it loads.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        rubrica_telefonica.Dispose()
        rubrica_telefonica.page = "inviomail"
        rubrica_telefonica.ShowDialog()
    End Sub


    Private Sub tabella_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabella.SelectedTabChanged
        ' Emails load only on switching to the tab at index 1, and only while controllocaricaemail
        ' equals 1; And evaluates both operands.
        If tabella.SelectedTabIndex = 1 And controllocaricaemail = 1 Then
            caricaemail()
        End If
    End Sub

    Private Sub mittente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mittente.KeyPress
        ' The sender, search and message boxes all pass key presses through the same
        ' loading.controllo_inserimento call, which receives the event args and can act on the
        ' key.
        loading.controllo_inserimento(e)
    End Sub


    Private Sub cerca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testodaricercare.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        ' The context menu with the delete command opens only on a right click, and only when the
        ' login form's user id reads "Programmatore".
        If login.txt_idutente.Text = "Programmatore" Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                ContextMenuStrip1.Show(Control.MousePosition.X, Control.MousePosition.Y)
            End If
        End If
    End Sub


    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' A left double click opens a fresh anteprima_email dialog.
            anteprima_email.Dispose()
            anteprima_email.ShowDialog()
        End If
    End Sub

    Private Sub EliminaIlDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaIlDocumentoToolStripMenuItem.Click
        MessageBoxEx.EnableGlass = False
        ' The confirmation shows subitems 2 and 1 of the selected row in bold. Subitem 4 holds the
        ' numeric send_mail id used below.
        If MessageBoxEx.Show("Sei sicuro di voler eliminare l' e-mail del <b>" & ListView1.SelectedItems(0).SubItems(2).Text & " - destinata a - " & ListView1.SelectedItems(0).SubItems(1).Text & "</b>", "Elimina l'email selezionata", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Try
                Dim cn As Connection = New Connection()
                cn.ConnectionString = loading.stringa_connect_db
                cn.Open()

                'LEGGO LA TABELLA SEND_MAIL E ELIMINO
                Dim rs As Recordset = New Recordset()
                ' CInt throws if subitem 4 is not numeric, which sends control to the catch before
                ' anything is deleted.
                rs.Open("Select * From send_mail where id = " & CInt(ListView1.SelectedItems(0).SubItems(4).Text), cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                ' Deletes only the current record, the one matched by id.
                rs.Delete(AffectEnum.adAffectCurrent)

                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Send E-MAIL :  E-Mail eliminata" & " ' " & CInt(ListView1.SelectedItems(0).SubItems(4).Text) & " - Mittente: " & ListView1.SelectedItems(0).SubItems(0).Text & " - Destinatario: " & ListView1.SelectedItems(0).SubItems(1).Text & " - Data/Ora : " & ListView1.SelectedItems(0).SubItems(2).Text & "'", True)

                rs.Close()
                cn.Close()

                ' The row leaves the list only after the database delete, logging and close have
                ' all succeeded, so a failure leaves the list and the table matching.
                ListView1.SelectedItems(0).Remove()
                principale.operazioneconclusa()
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

        End If
    End Sub

    Private Sub testo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testo.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Close()
    End Sub
    Private Sub testo_TextChanged(sender As Object, e As EventArgs) Handles testo.TextChanged

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub bt_cerca_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
        ' Searches with the current box text; pressing Enter in the box does the same.
        cercafile(testodaricercare.Text)
    End Sub

    Private Sub lista_allegati_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseDoubleClick
        Try
            ' Opens the selected attachment from the document folder. With nothing selected,
            ' SelectedItems(0) throws and the catch logs and shows the error.
            ApriIndirizzo(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems.Item(0).SubItems(0).Text)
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
    End Sub

    Private Sub lista_allegati_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lista_allegati.SelectedIndexChanged

    End Sub

    Private Sub ButtonX1_MouseHover(sender As Object, e As EventArgs) Handles ButtonX1.MouseHover
        ' Hover moves a side panel to the button's height, 8 pixels left of it, and tints it with
        ' the RGB triplet from loading; leaving resets it to Silver. The same pattern repeats for
        ' bt_cerca, bt_svuota, Button1 and Button2.
        SidePanel_button.Height = ButtonX1.Height
        SidePanel_button.Left = ButtonX1.Left - 8
        SidePanel_button.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub

    Private Sub ButtonX1_MouseLeave(sender As Object, e As EventArgs) Handles ButtonX1.MouseLeave
        SidePanel_button.BackColor = Color.Silver
    End Sub

    Private Sub bt_cerca_MouseHover(sender As Object, e As EventArgs) Handles bt_cerca.MouseHover
        Panel2.Height = bt_cerca.Height
        Panel2.Left = bt_cerca.Left - 8
        Panel2.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub

    Private Sub bt_cerca_MouseLeave(sender As Object, e As EventArgs) Handles bt_cerca.MouseLeave
        Panel2.BackColor = Color.Silver
    End Sub

    Private Sub cerca_KeyDown(sender As Object, e As KeyEventArgs) Handles testodaricercare.KeyDown
        ' Enter runs the same search as bt_cerca.
        If e.KeyValue = Keys.Enter Then
            cercafile(testodaricercare.Text)
        End If
    End Sub

    Private Sub cerca_TextChanged(sender As Object, e As EventArgs) Handles testodaricercare.TextChanged
        ' The reset button is visible only while the search box holds any text.
        If Len(testodaricercare.Text) > 0 Then
            bt_reset.Visible = True
        Else
            bt_reset.Visible = False
        End If
    End Sub

    Private Sub SidePanel_button_Paint(sender As Object, e As PaintEventArgs) Handles SidePanel_button.Paint

    End Sub

    Private Sub bt_svuota_Click(sender As Object, e As EventArgs) Handles bt_svuota.Click
        ' Empties the attachment list only; no files on disk are touched.
        lista_allegati.Items.Clear()
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clears the list first so caricadocumento starts from an empty attachment list.
        lista_allegati.Items.Clear()
        caricadocumento()
    End Sub

    Private Sub SuperTabControlPanel3_Click(sender As Object, e As EventArgs) Handles SuperTabControlPanel3.Click

    End Sub

    Private Sub bt_svuota_MouseHover(sender As Object, e As EventArgs) Handles bt_svuota.MouseHover
        Panel4.Height = bt_svuota.Height
        Panel4.Left = bt_svuota.Left - 8
        Panel4.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub

    Private Sub bt_svuota_MouseLeave(sender As Object, e As EventArgs) Handles bt_svuota.MouseLeave
        Panel4.BackColor = Color.Silver
    End Sub

    Private Sub Button1_MouseHover(sender As Object, e As EventArgs) Handles Button1.MouseHover
        Panel3.Height = Button1.Height
        Panel3.Left = Button1.Left - 8
        Panel3.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub

    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Button1.MouseLeave
        Panel3.BackColor = Color.Silver
    End Sub

    Private Sub TogliAllegatoDallaMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TogliAllegatoDallaMailToolStripMenuItem.Click
        ' Removes the first selected attachment. The menu opens on any right click, so this
        ' expects a row to be selected.
        lista_allegati.SelectedItems(0).Remove()
    End Sub

    Private Sub lista_allegati_MouseClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' A right click anywhere in the attachment list opens men_allegati at the pointer.
            men_allegati.Show(Control.MousePosition.X, Control.MousePosition.Y)
        End If
    End Sub


    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Column clicks hand sorting of the sent-mail list to loading.ordina_listview.
        loading.ordina_listview(ListView1, e)
    End Sub

    Private Sub combo_anno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_anno.SelectedIndexChanged
        ' With more than one character in the search box, a year change reruns the search;
        ' otherwise caricaemail is called, so a single character such as "a" reloads instead of
        ' searching.
        If Len(testodaricercare.Text) > 1 Then
            cercafile(testodaricercare.Text)
        Else
            caricaemail()
        End If
    End Sub

    Private Sub bt_reset_Click(sender As Object, e As EventArgs) Handles bt_reset.Click
        ' Clearing the text also hides bt_reset through cerca_TextChanged. Setting index 0 raises
        ' combo_anno_SelectedIndexChanged if the index changes, which calls caricaemail because
        ' the text is now empty, and the Clear afterwards empties ListView1.
        testodaricercare.Text = ""
        combo_anno.SelectedIndex = 0
        ListView1.Items.Clear()
    End Sub

    Private Sub lista_allegati_KeyDown(sender As Object, e As KeyEventArgs) Handles lista_allegati.KeyDown
        ' The Delete key removes the first selected attachment, guarded so that nothing happens
        ' when no row is selected.
        If e.KeyCode = System.Windows.Forms.Keys.Delete AndAlso lista_allegati.SelectedItems.Count > 0 Then
            lista_allegati.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' ritornanotefile is called twice with iddi, once for the length test and once for the
        ' text. Only results longer than 2 characters are appended, each on its own line; Len of
        ' Nothing is 0, so Nothing is skipped.
        If Len(principale.ritornanotefile(iddi)) > 2 Then
            testo.Text = testo.Text & vbCrLf & principale.ritornanotefile(iddi) & vbCrLf
        End If
    End Sub

    Private Sub Button2_MouseHover(sender As Object, e As EventArgs) Handles Button2.MouseHover
        Panel5.Height = Button2.Height
        Panel5.Left = Button2.Left - 8
        Panel5.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub

    Private Sub Button2_MouseLeave(sender As Object, e As EventArgs) Handles Button2.MouseLeave
        Panel5.BackColor = Color.Silver
    End Sub

    Private Sub testo_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles testo.LinkClicked
        ' Links detected in the message box open through ApriIndirizzo.
        ApriIndirizzo(e.LinkText)
    End Sub

    Private Sub ShowPlaceholderText()
        ' Restores the placeholder only when the box holds nothing but whitespace and lacks focus.
        ' The gray colour is what the send and save code use to recognise the placeholder.
        If testo.Text.Trim() = "" And Not testo.Focused Then
            testo.Text = placeholderText
            testo.ForeColor = Color.Gray
        End If
    End Sub


    Private Sub testo_Enter(sender As Object, e As EventArgs) Handles testo.Enter
        ' Clears the box on focus only when it still holds the placeholder text, switching back to
        ' black so that typed text is treated as a real message.
        If testo.Text = placeholderText Then
            testo.Text = ""
            testo.ForeColor = Color.Black
        End If
    End Sub

    Private Sub testo_Leave(sender As Object, e As EventArgs) Handles testo.Leave
        ' Leaving the box puts the placeholder back when it was left blank.
        ShowPlaceholderText()
    End Sub


End Class

' Shows a preview of one row from the send_mail table, chosen by the id in the fifth column of the
' row selected in gestione_mail's list, and can print it as a PDF. On load the form fills an image
' list with extension icons. load() then reads the sender, recipient, body, subject, date and
' attachment field, and lists each attachment with its icon, size and MD5. The print button calls
' creahtml() to rebuild stampa.pdf in the documents folder from the values already on screen, so
' load() must have run first, and then sends that file to the chosen printer. Double-clicking an
' attachment opens the file, or the memo viewer for memo references.
Imports System.IO
Imports ADODB
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Class anteprima_email

    ''' <summary>
    ''' Gray text shown in the body box when it is blank and unfocused. The Enter handler compares
    ''' against this exact string, so a stored message identical to it would also be cleared on
    ''' focus.
    ''' </summary>
    Private placeholderText As String = "Corpo del messaggio..."
    ''' <summary>
    ''' Date string of the record, set near the end of load() and printed in the PDF header. It
    ''' stays Nothing if load() exits early because of a missing attachment.
    ''' </summary>
    Dim data As String
    ''' <summary>
    ''' Closing only hides the form, and any exception from hiding is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub anteprima_email_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
        ' Adding 35 lightens the theme colour. Color.FromArgb throws ArgumentException when a
        ' component exceeds 255, so a base component above 220 makes the load fail. For example,
        ' 200 becomes 235.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ButtonX1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Try
            ' The key is the extension left after stripping ".png" from the icon's path. For
            ' example, word.docx.png gives ".docx" and is added only if icons\docx.png exists. A
            ' plain pdf.png leaves no extension and so yields no usable key.
            For Each ss As String In Directory.GetFiles(Application.StartupPath & "\icon\icons")
                If File.Exists(ss) Then
                    Dim estensione As Object = IO.Path.GetExtension(ss.Replace(".png", "").ToString.ToLower())
                    If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(ss.Replace(".png", "").ToString.ToLower()).ToLower().Replace(".", "") & ".png") Then
                        If Not mImageList.Images.ContainsKey(estensione) Then
                            Me.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(ss.Replace(".png", "").ToString.ToLower()).ToLower().Replace(".", "") & ".png"))
                        End If
                    End If
                End If
            Next
        Catch
        End Try
        loading.Pausa(90)
        ' The form stays topmost while the record loads and then drops back, so it does not remain
        ' above other windows.
        load()
        Me.TopMost = False
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ' Centers the title in its parent using integer division. For example, a parent width of
        ' 400 and a title width of 120 give 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Escape closes the form, which raises FormClosed and so runs the hide handler above.
    ''' </summary>
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then Close()
    End Sub
    ''' <summary>
    ''' Fills the fields and the attachment list from one send_mail row. Any exception is logged and
    ''' shown in the error form, and the Finally block closes whatever is still open.
    ''' </summary>
    Private Sub load()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            cn.ConnectionString = loading.stringa_connect_db
            ' Empty user, password and -1 options mean the connection relies entirely on the
            ' connection string.
            cn.Open("", "", "", -1)
            ' A row must be selected in gestione_mail; with none, SelectedItems(0) throws and
            ' control passes to the Catch block. CInt makes non-numeric text throw instead of
            ' reaching the query.
            rs.Open("Select * From send_mail where id = " & CInt(gestione_mail.ListView1.SelectedItems(0).SubItems(4).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            mittente.Text = rs.Fields("email_mittente").Value
            destinatario.Text = rs.Fields("email_destinatario").Value
            testo.Text = rs.Fields("messaggio").Value
            ' The string starts as "0" and is replaced by the real extension of each attachment.
            Dim estensione As String = 0
            ' A field value of two characters or fewer is treated as having no attachment.
            If Len(rs.Fields("allegato").Value.ToString) > 2 Then
                ' A memo reference is shown as a single item, using the whole field as its text,
                ' the memo icon and a fixed size label.
                If InStr(rs.Fields("allegato").Value, "Memo/id_") > 0 Then
                    mImageList.Images().Add(".memo", ImmagineDaFile(Application.StartupPath & "\icon\icons\memo.png"))
                    Dim listitem As ListViewItem = lista_allegati.Items.Add(rs.Fields("allegato").Value, ".memo")
                    listitem.SubItems.Add("0,00 Kb")
                Else
                    ' Entries are separated by "|". For example, "a.pdf|b.docx|" gives three
                    ' entries, and the empty last one is skipped by the length test.
                    Dim s As ArrayList = New ArrayList(rs.Fields("allegato").Value.ToString.Split("|"))
                    ' x tracks the position of chars so that s(x) is the current entry. It is
                    ' incremented for every entry, including skipped ones, which keeps the two
                    ' aligned.
                    Dim x As Integer = 0
                    For Each chars As Object In s
                        If Len(chars) > 2 Then
                            ' The first missing file aborts the whole load after logging and
                            ' showing a message. Items already added stay in the list, while the
                            ' subject, date and window title are left unfilled.
                            If Not System.IO.File.Exists(loading.percorsodoc.Text & "\" & s(x)) Then
                                loading.ScriviLogErroreData("  ***  ", False)
                                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & loading.percorsodoc.Text & "\" & s(x) & "Il documento non esiste o è stato spostato", True)
                                loading.ScriviLogErroreData("  ***  ", False)
                                ' Disposing the default instance makes the next access create a
                                ' fresh form before its fields are set.
                                msg_show.Dispose()
                                msg_show.titolo.Text = "Non trovo un documento."
                                msg_show.testo.Text = "Il documento <b>" & s(x) & "</b> non esiste o è stato spostato. Se hai effettuato modifiche alle cartelle del programma si consiglia di verificare il percorso e casomai modificarlo dalle impostazioni del programma."
                                msg_show.icona = "errore"
                                msg_show.ShowDialog()
                                Exit Sub
                            End If
                            If File.Exists(loading.percorsodoc.Text & "\" & s(x)) Then
                                estensione = Path.GetExtension(loading.percorsodoc.Text & "\" & s(x)).ToLower()
                                If Not mImageList.Images.ContainsKey(loading.percorsodoc.Text & "\" & s(x)) Then
                                    ' Uses icons\<ext>.png when it exists and otherwise the
                                    ' estensionenonpresente.png fallback. Each extension key is
                                    ' added only once.
                                    If System.IO.File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(s(x)).ToLower().Replace(".", "") & ".png") Then
                                        If Not mImageList.Images.ContainsKey(estensione) Then
                                            Me.mImageList.Images().Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(s(x)).ToLower().Replace(".", "") & ".png"))
                                        End If
                                    Else
                                        If Not mImageList.Images.ContainsKey(estensione) Then
                                            Me.mImageList.Images().Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                        End If
                                    End If
                                End If
                                Dim myFileInfo As FileInfo
                                Try
                                    ' If this fails, myFileInfo stays Nothing, the Length call
                                    ' below throws, and the size column is left empty.
                                    myFileInfo = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & s(x))
                                Catch ex As Exception
                                End Try
                                Dim listitem As ListViewItem = lista_allegati.Items.Add(s(x), estensione)
                                Try
                                    listitem.SubItems.Add(loading.ritornadimensione(myFileInfo.Length, 1))
                                Catch ex As Exception
                                    listitem.SubItems.Add("")
                                End Try
                                Try
                                    ' The third column holds the file's MD5. Every Try/Catch
                                    ' branch adds exactly one subitem, so the columns stay aligned
                                    ' even when a lookup fails.
                                    listitem.SubItems.Add(principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & s(x)))
                                Catch ex As Exception
                                    listitem.SubItems.Add("")
                                End Try
                            End If
                        End If
                        x += 1
                    Next
                End If
            End If
            ' The date is appended to the window caption and also kept in data for the PDF header.
            Me.Text += "  " & rs.Fields("data").Value
            data = rs.Fields("data").Value
            txt_oggetto.Text = rs.Fields("oggetto").Value.ToString
            rs.Close()
            cn.Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' On success both objects were already closed, so these state checks avoid closing
            ' them twice. On the error path they are the only close.
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            If cn.State = ObjectStateEnum.adStateOpen Then cn.Close()
        End Try
    End Sub
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' The PDF is rebuilt before the dialog opens, so it is recreated even when the user
        ' cancels.
        creahtml()
        Try
            ' Istanza di PrintDialog 
            Dim dialog As PrintDialog = New PrintDialog()
            Dim res As DialogResult = dialog.ShowDialog()

            Dim prnt As String = dialog.PrinterSettings.PrinterName

            If (res = DialogResult.OK) Then
                ' The shell PrintTo verb receives the printer name wrapped in quotes, so a name
                ' with spaces arrives as one argument. Verbs require UseShellExecute set to True.
                Dim info As ProcessStartInfo = New ProcessStartInfo With {
                    .FileName = loading.percorsodoc.Text & "\stampa.pdf",
                    .Verb = "PrintTo",
                    .Arguments = ("""" _
                            + (prnt + """")),
                    .WindowStyle = ProcessWindowStyle.Hidden,
                    .UseShellExecute = True,
                    .CreateNoWindow = True
                }
                Dim p As Process = New Process
                p.StartInfo = info
                StampaFile(p)
                principale.operazioneconclusa()
            End If
            ' This log line is written whether or not the user confirmed the print dialog.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Stampanto file con la lista di stampa ", True)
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
    ''' <summary>
    ''' Writes stampa.pdf in the documents folder with a header image, the sender, recipient,
    ''' subject, attachment count and date, followed by the body. It shows the waiting form during
    ''' the build and closes it in every case.
    ''' </summary>
    Sub creahtml()
        attendere.Show()
        loading.Pausa(9000)
        Try
            ' Deleting the old file first means the existence check after writing reflects the new
            ' file. Errors here are ignored, and FileMode.Create overwrites the file anyway.
            If File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then File.Delete(loading.percorsodoc.Text & "\stampa.pdf")
        Catch ex As Exception
        End Try
        loading.Pausa(9000)
        Dim stream As FileStream = Nothing
        Try
            ' A4 page with left and right margins of 100 points and top and bottom margins of 25.
            Dim document As Document = New Document(PageSize.A4, 100, 100, 25, 25)
            ' FileShare.None locks stampa.pdf until the stream is closed after document.Close().
            stream = New FileStream(loading.percorsodoc.Text & "\stampa.pdf", FileMode.Create, FileAccess.Write, FileShare.None)
            ' The writer must be bound to the stream before document.Open(), or nothing is written
            ' to the file.
            PdfWriter.GetInstance(document, stream)
            document.Open()
            Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Application.StartupPath & "/icon/icone_grandi/add_email_entrata.png")
            img.Alignment = Element.ALIGN_CENTER
            document.Add(img)
            ' Header values come from the form's controls rather than the database, so they show
            ' exactly what load() filled in.
            Dim paragrafo_mittente As New Paragraph("Mittente : " & mittente.Text)
            paragrafo_mittente.Alignment = Element.ALIGN_CENTER
            paragrafo_mittente.Font.Size = 7
            document.Add(paragrafo_mittente)
            Dim paragrafo_destinatario As New Paragraph("Destinatario : " & destinatario.Text)
            paragrafo_destinatario.Alignment = Element.ALIGN_CENTER
            paragrafo_destinatario.Font.Size = 7
            document.Add(paragrafo_destinatario)
            Dim paragrafo_titolo As New Paragraph("Oggetto : " & txt_oggetto.Text)
            paragrafo_titolo.Alignment = Element.ALIGN_CENTER
            paragrafo_titolo.Font.Size = 7
            document.Add(paragrafo_titolo)
            ' The count includes a memo item; a memo reference alone gives 1.
            Dim paragrafo_Num_allegati As New Paragraph("Numero allegati : " & lista_allegati.Items.Count)
            paragrafo_Num_allegati.Alignment = Element.ALIGN_CENTER
            paragrafo_Num_allegati.Font.Size = 7
            document.Add(paragrafo_Num_allegati)
            Dim paragrafo_DataOra As New Paragraph("Data / Ora : " & data)
            paragrafo_DataOra.Alignment = Element.ALIGN_CENTER
            paragrafo_DataOra.Font.Size = 7
            document.Add(paragrafo_DataOra)
            document.Add(Chunk.NEWLINE)
            document.Add(Chunk.NEWLINE)
            Dim singleLineBreakText As String = ""
            Dim paragrafo_testo As Paragraph
            For Each lineText As String In testo.Text.Split(vbCr)
                singleLineBreakText = singleLineBreakText + lineText
            Next
            ' The body is added as one paragraph with its original line breaks.
            paragrafo_testo = New Paragraph("Testo  " & testo.Text)
            paragrafo_testo.Alignment = Element.ALIGN_CENTER
            paragrafo_testo.Font.Size = 7
            document.Add(paragrafo_testo)
            document.Add(Chunk.NEWLINE)
            ' Close finalizes the PDF content and has to come before the stream is closed.
            document.Close()
            ' The PDF library leaves the stream open on Close.
            stream.Close()
' Repeats the check with no limit until the file exists.
Ricerca_di_doc:
            If Not File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                GoTo Ricerca_di_doc
            End If
            loading.Pausa(9000)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Disposing after an earlier Close has no further effect, but this line also releases
            ' the stream when an exception skipped that Close.
            If stream IsNot Nothing Then stream.Dispose()
            attendere.Close()
        End Try
Attesa_doc:
        If Not File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
            Exit Sub
        End If
    End Sub
    Private Sub mittente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles mittente.KeyPress
        ' Key presses in the sender box go through the shared input filter.
        loading.controllo_inserimento(e)
    End Sub
    Private Sub testo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testo.KeyPress
        ' Key presses in the body box go through the same filter.
        loading.controllo_inserimento(e)
    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub lista_allegati_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseDoubleClick
        ' An item whose text has no "Memo/id_" is treated as a file name relative to the documents
        ' folder.
        If InStr(lista_allegati.SelectedItems(0).Text, "Memo/id_") <= 0 Then
            If Not System.IO.File.Exists(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Il file non è stato trovato" & vbLf & "Il file è stato eliminato o spostato."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            Else
                Try
                    ApriIndirizzo(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).Text)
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
            End If
        Else
            ' The memo viewer's default instance is reset first so it opens with the new page and
            ' id.
            visualizzamemo.Dispose()
            visualizzamemo.page = "recenti"
            ' Strips the prefix to get the memo id; for example, "Memo/id_42" becomes "42".
            visualizzamemo.id_item = lista_allegati.SelectedItems(0).Text.Replace("Memo/id_", "").Trim
            visualizzamemo.Show()
        End If
    End Sub
    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles testo.LinkClicked
        Dim link As Uri = Nothing
        ' Only absolute links with an http, https, mailto or ftp scheme are opened. Relative or
        ' file: links are ignored.
        If Uri.TryCreate(e.LinkText, UriKind.Absolute, link) AndAlso
            (link.Scheme = Uri.UriSchemeHttp OrElse link.Scheme = Uri.UriSchemeHttps OrElse
             link.Scheme = Uri.UriSchemeMailto OrElse link.Scheme = Uri.UriSchemeFtp) Then
            ApriIndirizzo(link.AbsoluteUri)
        End If
    End Sub
    Private Sub ShowPlaceholderText()
        ' The placeholder appears only when the text is blank after trimming and the box no longer
        ' has focus.
        If testo.Text.Trim() = "" And Not testo.Focused Then
            testo.Text = placeholderText
            testo.ForeColor = Color.Gray
        End If
    End Sub
    Private Sub note_file_Enter(sender As Object, e As EventArgs) Handles testo.Enter
        ' Clears the placeholder on entry so the user does not edit or copy it.
        If testo.Text = placeholderText Then
            testo.Text = ""
            testo.ForeColor = Color.Black
        End If
    End Sub

    Private Sub note_file_Leave(sender As Object, e As EventArgs) Handles testo.Leave
        ShowPlaceholderText()
    End Sub
    Private menu_testo As ContextMenuStrip
    ''' <summary>
    ''' A new menu is built on each right-click, and the previous one is disposed first so only one
    ''' stays alive.
    ''' </summary>
    Private Sub richTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles testo.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Creare un menu contestuale
            If menu_testo IsNot Nothing Then menu_testo.Dispose()
            Dim contextMenu As New ContextMenuStrip()
            menu_testo = contextMenu

            ' Aggiungere l'opzione "Copia"
            Dim copyMenuItem As New ToolStripMenuItem("Copia")
            AddHandler copyMenuItem.Click, AddressOf CopyMenuItem_Click
            contextMenu.Items.Add(copyMenuItem)

            ' Aggiungere l'opzione "Incolla" se negli appunti c'è del testo
            If Clipboard.ContainsText() Then
                Dim pasteMenuItem As New ToolStripMenuItem("Incolla")
                AddHandler pasteMenuItem.Click, AddressOf PasteMenuItem_Click
                contextMenu.Items.Add(pasteMenuItem)
            End If

            ' Mostrare il menu contestuale nella posizione del clic del mouse
            contextMenu.Show(testo, e.Location)
        End If
    End Sub

    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs)
        ' Copiare il testo selezionato negli appunti
        testo.Copy()
    End Sub

    Private Sub PasteMenuItem_Click(sender As Object, e As EventArgs)
        ' Incollare il testo dagli appunti
        testo.Paste()
    End Sub
End Class

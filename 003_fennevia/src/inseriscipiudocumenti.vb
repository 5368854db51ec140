Imports ADODB
Imports System.IO
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports fs = System.IO.File
Imports ds = System.IO.Directory
Imports System.Text
Imports System.Threading
Imports System.Drawing.Imaging
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Bunifu.Framework.UI
Imports System.Reflection

''' <summary>
''' Form that gathers several documents into one list, turns each into a PDF in the temp folder
''' under loading.percorsodoc and, on save, merges them in list order into a single PDF in the
''' percorsodoc folder. Every list item's Text is the full path of its temp PDF, and save, delete,
''' preview and reorder all rely on that.
''' </summary>
Public Class inseriscipiudocumenti
    ''' <summary>
    ''' Chooses where the save handler sends its result: "iseriscidocumento" writes the merged path
    ''' into inseriscidocumenti.FileName and closes the form, and any other value fills linksupporto
    ''' and nomesupporto instead.
    ''' </summary>
    Public page As String
    ''' <summary>
    ''' Checked in the Load handler, where the value "avviadrag" starts Timer2.
    ''' </summary>
    Public evento
    Dim conta_timer = 0
    ''' <summary>
    ''' Full path of the PDF produced by the save handler when page is not "iseriscidocumento"; it
    ''' stays empty until a save succeeds.
    ''' </summary>
    Public linksupporto As String = ""
    ''' <summary>
    ''' File name with extension, without folder, of that same saved PDF.
    ''' </summary>
    Public nomesupporto As String = ""

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)

        Me.Close()
    End Sub
    ''' <summary>
    ''' A right click opens ContextMenuStrip1 (move up, move down, delete) at the cursor, using the
    ''' screen coordinates MousePosition returns.
    ''' </summary>
    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim intX As Integer
            Dim intY As Integer
            Dim pntPosition As Point
            intX = MousePosition.X
            intY = MousePosition.Y
            pntPosition.X = intX
            pntPosition.Y = intY
            Me.ContextMenuStrip1.Show(intX, intY)
        End If
    End Sub
    ''' <summary>
    ''' Keeps the buttons in step with the list size, so it runs after every add, delete and text
    ''' change. For example, with dimensionimassimeunionefile = 10 the add buttons stay enabled up
    ''' to 9 items and are disabled at 10.
    ''' </summary>
    Public Sub disattivatasti()
        ' Written as Count - 1 >= 0, this is the same as Count >= 1, so save needs at least one
        ' document.
        If (ListView1.Items.Count - 1) >= 0 Then
            salva.Enabled = True
        Else
            salva.Enabled = False
        End If

        ' (Count - 1) < max - 1 reduces to Count < max.
        If (ListView1.Items.Count - 1) < principale.dimensionimassimeunionefile - 1 Then
            agg_file.Enabled = True
            agg_file_scanner.Enabled = True
        Else
            agg_file.Enabled = False
            agg_file_scanner.Enabled = False
        End If

        ' The counter shows one more than the current count, so 3 items with a maximum of 10 read
        ' "Salva 4/10". The & makes S the Alt accelerator.
        salva.Text = "&Salva " & (ListView1.Items.Count + 1) & "/" & principale.dimensionimassimeunionefile

    End Sub
    ''' <summary>
    ''' Merges the given PDFs in array order into outputPath and returns True only when the whole
    ''' document was written. With fewer than two paths it creates nothing and returns False. Any
    ''' exception is logged and shown, and the result stays False.
    ''' </summary>
    Public Function MergePdfFiles(ByVal pdfFiles As String(), ByVal outputPath As String) As Boolean


        Dim blnSuccess As Boolean = False
            Dim intFileTotal As Integer = 0
            Dim intFileCurrent As Integer = 0
            Dim strFileCurrent As String = String.Empty
            Dim objReader As iTextSharp.text.pdf.PdfReader = Nothing
            Dim intPageCount As Integer = 0
            Dim objDocument As iTextSharp.text.Document = Nothing
            Dim objWriter As iTextSharp.text.pdf.PdfWriter = Nothing
            Dim objContent As iTextSharp.text.pdf.PdfContentByte = Nothing
            Dim objPage As iTextSharp.text.pdf.PdfImportedPage = Nothing
            Dim intRotation As Integer = 0
            ' Size 1 font, so the chapter heading put on each file's first page carries the file
            ' name while taking almost no space.
            Dim objFont As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Helvetica", 1)

            Try
                ' Iteration 1 - Check that we have more than one PDF file to consolidate into one
                ' ==============================================================================

                intFileTotal = pdfFiles.Length

                ' The save handler calls this only with two or more items; a single item is copied
                ' there without merging.
                If intFileTotal > 1 Then

                    ' Iteration 2 - Construct the PDF document
                    ' ========================================

                    strFileCurrent = pdfFiles(intFileCurrent)
                    ' The first reader is opened before the Document because the output's initial
                    ' page size is taken from the first source page.
                    objReader = New iTextSharp.text.pdf.PdfReader(strFileCurrent)
                    intPageCount = objReader.NumberOfPages

                    ' The 18-point margins affect only flowing content such as the chapter
                    ' heading, not pages placed with AddTemplate at absolute coordinates.
                    objDocument = New iTextSharp.text.Document(objReader.GetPageSizeWithRotation(1), 18, 18, 18, 18)

                    ' FileMode.Create overwrites any existing file at outputPath.
                    Dim objOutput As New System.IO.FileStream(outputPath, System.IO.FileMode.Create)
                    ' The writer must be bound to the document before Open, and the metadata below
                    ' must be set before Open to be written.
                    objWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(objDocument, objOutput)

                    'inserimento meta dati nel documento
                    With objDocument
                        .AddAuthor("fenneVia")
                        .AddCreationDate()
                        .AddCreator("fenneVia")
                        .AddSubject("fenneVia")
                        .AddTitle(System.IO.Path.GetFileNameWithoutExtension(outputPath))
                        .AddKeywords("Report, Unisci PDF, " + System.IO.Path.GetFileName(outputPath))
                        .Open()
                    End With

                    ' DirectContent draws at absolute page coordinates, independent of the margins
                    ' and of the paragraph flow.
                    objContent = objWriter.DirectContent

                    ' The outer loop walks the files and the inner loop walks the pages; objReader
                    ' and intPageCount are swapped for the next file at the bottom of the outer
                    ' loop.
                    Do While intFileCurrent < intFileTotal

                        ' Reset for each file so page numbering restarts at 1.
                        Dim intPage As Integer = 0

                        Do While intPage < intPageCount
                            ' Incremented before use, so pages run 1..intPageCount as PdfReader
                            ' expects (1-based).
                            intPage += 1
                            ' The size must be set before NewPage because it applies to the next
                            ' page started. A portrait 595x842 page with /Rotate 90 yields a
                            ' 842x595 output page.
                            objDocument.SetPageSize(objReader.GetPageSizeWithRotation(intPage))
                            ' Starts a fresh output page for every source page.
                            objDocument.NewPage()

                            'scrittura titolo del docmento 
                            If intPage = 1 Then

                                ' The heading is the source file name in upper case, for example
                                ' "PART_A.PDF".
                                Dim objPara As New iTextSharp.text.Paragraph(System.IO.Path.GetFileName(strFileCurrent).ToUpper, objFont)
                                ' Chapter numbers are 1-based, so the third file in the array
                                ' becomes chapter 3.
                                Dim objChapter As New iTextSharp.text.Chapter(objPara, intFileCurrent + 1)
                                objDocument.Add(objChapter)
                            End If

                            ' Imports the source page as a template so it can be placed on the
                            ' output page with a transform.
                            objPage = objWriter.GetImportedPage(objReader, intPage)

                            intRotation = objReader.GetPageRotation(intPage)

                            ' The transform gives x' = a*x + c*y + e and y' = b*x + d*y + f. For
                            ' 90 this is x' = y, y' = H - x, with H the rotated height. On a
                            ' 595x842 source, corner (595,0) maps to (0,0).
                            If intRotation = 90 Then
                                objContent.AddTemplate(objPage, 0, -1, 1, 0, 0, objReader.GetPageSizeWithRotation(intPage).Height)

                            ElseIf intRotation = 270 Then
                                ' For 270 this is x' = W - y, y' = x, with W the rotated width. On
                                ' a 595x842 source, corner (0,842) maps to (0,0).
                                objContent.AddTemplate(objPage, 0, 1, -1, 0, objReader.GetPageSizeWithRotation(intPage).Width, 0)

                            Else
                                ' Any other rotation value, 180 included, is drawn with the
                                ' identity matrix.
                                objContent.AddTemplate(objPage, 1, 0, 0, 1, 0, 0)

                            End If

                        Loop
                        ' Advances to the next file; the guard below avoids reading past the end
                        ' of the array on the last pass.
                        intFileCurrent += 1

                        If intFileCurrent < intFileTotal Then
                            strFileCurrent = pdfFiles(intFileCurrent)
                            objReader = New iTextSharp.text.pdf.PdfReader(strFileCurrent)
                            intPageCount = objReader.NumberOfPages

                        End If

                    Loop

                    ' Closing the document writes the trailer and finishes the PDF file.
                    objDocument.Close()
                    'iTextSharp.LGPLv2.Core non chiude il file con il documento: chiuso qui, o "Aggiungi alla lista" lo trova aperto
                    objOutput.Close()
                    ' Reached only after every file was merged and the output closed.
                    blnSuccess = True
                End If

            Catch ex As Exception
                ' Logs the message and the stack trace with spaces removed, for the user shown in
                ' principale.label_txt_user, between two separator lines.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                ' Disposing the default form instance makes the next access create a fresh one, so
                ' the text set below goes to a new dialog.
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End Try

        ' Stays False when fewer than two files were passed or when an exception was caught.
        Return blnSuccess
    End Function

    ''' <summary>
    ''' Deletes every file directly inside the folder and leaves subfolders alone. A file that
    ''' cannot be deleted is skipped, and a missing folder is ignored.
    ''' </summary>
    Sub SvuotaDir(ByVal directory As String)
        Try
            ' GetFiles throws when the folder does not exist, and the outer Catch absorbs that.
            Dim dir As New IO.DirectoryInfo(directory)
            For Each f As IO.FileInfo In dir.GetFiles
                Try
                    ' Per-file Try, so one locked file does not stop the deletion of the others.
                    f.Delete()
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles dropped files one at a time. Each is converted by extension into
    ''' temp\&lt;nome_corto&gt;.pdf, added to the list and previewed. The loop stops on the limit,
    ''' on an unsupported type, or on a failed conversion.
    ''' </summary>
    Private Sub trascina_DragDrop(sender As Object, e As DragEventArgs)
        attendere.Show()
        Try
            ' Only a file drop is handled; other data formats leave the list unchanged.
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim MyFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
                Dim oggetto_agg
                ' All intermediate and final PDFs for this form live in this temp folder, which
                ' the Load handler empties.
                Dim percorso_dir = loading.percorsodoc.Text + "\temp"
                Dim data_ = FormatDateTime(Now, DateFormat.ShortDate)
                ' The short date is parsed back and reformatted as yyyy-MM-dd for the title of
                ' PDFs built from images.
                Dim data_doc = DateTime.Parse(data_).ToString("yyyy-MM-dd")

                ' Refreshes the buttons before the loop so they match the current count.
                disattivatasti()

                For Each nome As String In MyFiles

                    ' Size text for the list item, reset for each dropped file.
                    oggetto_agg = 0

                    attendere.Show()
                    loading.Pausa(9000)
                    FileName.Text = nome

                    ' Here the limit is Count >= dimensionimassimeunionefile, checked before each
                    ' file. Reaching it stops the whole drop, so files after that point are not
                    ' added.
                    If ListView1.Items.Count >= principale.dimensionimassimeunionefile Then
                        attendere.Close()
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore."
                        msg_show.testo.Text = "Sei arrivato al limite massimo consentito."
                        msg_show.icona = "errore"
                        msg_show.ShowDialog()
                        Exit Sub
                    End If


                    ' Random base name: "Temp_" plus 15, 8 and 5 alphanumerics joined by
                    ' underscores, 35 characters in all. Each branch below appends its own
                    ' extension to the path built from it.
                    Dim nome_corto = "Temp_" + Genera(15) + "_" + Genera(8) + "_" + Genera(5)
                    Dim percorso_nome_doc_agg = percorso_dir + "\"
                    Dim nome_doc_agg = "Temp_" + nome_corto + ".pdf"
                    ' percorso_nome_doc_agg becomes temp\<nome_corto> with no extension; each
                    ' branch adds ".bmp", ".doc" or ".pdf".
                    percorso_nome_doc_agg = percorso_nome_doc_agg + nome_corto

                    loading.Pausa(9000)

                    ' Images are copied and then placed on a single LETTER page; the extension
                    ' test is case-insensitive.
                    If Path.GetExtension(FileName.Text).ToLower = ".bmp" Or Path.GetExtension(FileName.Text).ToLower = ".jpg" Or Path.GetExtension(FileName.Text).ToLower = ".png" Or Path.GetExtension(FileName.Text).ToLower = ".jpeg" Or Path.GetExtension(FileName.Text).ToLower = ".tif" Or Path.GetExtension(FileName.Text).ToLower = ".tiff" Then


                        'copio il file con il nome rinominato
                        IO.File.Copy(FileName.Text, percorso_nome_doc_agg + ".bmp")
                        ' Waits on the UI thread until the copied file can be seen on disk.
                        Do
                        Loop Until fs.Exists(percorso_nome_doc_agg + ".bmp")

                        If fs.Exists(percorso_nome_doc_agg + ".bmp") Then

                            ' Letter-size page with margins of 10 left, 10 right, 42 top and 35
                            ' bottom points.
                            Dim myDocument As New Document(PageSize.LETTER, 10, 10, 42, 35)
                            Try

                                Dim myPDFFileName As String = percorso_nome_doc_agg + ".pdf"
                                ' The output path is temp\<nome_corto>.pdf, which is the file the
                                ' code after the branches waits for.
                                PdfWriter.GetInstance(myDocument, New FileStream(myPDFFileName, FileMode.Create))

                                myDocument.AddTitle("Documento salvato / " + data_doc)
                                myDocument.AddAuthor("fenneVia")

                                myDocument.Open()
                                ' The image is loaded from the copy, which has a .bmp extension
                                ' whatever the original format was.
                                Dim objImage As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(percorso_nome_doc_agg + ".bmp")
                                ' Scales proportionally to fit 580x560. A 2000x1000 image gets
                                ' factor min(0.29, 0.56) = 0.29 and becomes 580x290.
                                objImage.ScaleToFit(580, 560)
                                objImage.SpacingBefore = 30.0F
                                objImage.SpacingAfter = 1.0F
                                objImage.Alignment = Element.ALIGN_CENTER
                                myDocument.Add(objImage)

                            Catch myDocumentException As DocumentException

                            Catch ioe As IOException

                            Catch ex As Exception

                            Finally
                                ' Closing in Finally ends the document even when adding the image
                                ' failed.
                                myDocument.Close()

                            End Try

                        End If

                    ElseIf Path.GetExtension(FileName.Text).ToLower = ".xls" Or Path.GetExtension(FileName.Text).ToLower = ".xlsx" Then


                        'serve x elimiare i parametri opzionali 
                        Try

                            ' Excel automation opens the workbook and exports it to PDF.
                            Dim appExcel As New Excel.Application

                            Dim strFileNameExcel As String = FileName.Text
                            Dim strFileNamePdf As String = loading.percorsodoc.Text + "\temp\" + nome_corto + ".pdf"

                            loading.Pausa(900)


                            Try
                                appExcel.Workbooks.Open(strFileNameExcel, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
                                If Not appExcel Is Nothing Then
                                    ' The export target is temp\<nome_corto>.pdf, the same path
                                    ' later read as percorso_nome_doc_agg + ".pdf".
                                    appExcel.Workbooks(1).ExportAsFixedFormat(Excel.XlFixedFormatType.xlTypePDF, strFileNamePdf, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value, Missing.Value)
                                End If


                                ' Blocks until the exported PDF appears.
                                Do
                                Loop Until fs.Exists(loading.percorsodoc.Text + "\temp\" + nome_corto + ".pdf")


                            Catch ex As Exception
                                ' A failed open or export closes the whole form and ends the drop.
                                ' The Finally below still quits Excel before the Exit Sub
                                ' completes.
                                attendere.Close()

                                MessageBox.Show("Si è verificato un errore: " + ex.Message)
                                Me.Close()
                                Exit Sub

                            Finally

                                ' Quit, then release the reference and collect twice, so COM
                                ' wrappers are finalized and the Excel process can end.
                                If appExcel IsNot Nothing Then
                                    appExcel.Quit()
                                    appExcel = Nothing
                                End If

                                GC.Collect()
                                GC.WaitForPendingFinalizers()
                                GC.Collect()
                                GC.WaitForPendingFinalizers()
                            End Try

                        Catch ex As Exception
                            attendere.Close()
                            loading.ScriviLogErroreData("  ***  ", False)
                            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                            loading.ScriviLogErroreData("  ***  ", False)
                            gestione_errore.Dispose()
                            gestione_errore.testo.Text = ex.Message
                            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                            gestione_errore.ShowDialog()
                        End Try


                    ElseIf Path.GetExtension(FileName.Text).ToLower = ".doc" Or Path.GetExtension(FileName.Text).ToLower = ".docx" Or Path.GetExtension(FileName.Text).ToLower = ".txt" Or Path.GetExtension(FileName.Text).ToLower = ".xps" Or Path.GetExtension(FileName.Text).ToLower = ".oxps" Then

                        ' Word, text and XPS files are converted through DocConverter, which the
                        ' Using block disposes.
                        Using wordConvert As DocConverter = New DocConverter

                            ' Every one of these extensions is first copied under a .doc name in
                            ' temp, and that copy is what gets converted.
                            Dim path_file_origine As String
                            Dim path_file_destinazione As String
                            Dim risultato As DocConverterResult

                            'copio il file da convertire a doc
                            System.IO.File.Copy(FileName.Text, loading.percorsodoc.Text + "\temp\" + nome_corto + ".doc")

                            loading.Pausa(9000)

                            Do
                            Loop Until fs.Exists(loading.percorsodoc.Text + "\temp\" + nome_corto + ".doc")

                            path_file_origine = loading.percorsodoc.Text + "\temp\" + nome_corto + ".doc"
                            path_file_destinazione = loading.percorsodoc.Text + "\temp\" + nome_corto + ".pdf"

                            ' Converts temp\<nome_corto>.doc into temp\<nome_corto>.pdf, with the
                            ' temp folder as the third argument.
                            risultato = wordConvert.ConvertToPDF1(path_file_origine, path_file_destinazione, loading.percorsodoc.Text + "\temp")
                            ' Any result other than OK throws. The outer Catch of this handler
                            ' absorbs it, so the drop ends silently and its Finally closes the
                            ' wait form.
                            If risultato <> DocConverterResult.OK Then Throw New FileNotFoundException("Conversione in PDF non riuscita.", FileName.Text)

                            ' Polls for the converted PDF with Pausa between checks.
                            Do While Not (fs.Exists(path_file_destinazione))
                                loading.Pausa(9000)
                            Loop

                        End Using
                    ElseIf Path.GetExtension(FileName.Text).ToLower = ".pdf" Then
                        'Catturo un eventuale errore sbloccando il file pdf, qualora avvenisse l'anomalia allega il certificato pdf originale al pd NON convertito di fennevia perchè digitalmente firmato con l'utenza
                        Try
                            ' Writes an unlocked copy to temp\<nome_corto>filetmp.pdf. If that
                            ' throws, the fallback below produces the same file from the original.
                            unlock_pdf.sblocca_pdf(FileName.Text, loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf")
                        Catch ex As Exception
                            ' CreateText overwrites any previous allegato.txt in temp.
                            Dim w As System.IO.StreamWriter = System.IO.File.CreateText(loading.percorsodoc.Text + "\temp\allegato.txt")
                            w.WriteLine("Fennevia Software Documentale")
                            w.WriteLine("Link ufficiale del software")
                            w.WriteLine("Https://www.gestione-archivio.example")
                            w.Flush()
                            w.Close()
                            ' Single-element array holding the path of the text file to embed.
                            Dim allegati(0) As String
                            ' L'array contiene l'allegato txt qualora l'utente abbia inserito un file con certificato pdf digitalmente firmato
                            allegati(0) = loading.percorsodoc.Text + "\temp\allegato.txt"

                            ' Left as Nothing, so FileEmbedded reads the bytes from the path given
                            ' as its second argument.
                            Dim inattachStream As Byte()
                            ' The original, not the unlocked copy, is opened and stamped to
                            ' filetmp.pdf, so its existing content is kept.
                            Dim reader As PdfReader = New PdfReader(FileName.Text)
                            Dim outattachStream As FileStream = New FileStream(loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf", FileMode.Create)
                            Dim stamper As PdfStamper = New PdfStamper(reader, outattachStream)
                            ' The embedded file's path is used both as the source to read and as
                            ' the name shown for the attachment.
                            Dim attachFile As PdfFileSpecification = PdfFileSpecification.FileEmbedded(stamper.Writer, allegati(0), allegati(0), inattachStream)

                            ' The description shown for the attachment is also that path.
                            stamper.AddFileAttachment(allegati(0), attachFile)
                            ' Closing the stamper writes filetmp.pdf and closes outattachStream.
                            stamper.Close()
                        End Try

                        ' Both paths above must end with filetmp.pdf present before the copy.
                        Do
                        Loop Until fs.Exists(loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf")

                        Try
                            Try

                                loading.Pausa(900)
                                With ProgressBar1
                                    .Minimum = 0
                                    .Maximum = 100
                                    .Value = .Minimum
                                End With

                                ProgressBar1.Visible = True
                                ' Setting 0 copies in the form with its own progress bar; any
                                ' other value uses the Windows copy dialog, which the user can
                                ' cancel.
                                If principale.trasfermento_file_windows = 0 Then

                                    ' Copies temp\<nome_corto>filetmp.pdf to
                                    ' temp\<nome_corto>.pdf, the name every branch must produce.
                                    Dim Src As FileStream = New FileStream(loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf", FileMode.Open)
                                    Dim dest As FileStream = New FileStream(percorso_nome_doc_agg + ".pdf", FileMode.Create)
                                    Dim Lenght As Long = Src.Length
                                    ' The buffer holds 4097 bytes (upper bound 4096), but only
                                    ' 1024 are read per pass.
                                    Dim _buffer(4096) As Byte
                                    Dim readByte As Integer
                                    While Not (Src.Position >= Lenght)

                                        ' The last read may return fewer than 1024 bytes, and only
                                        ' readByte bytes are written.
                                        readByte = Src.Read(_buffer, 0, 1024)
                                        dest.Write(_buffer, 0, readByte)
                                        ' Progress is Position over Length: a 10240-byte file
                                        ' shows 10 after the first 1024 bytes. An empty file never
                                        ' enters the loop, so this division never sees a zero
                                        ' length.
                                        ProgressBar1.Value = CType((Src.Position / Lenght) * 100D, Integer)
                                        ' Lets the form repaint the bar during the copy.
                                        My.Application.DoEvents()
                                    End While
                                    dest.Flush()
                                    dest.Close()
                                    Src.Close()
                                Else
                                    ' AllDialogs shows the shell progress dialog, and cancelling
                                    ' it throws OperationCanceledException.
                                    My.Computer.FileSystem.CopyFile(loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf", percorso_nome_doc_agg + ".pdf", FileIO.UIOption.AllDialogs)
                                End If
                            Catch ex As OperationCanceledException
                                ' A cancelled copy ends the drop. The Finally resets the bar, and
                                ' the outer Finally closes the wait form.
                                Exit Sub
                            Catch ex As Exception
                                ' Rethrown so the outer Catch below logs it and shows the error
                                ' dialog.
                                Throw
                            Finally
                                ' The bar is hidden and reset whether the copy succeeded, failed
                                ' or was cancelled.
                                ProgressBar1.Visible = False
                                ProgressBar1.Value = 0
                            End Try
                        Catch ex As Exception
                            ' Any copy failure is logged and shown, and the remaining dropped
                            ' files are skipped.
                            loading.ScriviLogErroreData("  ***  ", False)
                            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                            loading.ScriviLogErroreData("  ***  ", False)
                            attendere.Close()

                            gestione_errore.Dispose()
                            gestione_errore.testo.Text = ex.Message
                            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                            gestione_errore.ShowDialog()
                            ' Ends the drop; the handler's Finally still closes the wait form.
                            Exit Sub
                        End Try

                        Do
                        Loop Until fs.Exists(percorso_nome_doc_agg + ".pdf")


                        ' The text file was only needed for embedding, so it is removed to keep it
                        ' from being reused for a later file.
                        If fs.Exists(loading.percorsodoc.Text + "\temp\allegato.txt") Then
                            fs.Delete(loading.percorsodoc.Text + "\temp\allegato.txt")
                        End If
                        loading.Pausa(9000)

                    Else

                        ' An unsupported extension stops the whole drop, not just this file.
                        attendere.Close()
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore."
                        msg_show.testo.Text = "Formato del file non valido!"
                        msg_show.icona = "errore"
                        msg_show.ShowDialog()
                        Exit Sub

                    End If

                    ' Every supported branch ends with temp\<nome_corto>.pdf, and nothing
                    ' continues until it exists.
                    Do
                    Loop Until fs.Exists(percorso_nome_doc_agg + ".pdf")

                    ' The file size in bytes is taken from disk and passed to
                    ' loading.ritornadimensione for the Dimensione column.
                    Dim subFilesInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(percorso_nome_doc_agg + ".pdf")

                    oggetto_agg = loading.ritornadimensione(subFilesInfo.Length, 1)


                    ' Text is the full PDF path and image index 0 is the PDF icon; the subitems
                    ' follow the column order set in Load (name, size).
                    Dim item_image_view As ListViewItem = ListView1.Items.Add(percorso_nome_doc_agg + ".pdf", 0)
                    item_image_view.SubItems.Add(Path.GetFileName(percorso_nome_doc_agg + ".pdf"))
                    item_image_view.SubItems.Add(oggetto_agg)
                    ' Same file as the item, built from percorso_dir and nome_corto.
                    principale.urlanteprimapdf = percorso_dir + "\" + nome_corto + ".pdf"

                    ' Previews each document as soon as it has been added.
                    ApriIndirizzo(principale.urlanteprimapdf)
                    loading.Pausa(9000)

                    ' The count changed, so the save counter and add buttons are refreshed.
                    disattivatasti()


                Next

            End If

        Catch ex As Exception
        Finally
            ' Runs on every exit path, including the Exit Sub calls inside the loop.
            attendere.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Shows the copy cursor only for file drops, which is the only format the drop handler reads.
    ''' </summary>
    Private Sub trascina_DragEnter(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Column clicks are passed to loading.ordina_listview. Sorting changes the item order, and
    ''' with it the page order of the merged PDF.
    ''' </summary>
    Public Sub ListView1ColumnClick0(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        loading.ordina_listview(ListView1, e)
    End Sub
    ''' <summary>
    ''' Escape closes the form when the key reaches the form's KeyPress.
    ''' </summary>
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Hides the form after close; any error raised while hiding is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch

        End Try


    End Sub
    ''' <summary>
    ''' Checks permissions, sets colours, icons and list columns, then empties the temp folder left
    ''' from earlier sessions while the wait form is shown.
    ''' </summary>
    Private Sub acquisiscipiupagine_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'verifica permessi utente
        If Not login.documenti_inserisci Then
            ' Without documenti_inserisci, only the user id "Programmatore" is let through; anyone
            ' else sees the error and the form closes.
            If login.txt_idutente.Text <> "Programmatore" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Me.Close()

                Exit Sub
            End If

        End If

        ' Uses the main form's icon and stays on top until setup finishes.
        Me.Icon = principale.Icon
        ' Set myform as the top most form  
        Me.TopMost = True
        ' The wait form stays open until the Finally after the temp cleanup.
        attendere.Show()

        ' Both gradient colours are the same, so the panel has one solid colour from the
        ' configured RGB values.
        KryptonPanel1.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel1.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        loading.Pausa(0)
        disattivatasti()
        ' Create an instance of an ImageList.
        Dim imageListSmall As New ImageList()

        ' 43x43 icons with 32-bit colour; index 0 is the only image and every list item uses it.
        imageListSmall.ImageSize = New System.Drawing.Size(43, 43)
        imageListSmall.ColorDepth = ColorDepth.Depth32Bit 'format32bppPArgb


        ' Index 0 is the PDF icon used by every list item.
        imageListSmall.Images.Add(0, ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\vis_pdf.png"))

        ' Set the view to show details.
        ListView1.Columns.Add("", 45, HorizontalAlignment.Left)
        ' Column 1 holds the file name and column 2 the size, matching the two subitems each add
        ' path creates.
        ListView1.Columns.Add("Documento temporaneo", 435, HorizontalAlignment.Left)
        ListView1.Columns.Add("Dimensione", 80, HorizontalAlignment.Center)
        ListView1.SmallImageList = imageListSmall

        loading.Pausa(9000)
        ' Only an "avviadrag" launch starts Timer2.
        If evento = "avviadrag" Then
            Timer2.Start()
        End If
        Try
            loading.Pausa(4000)
            ' Deletes all files in temp, so a new session starts with no leftover temporary PDFs.
            SvuotaDir(loading.percorsodoc.Text + "\temp")
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            attendere.Close()
        End Try
        ' Drops the on-top setting once setup has finished.
        Me.TopMost = False

        ' The title bar is 35 lighter per channel than the panel, so each configured channel must
        ' be at most 220 or FromArgb throws.
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 8, FontStyle.Regular)
        ' Centres the title with integer division: a parent 400 wide and a label 120 wide give
        ' Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub
    ' method to move a listview item up or down (invoked using boolean switch).
    ' ( found online - corrected so it handles moving multiple items).
    Private Sub MoveItemsInListView(ByRef lvwListView As ListView, ByVal blnMoveUp As Boolean)
        ' Moves all selected items one place up or down. If any selected item already sits at the
        ' edge in that direction, nothing moves at all.
        Dim intIndex As Integer, intLastIndex As Integer, arlShiftIndexes As List(Of Integer)

        Try
            ' Calculate the last index used in the listview.
            intLastIndex = lvwListView.Items.Count - 1

            ' For an upward move the edge is index 0; for a downward move it is the last index.
            If blnMoveUp = True Then
                intLastIndex = 0 ' setting it to 0 effectively causes a move to the top.
            End If

            ' Create a list to contain all the indexes that need to be moved.
            arlShiftIndexes = New List(Of Integer)

            ' Cycle through all the selected items in the listview, ensuring all items
            ' get added to the arraylist.
            For Each itmSelected As ListViewItem In lvwListView.SelectedItems
                ' Add to the list.
                arlShiftIndexes.Add(itmSelected.Index)

                ' Check if the item is already at the maximum limit for the move.
                If itmSelected.Index = intLastIndex Then
                    ' One selected item at the edge cancels the whole move.
                    Exit Sub ' don't attempt to move any further.
                End If
            Next

            ' If we are moving down, then reverse the indexes collection, ensuring that
            ' we iterate over the items correctly, and always with the highest index
            ' first.
            If blnMoveUp = False Then
                ' Downward moves run from the highest index. With A,B,C,D and B,C selected, [2,1]
                ' moves C to 3 and then B to 2, giving A,D,B,C.
                arlShiftIndexes.Reverse()
            End If

            ' Cycle through each index that needs to be shifted and process the move.
            For Each intIndex In arlShiftIndexes
                ' Get the existing item.
                Dim itmCurrent As ListViewItem = lvwListView.Items(intIndex).Clone()

                ' Remove the existing item.
                lvwListView.Items.Item(intIndex).Remove()

                ' Determine where we are shifting the item to, and insert it at that position.
                If blnMoveUp = True Then
                    ' Upward moves run in ascending order. With B,C selected in A,B,C,D, B goes to
                    ' 0 and then C to 1, giving B,C,A,D.
                    lvwListView.Items.Insert(intIndex - 1, itmCurrent)
                Else
                    ' The clone is inserted after removal, so index + 1 is one past the item's old
                    ' position.
                    lvwListView.Items.Insert(intIndex + 1, itmCurrent)
                End If

                ' Set the item that we moved as selected.
                itmCurrent.Selected = True
            Next
        Catch ex As Exception
            ' Errors only go to the trace output; the list may be left part-way through a move.
            Trace.WriteLine("MoveItemsInListView() has thrown an exception: " + ex.Message)
        Finally
            ' Setting focus to the listview is important, as without it, the user won't
            ' actually see the selection being moved up or down.
            lvwListView.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a random string of the given length from digits and ASCII letters; a length of 0
    ''' returns an empty string.
    ''' </summary>
    Public Function Genera(ByVal lunghezzaPassword As Integer) As String
        ' A Static local keeps one Random for this form instance, so fast repeated calls do not
        ' restart from the same time-based seed.
        Static mySeed As New Random
        Dim stringaInt As New StringBuilder(lunghezzaPassword)
        For j = 1 To lunghezzaPassword
            ' Next(48, 123) gives codes 48 to 122, which include the punctuation codes 58–64 and
            ' 91–96.
            Dim seedRand As Integer = mySeed.Next(48, 123)
            Dim InLetters As Boolean = True
            ' Prova a saltare caratteri come :;<=>?@[\]^_` ecc...
            Do While InLetters = True
                ' Accepted ranges are 48–57 (digits), 65–90 (A–Z) and 97–122 (a–z); any other code
                ' is drawn again until it falls in one of them.
                If seedRand >= 48 AndAlso seedRand <= 57 Then InLetters = False
                If seedRand >= 65 AndAlso seedRand <= 90 Then InLetters = False
                If seedRand >= 97 AndAlso seedRand <= 122 Then InLetters = False
                If InLetters = True Then seedRand = mySeed.Next(48, 123)
            Loop
            ' Each appended character is one of the 62 accepted codes, for example 65 becomes "A".
            stringaInt.Append(Convert.ToChar(seedRand))
        Next
        Return stringaInt.ToString
    End Function
    Private Sub inseriscipiudocumenti_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Moves only the first selected item up one place; an item already at the top stays where it
    ''' is.
    ''' </summary>
    Private Sub SpostasopraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostasopraToolStripMenuItem.Click
        'Gestione pagina rilegatura 
        Try
            If Me.ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            ' Removing and inserting the same ListViewItem keeps its subitems, so no clone is
            ' needed.
            Dim itm As ListViewItem = Me.ListView1.SelectedItems(0)
            Dim index As Integer = itm.Index - 1

            ' index is -1 for the top item, so nothing moves there.
            If index >= 0 Then
                Me.ListView1.Items.Remove(itm)
                Me.ListView1.Items.Insert(index, itm)
                ' Clears the selection so only the moved item stays selected, ready for another
                ' move.
                Me.ListView1.SelectedItems.Clear()
                Me.ListView1.SelectedIndices.Add(index)
                itm.Focused = True
            End If

            Me.ListView1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the first selected item down one place; the last item stays where it is.
    ''' </summary>
    Private Sub SpostaSottoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaSottoToolStripMenuItem.Click
        'Gestione pagina rilegatura 
        Try
            If Me.ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            Dim itm As ListViewItem = Me.ListView1.SelectedItems(0)
            ' For example, the item at 2 of 5 goes to 3, and the item at 4 gives 5, which fails
            ' the test below.
            Dim index As Integer = itm.Index + 1

            If index < Me.ListView1.Items.Count Then
                Me.ListView1.Items.Remove(itm)
                Me.ListView1.Items.Insert(index, itm)
                Me.ListView1.SelectedIndices.Clear()
                Me.ListView1.SelectedIndices.Add(index)
                itm.Focused = True
            End If

            Me.ListView1.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected document's temp PDF from disk and removes it from the list. With no
    ''' selection, SelectedItems(0) throws and the error is logged and shown.
    ''' </summary>
    Private Sub EliminaIlDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaIlDocumentoToolStripMenuItem.Click
        Try
            ' SubItems(0) is the item's Text, the full temp PDF path set when the item was added.
            If fs.Exists(Me.ListView1.SelectedItems(0).SubItems(0).Text) Then
                fs.Delete(Me.ListView1.SelectedItems(0).SubItems(0).Text)
            End If

            ' The file is deleted before the item is removed, so a delete failure leaves the item
            ' in the list.
            Me.ListView1.SelectedItems(0).Remove()
            Application.DoEvents()
            disattivatasti()

        Catch ex As Exception

            disattivatasti()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the files picked in dlgapri. Each is converted through conversione_pdf into
    ''' temp\&lt;nome_corto&gt;.pdf and listed. A failed conversion throws and ends the remaining
    ''' selections.
    ''' </summary>
    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles agg_file.Click

        Try
            ' Same temp folder the Load handler empties and the drop handler writes into.
            Dim percorso_dir = loading.percorsodoc.Text + "\temp"
            Dim data_ = FormatDateTime(Now, DateFormat.ShortDate)
            Dim data_doc = DateTime.Parse(data_).ToString("yyyy-MM-dd")

            disattivatasti()

            ' Every file selected in the dialog is processed in order.
            If dlgapri.ShowDialog() = DialogResult.OK Then

                attendere.Show()
                loading.Pausa(3000)
                Dim nome As String
                ' Each file gets its own random nome_corto, so several picks of the same source
                ' never collide.
                For Each nome In dlgapri.FileNames

                    FileName.Text = nome

                    ' Same 35-character random base name as in the drop handler.
                    Dim nome_corto = "Temp_" + Genera(15) + "_" + Genera(8) + "_" + Genera(5)
                    Dim percorso_nome_doc_agg = percorso_dir + "\"
                    Dim nome_doc_agg = "Temp_" + nome_corto + ".pdf"
                    percorso_nome_doc_agg = percorso_nome_doc_agg + nome_corto


                    ' Creates temp if it is missing, because the converters write into it.
                    If Not Directory.Exists(percorso_dir) Then
                        Directory.CreateDirectory(percorso_dir)
                    End If

                    loading.Pausa(3000)

                    ' Paths of 3 characters or fewer are rejected with "File non valido." and the
                    ' loop moves on.
                    If Len(FileName.Text) > 3 Then
                        ' This check uses max - 1: with a maximum of 10, a file is refused once
                        ' the list already holds 9.
                        If ListView1.Items.Count >= principale.dimensionimassimeunionefile - 1 Then
                            attendere.Close()
                            msg_show.Dispose()
                            msg_show.titolo.Text = "Errore."
                            msg_show.testo.Text = "Sei arrivato al limite massimo consentito."
                            msg_show.icona = "errore"
                            msg_show.ShowDialog()
                            Exit Sub
                        End If

                        ' A path that does not exist is skipped silently.
                        If fs.Exists(FileName.Text) Then
                            ' A file still open in another application stops the whole batch after
                            ' an auto-closing message.
                            If inseriscidocumenti.ControlloFileAperto(FileName.Text) Then
                                msg_show.Dispose()
                                msg_show.titolo.Text = "Errore sul file.."
                                msg_show.testo.Text = "Il file " + Path.GetFileName(FileName.Text).ToString + " risulta aperto da un'altra applicazione e non può essere caricato fin quando non verra' chiuso."
                                msg_show.icona = "autoclose"
                                msg_show.contatorechiusura = 10
                                msg_show.ShowDialog()
                                Exit Sub
                            End If

                            loading.Pausa(9000)

                            ' Each branch must leave temp\<nome_corto>.pdf on disk, or it throws
                            ' FileNotFoundException.
                            If Path.GetExtension(FileName.Text).ToLower = ".bmp" Or Path.GetExtension(FileName.Text).ToLower = ".jpg" Or Path.GetExtension(FileName.Text).ToLower = ".png" Or Path.GetExtension(FileName.Text).ToLower = ".jpeg" Or Path.GetExtension(FileName.Text).ToLower = ".tif" Or Path.GetExtension(FileName.Text).ToLower = ".tiff" Then

                                'ricalcolo i valori per il nome file e percorso del file pdf  
                                conversione_pdf.converti_bmp_jpg_png_tif(FileName.Text, percorso_nome_doc_agg, "")

                                'controllo la creazione del file sia avvenuto in fase di aggiunta
                                If Not fs.Exists(loading.percorsodoc.Text + "\temp\" + nome_corto + ".pdf") Then Throw New FileNotFoundException("Conversione in PDF non riuscita.", FileName.Text)

                            ElseIf Path.GetExtension(FileName.Text).ToLower = ".xls" Or Path.GetExtension(FileName.Text).ToLower = ".xlsx" Then

                                ' The destination is passed relative, as "temp\<nome_corto>", and
                                ' the check below looks for it under percorsodoc\temp.
                                conversione_pdf.converti_xls(FileName.Text, "temp\" + nome_corto)

                                Dim obj_path_file_destinazione_Doc As String = loading.percorsodoc.Text + "\" + nome_corto + ".pdf"


                                'controllo la creazione del file sia avvenuto in fase di aggiunta 
                                'se il file esiste nel percorso il caricamento è andato a buon fine
                                If Not fs.Exists(loading.percorsodoc.Text + "\temp\" + nome_corto + ".pdf") Then Throw New FileNotFoundException("Conversione in PDF non riuscita.", FileName.Text)
                            ElseIf Path.GetExtension(FileName.Text).ToLower = ".doc" Or Path.GetExtension(FileName.Text).ToLower = ".docx" Or Path.GetExtension(FileName.Text).ToLower = ".txt" Or Path.GetExtension(FileName.Text).ToLower = ".xps" Or Path.GetExtension(FileName.Text).ToLower = ".oxps" Then

                                ' The third argument names the temp folder used for the
                                ' conversion.
                                conversione_pdf.converti_doc_txt_xps(FileName.Text, "temp\" + nome_corto, "temp")
                                'controllo la creazione del file sia avvenuto in fase di aggiunta 
                                'se il file esiste nel percorso il caricamento è andato a buon fine 
                                If Not fs.Exists(loading.percorsodoc.Text + "\temp\" + nome_corto + ".pdf") Then Throw New FileNotFoundException("Conversione in PDF non riuscita.", FileName.Text)

                            ElseIf Path.GetExtension(FileName.Text).ToLower = ".pdf" Then
                                'qualora il pdf sia digitalmente firmato con certificato
                                Try
                                    'verifico se il pdf è sbloccabile, qualora sia digitalmente firmato verra' sollevata un eccezione
                                    unlock_pdf.sblocca_pdf(FileName.Text, loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf")

                                Catch ex As Exception
                                    'creo il file per allegare il loro pdf non convertibile da fennevia
                                    conversione_pdf.converti_pdf_to_pdf(FileName.Text, nome_corto)
                                End Try

                                ' Either the unlock or the fallback conversion must have produced
                                ' filetmp.pdf before it is copied to the final name.
                                If Not fs.Exists(loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf") Then Throw New FileNotFoundException("Conversione in PDF non riuscita.", FileName.Text)

                                Try
                                    loading.Pausa(900)


                                    With ProgressBar1
                                        .Minimum = 0
                                        .Maximum = 100
                                        .Value = .Minimum
                                    End With

                                    ' Same two copy modes as in the drop handler: a chunked
                                    ' in-form copy, or the shell dialog when the setting is not 0.
                                    If principale.trasfermento_file_windows = 0 Then

                                        Dim Src As FileStream = New FileStream(loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf", FileMode.Open)
                                        Dim dest As FileStream = New FileStream(percorso_nome_doc_agg + ".pdf", FileMode.Create)
                                        Dim Lenght As Long = Src.Length
                                        Dim _buffer(4096) As Byte
                                        Dim readByte As Integer
                                        While Not (Src.Position >= Lenght)

                                            readByte = Src.Read(_buffer, 0, 1024)
                                            dest.Write(_buffer, 0, readByte)
                                            ProgressBar1.Value = CType((Src.Position / Lenght) * 100D, Integer)
                                            My.Application.DoEvents()
                                        End While
                                        dest.Flush()
                                        dest.Close()
                                        Src.Close()

                                    Else
                                        My.Computer.FileSystem.CopyFile(loading.percorsodoc.Text + "\temp\" + nome_corto + "filetmp.pdf", percorso_nome_doc_agg + ".pdf", FileIO.UIOption.AllDialogs)
                                    End If

                                Catch ex As OperationCanceledException
                                    ' A cancelled shell copy shows an alert and stops the batch.
                                    loading.Alert("Caricamento file..", "Trasferimento annullato.", frmAlert.alertTypeEnum.Error)
                                    loading.Pausa(0)
                                    Exit Sub
                                Catch ex As Exception
                                    Throw
                                Finally
                                    ProgressBar1.Visible = False
                                    ProgressBar1.Value = 0
                                End Try

                                ' Blocks until the copied PDF exists under the final name.
                                Do
                                Loop Until fs.Exists(percorso_nome_doc_agg + ".pdf")

                                ' Removes the text file the fallback may have created for
                                ' embedding.
                                If fs.Exists(loading.percorsodoc.Text + "\temp\allegato.txt") Then
                                    fs.Delete(loading.percorsodoc.Text + "\temp\allegato.txt")
                                End If

                                loading.Pausa(2000)

                            Else

                                ' An unsupported extension stops the batch.
                                attendere.Close()
                                msg_show.Dispose()
                                msg_show.titolo.Text = "Errore sul file."
                                msg_show.testo.Text = "Formato del file non valido!"
                                msg_show.icona = "errore"
                                msg_show.ShowDialog()
                                Exit Sub
                            End If
                            loading.Pausa(1000)

                            Dim nome_completo_file = percorso_nome_doc_agg + nome_corto + ".pdf"

                            'controllo esistenza del file
                            Do
                            Loop Until fs.Exists(percorso_dir + "\" + nome_corto + ".pdf")

                            nome_doc_agg = percorso_nome_doc_agg + ".pdf"

                            Dim subFilesInfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(percorso_dir + "\" + nome_corto + ".pdf")
                            Dim oggetto_agg = loading.ritornadimensione(subFilesInfo.Length, 1)


                            ' Text is the full path that save, delete and preview read; the
                            ' subitems hold the file name and the size.
                            Dim item_image_view As ListViewItem = ListView1.Items.Add(percorso_dir + "\" + nome_corto + ".pdf", 0)
                            item_image_view.SubItems.Add(nome_corto + ".pdf")
                            item_image_view.SubItems.Add(oggetto_agg)


                            Thread.Sleep(0)
                            loading.Pausa(9000)
                            disattivatasti()
                            attendere.Close()


                        Else

                            ' Reached only for paths of 3 characters or fewer; the loop continues
                            ' with the next file.
                            attendere.Close()
                            msg_show.Dispose()
                            msg_show.titolo.Text = "Errore sul file."
                            msg_show.testo.Text = "File non valido."
                            msg_show.icona = "errore"
                            msg_show.ShowDialog()

                        End If
                    End If
                Next
                ' Closes the wait form once all selected files have been handled.
                attendere.Close()

            End If


        Catch ex As Exception

            ' Any exception refreshes the buttons and closes the wait form before logging, so the
            ' form is usable again.
            disattivatasti()

            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' Saves the list as one PDF directly in percorsodoc, outside temp, so the next Load cleanup
    ''' leaves it alone, then hands the path on according to page.
    ''' </summary>
    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs) Handles salva.Click

        Try
            attendere.Show()
            loading.Pausa(4000)
            ' The output name is 12, 8 and 8 random characters, for example
            ' "aB3dE5gH7jK9_x1Y2z3W4-Q5r6S7t8", plus ".pdf".
            Dim nome_corto = Genera(12) + "_" + Genera(8) + "-" + Genera(8)
            Dim percorso_dir = loading.percorsodoc.Text + "\"
            Dim nome_doc_agg = nome_corto + ".pdf"

            ' Two or more items are merged; a single item is copied byte for byte to the output
            ' name.
            If ListView1.Items.Count >= 2 Then

                Dim i As Integer = 0
                Dim objFiles(0) As String

                ' Paths are read in the current display order, so moving and sorting the list set
                ' the page order of the result.
                For i = 0 To (ListView1.Items.Count - 1)

                    ' Grows the array by one each pass while keeping the earlier entries.
                    ReDim Preserve objFiles(i)
                    objFiles(i) = ListView1.Items.Item(i).Text
                    loading.Pausa(9000)
                Next

                ' On success the merged file is at percorsodoc\<nome_corto>.pdf.
                loading.Pausa(9000)

                ' Create the output file.
                Dim objOutputFile As String = percorso_dir + nome_doc_agg

                ' Consolidate the files.
                If MergePdfFiles(objFiles, objOutputFile) Then

                    loading.Pausa(9000)
                Else

                    attendere.Close()
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sui file."
                    msg_show.testo.Text = "Impossibile unire i file."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                End If


            Else
                Try
                    Try

                        loading.Pausa(900)
                        With ProgressBar1
                            .Minimum = 0
                            .Maximum = 100
                            .Value = .Minimum
                        End With

                        ProgressBar1.Visible = True
                        Dim lenght As Long
                        ' Copies the only item's temp PDF to percorsodoc\<nome_corto>.pdf.
                        Using Src As FileStream = New FileStream(ListView1.Items(0).Text, FileMode.Open)
                            Using dest As FileStream = New FileStream(loading.percorsodoc.Text + "\" + nome_doc_agg, FileMode.Create)
                                ' lenght is the last byte index, so the loop copies Length bytes;
                                ' an empty file gives -1 and copies nothing.
                                lenght = Src.Length - 1

                                For i As Long = 0 To lenght
                                    dest.WriteByte(CType(Src.ReadByte(), Byte))

                                    ' Progress is updated every 1024 bytes: for a 2049-byte file,
                                    ' lenght is 2048 and the update at i = 1024 shows 50.
                                    If i Mod 1024 = 0 Then
                                        ProgressBar1.Value = CType((i * 100) / lenght, Integer)
                                    End If
                                Next
                            End Using
                        End Using

                    Catch ex As Exception
                        Throw
                    Finally
                        ProgressBar1.Visible = False
                        ProgressBar1.Value = 0

                    End Try

                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    attendere.Close()

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                    Exit Sub
                End Try

            End If

            ' Only "iseriscidocumento" fills inseriscidocumenti.FileName, then closes without
            ' preview; every other value takes the branch below.
            If page = "iseriscidocumento" Then

                ' Hands the saved PDF path to the single-document insert form.
                inseriscidocumenti.FileName.Text = loading.percorsodoc.Text + "\" + nome_corto + ".pdf"

                loading.Pausa(9000)
                attendere.Close()
                Me.Close()
                Exit Sub
            Else

                ' Both branches set the same values.
                If page = "cancella" Then
                    linksupporto = loading.percorsodoc.Text + "\" + nome_corto + ".pdf"
                    nomesupporto = nome_corto + ".pdf"
                Else
                    linksupporto = loading.percorsodoc.Text + "\" + nome_corto + ".pdf"
                    nomesupporto = nome_corto + ".pdf"

                End If

            End If

            ' Every page value except "iseriscidocumento" also previews the saved PDF before the
            ' form closes.
            principale.urlanteprimapdf = loading.percorsodoc.Text + "\" + nome_corto + ".pdf"
            ' Backslashes are replaced with the platform directory separator.
            ApriIndirizzo(principale.urlanteprimapdf.Replace("\"c, IO.Path.DirectorySeparatorChar))
            loading.Pausa(9000)

            attendere.Close()
            Me.Close()

        Catch ex As Exception
            attendere.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try


    End Sub

    ''' <summary>
    ''' A left double-click previews the first selected item's PDF; with nothing selected the error
    ''' dialog is shown.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The item's Text (SubItems(0)) is the temp PDF path.
            Try
                'CARICAMENTO IN Visualizzazione PDF
                principale.urlanteprimapdf = ListView1.SelectedItems(0).SubItems(0).Text
                ApriIndirizzo(principale.urlanteprimapdf)
            Catch ex As Exception

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End Try


        End If
    End Sub

    ''' <summary>
    ''' Finishes one scanned page. It waits for &lt;nomeepercorso&gt;.bmp, optionally reads its QR
    ''' code, converts it to &lt;nomeepercorso&gt;.pdf, lists and previews it, then deletes the
    ''' bitmap. The list path is built from temp and risultato, so both must name the same file as
    ''' nomeepercorso.
    ''' </summary>
    Public Sub acquisisci_final(nomeepercorso As String, risultato As String, temp As String)

        Try
            'attendo che il caricamento del file bmp sia completato
            Do
            Loop Until fs.Exists(nomeepercorso + ".bmp")

            ' The QR code is read only when the option is checked on inseriscidocumenti, and
            ' before the bitmap is converted or deleted.
            If inseriscidocumenti.ck_qrcode.Checked Then
                'lettura qrcode
                inseriscidocumenti.leggi_idqrcode(nomeepercorso + ".bmp")
            End If

            'creazione file pdf in temp
            conversione_pdf.tipo_importazione = "scanner"
            ' tipo_importazione is set to "scanner" first and "skip" is passed as the third
            ' argument; the call must leave <nomeepercorso>.pdf on disk, which the loop below
            ' waits for.
            conversione_pdf.converti_bmp_jpg_png_tif(FileName.Text, nomeepercorso, "skip")
            Do
            Loop Until fs.Exists(nomeepercorso + ".pdf")

            loading.Pausa(9000)

            ' Same item layout as the other add paths: full path as Text, then file name and size.
            Dim subFile_fine As ListViewItem = ListView1.Items.Add(temp + "\" + risultato + ".pdf", 0)
            subFile_fine.SubItems.Add(risultato + ".pdf")


            ' The size text comes from visualizza.restituiscidimensionefile for the new PDF.
            subFile_fine.SubItems.Add(visualizza.restituiscidimensionefile(nomeepercorso + ".pdf"))
            Thread.Sleep(0)

            principale.urlanteprimapdf = temp + "\" + risultato + ".pdf"

            ApriIndirizzo(principale.urlanteprimapdf)

            ' The viewer in visualizza is pointed at vuota.pdf in percorsodoc.
            visualizza.lettorepdf.Document = visualizza.OpenDocument(loading.percorsodoc.Text + "\vuota.pdf")
            loading.Pausa(9000)

            Try
                ' The bitmap is no longer needed once the PDF exists; a failed delete is ignored.
                If fs.Exists(temp + "\" + risultato + ".bmp") Then
                    fs.Delete(temp + "\" + risultato + ".bmp")
                End If
            Catch ex As Exception
            End Try
            disattivatasti()
            Thread.Sleep(0)
            loading.Pausa(9000)
        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the scanning form modally, after disposing its default instance, with page set so it
    ''' knows which form launched it.
    ''' </summary>
    Private Sub agg_filejhjhjh_Click(sender As Object, e As EventArgs) Handles agg_file_scanner.Click

        disattivatasti()
        Application.DoEvents()
        loading.Pausa(9000)
        Try
            ' Disposing the default instance makes the next access create a new form, so no state
            ' is kept from an earlier scan.
            inseriscitramitenaps2.Dispose()
            ' The scanning form receives "inseriscipiudocumenti" as the name of the form that
            ' opened it.
            inseriscitramitenaps2.page = "inseriscipiudocumenti"
            inseriscitramitenaps2.ShowDialog()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the save counter and add buttons whenever the list raises TextChanged.
    ''' </summary>
    Private Sub ListView1_TextChanged(sender As Object, e As EventArgs) Handles ListView1.TextChanged

        disattivatasti()
    End Sub

End Class

' Converts source files into PDFs. Images are placed on one letter-size page with iTextSharp.
' Word-readable documents and Excel workbooks are exported through Office automation. An existing
' PDF is copied with a small text file embedded as an attachment. Settings come from controls on
' loading (scale box, compression level, output folder) and from the public tipo_importazione
' field, which the image conversion reads and then clears. Each conversion waits with
' loading.Pausa at several points and logs failures through loading.ScriviLogErroreData; the
' Office and attachment paths also close attendere and show gestione_errore.
Imports System.IO
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Public Class conversione_pdf
    ''' <summary>
    ''' Picks the size list for image scaling: "scanner" uses loading.dimensione_importa_scanner,
    ''' and any other value uses loading.dimensione_importa_file. It is reset to "" only when the
    ''' image conversion reaches the scaling step, so callers must set it again before each scanner
    ''' import.
    ''' </summary>
    Public tipo_importazione As String
    'FUNZIONE PER CONVERTIRE IMMAGINI IN FORMATO PDF*********************************************************************************************************
    Public Sub converti_bmp_jpg_png_tif(ByVal FileName As String, ByVal nomeepercorso As String, ByVal salta As String)
        loading.Pausa(9000)
        If salta = "skip" Then
        Else
            ' File.Copy without overwrite throws if nomeepercorso.bmp already exists; this call
            ' sits outside the Try, so that exception goes to the caller.
            File.Copy(FileName, nomeepercorso + ".bmp") 'COPIA E INCOLLA
            Do
            Loop Until File.Exists(nomeepercorso + ".bmp")
        End If
        'APRE IL FILE PDF CONVERTITO E LO IMPORTA NEL DB
        If File.Exists(nomeepercorso + ".bmp") Then
            loading.Pausa(9000)
            'CREA UN NUOVO DOCUMENTO PDF
            Dim documento As New iTextSharp.text.Document(iTextSharp.text.PageSize.LETTER, 0, 0, 0, 0)
            Dim uscita As FileStream = Nothing
            Try
                'SETTO UN NUOVO FILE DI SCRITTURA PDF E LO APRO
                Dim filesalvapdf As String = nomeepercorso + ".pdf"
                uscita = New FileStream(filesalvapdf, FileMode.Create)
                ' Binds the document to the output stream; this must happen before documento.Open,
                ' or nothing gets written to the file.
                iTextSharp.text.pdf.PdfWriter.GetInstance(documento, uscita)
                'ASSEGNO LE CARATTERISTICHE DEL DOCUMENTO
                documento.AddTitle("Documento salvato / " + Format(Now, "dd/MM/yyyy"))
                documento.AddAuthor("fenneVia")
                'INSERISCO LA MIA IMMAGINE TIF DENTRO IL DOCUMENTO PDF
                documento.Open()
                 Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(nomeepercorso + ".bmp")
                    ' ScaleToFit keeps the aspect ratio and uses the smaller of the two ratios.
                    ' For a 2000 x 1000 image with "950.0F, 930.0F", the factors are 950/2000 =
                    ' 0.475 and 930/1000 = 0.93, so the image becomes 950 x 475. Text that matches
                    ' no listed size leaves the image at its native size.
                    If tipo_importazione = "scanner" Then
                        If loading.dimensione_importa_scanner.Text = "950.0F, 930.0F" Then
                            img.ScaleToFit(950, 930)
                        End If
                        If loading.dimensione_importa_scanner.Text = "900.0F, 880.0F" Then
                            img.ScaleToFit(900, 880)
                        End If
                        If loading.dimensione_importa_scanner.Text = "850.0F, 830.0F" Then
                            img.ScaleToFit(850, 830)
                        End If
                        If loading.dimensione_importa_scanner.Text = "750.0F, 730.0F" Then
                            img.ScaleToFit(750, 730)
                        End If
                        If loading.dimensione_importa_scanner.Text = "650.0F, 630.0F" Then
                            img.ScaleToFit(650, 630)
                        End If
                        If loading.dimensione_importa_scanner.Text = "550.0F, 530.0F" Then
                            img.ScaleToFit(550, 530)
                        End If
                        If loading.dimensione_importa_scanner.Text = "450.0F, 430.0F" Then
                            img.ScaleToFit(450, 430)
                        End If
                    Else
                        If loading.dimensione_importa_file.Text = "850.0F, 820.0F" Then
                            img.ScaleToFit(850, 820)
                        End If
                        If loading.dimensione_importa_file.Text = "750.0F, 720.0F" Then
                            img.ScaleToFit(750, 720)
                        End If
                        If loading.dimensione_importa_file.Text = "700.0F, 670.0F" Then
                            img.ScaleToFit(700, 670)
                        End If
                        If loading.dimensione_importa_file.Text = "650.0F, 620.0F" Then
                            img.ScaleToFit(650, 620)
                        End If
                        If loading.dimensione_importa_file.Text = "600.0F, 570.0F" Then
                            img.ScaleToFit(600, 570)
                        End If
                        If loading.dimensione_importa_file.Text = "500.0F, 470.0F" Then
                            img.ScaleToFit(500, 470)
                        End If
                        If loading.dimensione_importa_file.Text = "400.0F, 370.0F" Then
                            img.ScaleToFit(400, 370)
                        End If
                        If loading.dimensione_importa_file.Text = "300.0F, 270.0F" Then
                            img.ScaleToFit(300, 270)
                        End If
                    End If
                tipo_importazione = ""
                    ' CInt throws if the compression text is not numeric; the general Catch below
                    ' then logs the error and no image is added.
                    img.CompressionLevel = CInt(loading.livellocompressione.Text)
                    img.SpacingBefore = 30.0F
                    img.SpacingAfter = 1.0F
                    ' In iTextSharp, an alignment of 1 means centred horizontally on the page.
                    img.Alignment = 1
                'AGGIUNGO L'IMMAGINE AL PDF
                documento.Add(img)
            Catch de As iTextSharp.text.DocumentException
                ' Every failure is logged and ends the sub. The Finally block still closes the
                ' document.
                loading.ScriviLogErroreData(de.Message, False)
                loading.ScriviLogErroreData(de.StackTrace, False)
                Exit Sub
            Catch ioe As IOException
                loading.ScriviLogErroreData(ioe.Message, False)
                loading.ScriviLogErroreData(ioe.StackTrace, False)
                Exit Sub
            Catch ex As Exception
                loading.ScriviLogErroreData(ex.Message, False)
                loading.ScriviLogErroreData(ex.StackTrace, False)
                Exit Sub
            Finally
                documento.Close()
                'iTextSharp.LGPLv2.Core non chiude il file con il documento: chiuso qui, o "Più pagine" non riesce a copiarlo
                If uscita IsNot Nothing Then uscita.Close()
            End Try
        End If
    End Sub
    '***********************************************************************************************************
    'FUNZIONE CONVERTI DOC IN FORMATO PDF**********************************************************************
    Public Sub converti_doc_txt_xps(ByVal FileName As String, ByVal risultato As String, ByVal tmp As String)
        Try
            Using Converter As New DocConverter()
                'CONVERTO IL FILE ESTERNOIN PDF
                loading.Pausa(9000)
                loading.Pausa(90000)
                ' The Object type makes every Word call below late-bound, resolved at run time.
                ' The instance is created before the inner Try, so the Finally can always quit it.
                Dim word_app As Object = New Microsoft.Office.Interop.Word.ApplicationClass()
                Dim word_application As Object = Nothing
                Dim nomeFilePdfOUT As String
                Dim fileSalva As String = loading.percorsodoc.Text + "\" + risultato
                Try
                    'OPEN WORD FILE
                    word_application = word_app.Documents.Open(FileName)
                    If tmp = "temp" Then
                        ' ChangeExtension replaces any extension risultato carries; with risultato
                        ' "abc", the output is percorsodoc\abc.pdf, the same path the wait loop
                        ' further down polls.
                        nomeFilePdfOUT = System.IO.Path.ChangeExtension(fileSalva, "pdf")
                    Else
                        nomeFilePdfOUT = System.IO.Path.ChangeExtension(fileSalva, "pdf")
                    End If
                    If Not word_application Is Nothing Then
                        'SAVE AS PDF
                        word_application.ExportAsFixedFormat(nomeFilePdfOUT, _
                                                                Microsoft.Office.Interop.Word.WdExportFormat.wdExportFormatPDF, _
                                                                False, Microsoft.Office.Interop.Word.WdExportOptimizeFor.wdExportOptimizeForOnScreen, _
                                                                Microsoft.Office.Interop.Word.WdExportRange.wdExportAllDocument, _
                                                                0, 0, Microsoft.Office.Interop.Word.WdExportItem.wdExportDocumentContent, _
                                                                True, True, Microsoft.Office.Interop.Word.WdExportCreateBookmarks.wdExportCreateNoBookmarks, _
                                                                True, True, False)
                    End If
                Catch ex As Exception
                    Throw
                Finally
                    ' Errors from opening or exporting are passed on to the outer catch. Errors while
                    ' closing the document or quitting Word are logged and shown here.
                    Try
                        'CLOSE WORD FILE
                        If Not word_application Is Nothing Then
                            ' False closes the document without saving any changes Word made while
                            ' opening it.
                            word_application.Close(False)
                            word_application = Nothing
                        End If
                        'QUIT WORD APPLICATION
                        If Not word_app Is Nothing Then
                            ' Quit ends the Word process started above; skipping it would leave a
                            ' Word instance running after every conversion.
                            word_app.Quit()
                            word_app = Nothing
                        End If
                    Catch ex As Exception
                        attendere.Close()
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                        gestione_errore.ShowDialog()
                    End Try
                End Try
                ' Polls for the exported PDF, pausing between checks, before the source .doc is
                ' removed.
                While Not File.Exists(fileSalva + ".pdf")
                    loading.Pausa(9000)
                End While
                'ELIMINO IL FILE .doc non convertito
                loading.Pausa(90000)
                ' Removes the intermediate .doc in the documents folder once the PDF exists.
                If File.Exists(loading.percorsodoc.Text + "\" + risultato + ".doc") Then
                    File.Delete(loading.percorsodoc.Text + "\" + risultato + ".doc")
                End If
                loading.Pausa(9000)
                attendere.Close()
            End Using
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData(ex.Message, False)
            loading.ScriviLogErroreData(ex.StackTrace, False)
            loading.ScriviLogErroreData("", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
    End Sub
    '*************************************************************************************************************************************************
    'FUNZIONE PER CONVERTIRE XLS IN FORMATO PDF*********************************************************************************************************
    Public Sub converti_xls(ByVal FileName As String, ByVal risultato As String)
        Try
            Dim xlapp As New Microsoft.Office.Interop.Excel.Application
            Dim sourceWorkbook As String = FileName
            Dim targetWorkbook As String = loading.percorsodoc.Text + "\" + risultato + ".pdf"
            loading.Pausa(9000)
            Try
                ' Because the Excel instance is new, the workbook opened here is the only one, so
                ' Workbooks(1) below refers to it.
                xlapp.Workbooks.Open(sourceWorkbook)
                If xlapp IsNot Nothing Then
                    xlapp.Workbooks(1).ExportAsFixedFormat(Microsoft.Office.Interop.Excel.XlFixedFormatType.xlTypePDF, targetWorkbook)
                End If
            Catch ex As Exception
                ' Open or export errors close the waiting form here and are passed on to the
                ' outer catch, which logs and shows them.
                attendere.Close()
                Throw
            Finally
                If xlapp IsNot Nothing Then
                    ' Quit ends the Excel process; clearing the reference lets its COM wrapper be
                    ' collected.
                    xlapp.Quit() : xlapp = Nothing
                End If
                ' Wrappers for COM objects such as the unnamed Workbooks collection are released
                ' only when finalised. The second collect reclaims what the first round of
                ' finalizers freed, so the Excel process can exit.
                GC.Collect()
                GC.WaitForPendingFinalizers()
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End Try
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
        ' Runs after both success and a handled error, since the outer Catch does not leave the
        ' sub.
        loading.Pausa(9000)
        attendere.Close()
    End Sub
    '***********************************************************************************************************
    'FUNZIONE CONVERTI PDF IN PDF+ALLEGATO PDF********************************************************************************
    Public Sub converti_pdf_to_pdf(ByVal FileName As String, ByVal risultato As String)
        'ALLEGA UN FILE TESTO
        Try
            Dim sw As StreamWriter
            ' CreateText overwrites any allegato.txt left by an earlier call, so each output
            ' carries the current text.
            sw = File.CreateText(loading.percorsodoc.Text + "\temp" + "\allegato.txt")
            sw.WriteLine("Fennevia Software Documentale")
            sw.WriteLine("Link ufficiale del software")
            sw.WriteLine("Https://www.gestione-documenti.example")
            sw.Flush()
            sw.Close()
            Dim allegati As String() = {loading.percorsodoc.Text + "\temp" + "\allegato.txt"} 
            Dim myDocumentoPdf As New PdfReader(FileName)
            Dim fs As FileStream = Nothing
            Try
                fs = New FileStream(loading.percorsodoc.Text + "\temp\" + risultato + "filetmp" + ".pdf", FileMode.Create)
                ' The stamper copies every page of the source PDF into fs and lets the code add
                ' content before it writes out.
                Dim pdfStamper As New PdfStamper(myDocumentoPdf, fs)
                Dim pfs As PdfFileSpecification
                ' With no byte array given, the attachment content is read from the path; the full
                ' path is also used as the attachment's display name.
                pfs = PdfFileSpecification.FileEmbedded(pdfStamper.Writer, allegati(0), allegati(0), Nothing)
                pdfStamper.AddFileAttachment(allegati(0), pfs)
                'Chiusura dello stamper
                pdfStamper.Close()
            Finally
                If fs IsNot Nothing Then fs.Close()
                ' The reader keeps FileName open until closed here, after the stamper has finished
                ' with it.
                myDocumentoPdf.Close()
            End Try
            loading.Pausa(9000)
            attendere.Close()
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
        '***********************************************************************************************************
    End Sub
    ''' <summary>
    ''' The form's load event does no setup; all work happens in the public conversion subs.
    ''' </summary>
    Private Sub conversione_pdf_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

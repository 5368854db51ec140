' Merges a list of PDF files into one output PDF when the form loads, then closes the form. The
' load handler passes the file list and target path held by split_pdf to MergePdfFiles and uses
' its Boolean result to decide whether to report a failure. MergePdfFiles copies every page of
' each input in order and puts a chapter heading with the file name on each file's first page. It
' counter-rotates pages whose rotation is 90 or 270. Errors are logged through loading and shown
' to the user, and the result is then False.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO

Public Class splitfile1

    Private Sub splitfile1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The form closes itself in both branches, so nothing else runs after Load.
        Dim returnValue As Boolean = MergePdfFiles(split_pdf.input, split_pdf.output)

        If returnValue = True Then

            Me.Close()

        Else

            ' attendere is closed here only on failure; the success branch doesn't touch it.
            attendere.Close()
            MessageBox.Show("Impossibile unire i file")
            Me.Close()

        End If

    End Sub



    Function MergePdfFiles(pdfFiles() As String, outputPath As String) As Boolean
        Dim boolReturn As Boolean = False

        Dim tmpNumberOfPdfs As Integer = 0
        Dim tmpCurrentPdfIndex As Integer = 0
        Dim tmpCurrentPdfFileName As String = String.Empty
        Dim tmpCurrentReader As PdfReader = Nothing
        Dim tmpNumberOfPages As Integer = 0

        Dim doc As Document = Nothing

        Dim pdfWriter As PdfWriter = Nothing

        Dim outStream As FileStream = Nothing

        Dim cb As PdfContentByte = Nothing

        Dim newPage As PdfImportedPage = Nothing

        Dim tmpPageRotation As Integer = 0

        ' A 1-point Helvetica font is used for the chapter titles added on each file's first page.
        Dim fontTitle As Font = FontFactory.GetFont(FontFactory.HELVETICA, 1)

        Try

            tmpNumberOfPdfs = pdfFiles.Length

            ' An empty list skips everything, so no output file is created and False is returned.
            If (tmpNumberOfPdfs >= 1) Then

                tmpCurrentPdfFileName = pdfFiles(tmpCurrentPdfIndex)


                tmpCurrentReader = New PdfReader(tmpCurrentPdfFileName)
                tmpNumberOfPages = tmpCurrentReader.NumberOfPages

                'Instantiate the output file
                doc = New Document(tmpCurrentReader.GetPageSizeWithRotation(1), 18, 18, 18, 18)
                ' FileMode.Create overwrites any existing file at outputPath. The Document above
                ' takes its first size from page 1 of the first input, with margins of 18.
                outStream = New FileStream(outputPath, FileMode.Create)
                pdfWriter = PdfWriter.GetInstance(doc, outStream)

                With doc

                    .AddAuthor("fenneVia")
                    .AddCreationDate()
                    .AddCreator("fenneVia")
                    .AddSubject("fenneVia")
                    .AddTitle(Path.GetFileNameWithoutExtension(outputPath))
                    .AddKeywords("Report, Unisci PDF, " & Path.GetFileName(outputPath))

                    .Open()
                End With

                'Get a "Canvas"
                cb = pdfWriter.DirectContent

                While tmpCurrentPdfIndex < tmpNumberOfPdfs

                    Dim tmpCurrentReaderPageIndex As Integer = 0
                    ' PdfReader pages start at 1, so the index is incremented before use. For a
                    ' 3-page file it takes 1, 2 and 3.
                    While tmpCurrentReaderPageIndex < tmpNumberOfPages

                        tmpCurrentReaderPageIndex += 1

                        ' Setting the size before NewPage makes each output page match its source,
                        ' with width and height swapped for rotated pages.
                        doc.SetPageSize(tmpCurrentReader.GetPageSizeWithRotation(tmpCurrentReaderPageIndex))
                        doc.NewPage()

                        If tmpCurrentReaderPageIndex = 1 Then

                            ' The chapter number is the file's position plus one, so the second
                            ' file gets chapter 2.
                            Dim ch As Chapter = New Chapter(New Paragraph(Path.GetFileName(tmpCurrentPdfFileName).ToUpper, fontTitle), tmpCurrentPdfIndex + 1)

                            doc.Add(ch)

                        End If

                        newPage = pdfWriter.GetImportedPage(tmpCurrentReader, tmpCurrentReaderPageIndex)

                        tmpPageRotation = tmpCurrentReader.GetPageRotation(tmpCurrentReaderPageIndex)

                        ' AddTemplate maps a point as x' = a·x + c·y + e and y' = b·x + d·y + f.
                        ' For 90 this gives x' = y and y' = H − x, so source (0,0) lands at (0,H).
                        If tmpPageRotation = 90 Then

                            cb.AddTemplate(newPage, 0, -1, 1, 0, 0, tmpCurrentReader.GetPageSizeWithRotation(tmpCurrentReaderPageIndex).Height)

                        ElseIf tmpPageRotation = 270 Then

                            ' For 270 the same mapping gives x' = W − y and y' = x.
                            cb.AddTemplate(newPage, 0, 1, -1, 0, tmpCurrentReader.GetPageSizeWithRotation(tmpCurrentReaderPageIndex).Width, 0)

                        Else

                            cb.AddTemplate(newPage, 1, 0, 0, 1, 0, 0)

                        End If

                    End While

                    ' FreeReader writes out this reader's pending imported data before the reader
                    ' is closed. The next reader is opened only if a file remains.
                    pdfWriter.FreeReader(tmpCurrentReader)
                    tmpCurrentReader.Close()

                    tmpCurrentPdfIndex += 1

                    If tmpCurrentPdfIndex < tmpNumberOfPdfs Then

                        tmpCurrentPdfFileName = pdfFiles(tmpCurrentPdfIndex)

                        tmpCurrentReader = New PdfReader(tmpCurrentPdfFileName)
                        tmpNumberOfPages = tmpCurrentReader.NumberOfPages
                    End If

                End While

                ' Closing the document finishes the PDF, and only after that is the merge reported
                ' as successful.
                doc.Close()

                boolReturn = True

            End If

        Catch ex As Exception

            ' Only the reader in use and the output stream are released. The error is then logged
            ' with the current user's name and shown to the user.
            If tmpCurrentReader IsNot Nothing Then tmpCurrentReader.Close()
            If outStream IsNot Nothing Then outStream.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' The stack trace is logged with every space removed.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            MessageBox.Show("Errore : " & ex.Message)
        End Try

        Return boolReturn

    End Function


End Class

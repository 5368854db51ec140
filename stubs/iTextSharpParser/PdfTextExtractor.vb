' Sostituto di iTextSharp.text.pdf.parser.PdfTextExtractor (iTextSharp 5), che la versione LGPL
' servita non ha: il testo della pagina lo estrae PdfPig (UglyToad.PdfPig) dal file del PdfReader.
Imports System.Runtime.CompilerServices
Imports UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor

Namespace iTextSharp.text.pdf.parser

    Public NotInheritable Class PdfTextExtractor

        ' Un PdfReader viene letto da PdfPig una volta sola, anche se se ne chiedono più pagine.
        Private Shared ReadOnly _documenti As New ConditionalWeakTable(Of iTextSharp.text.pdf.PdfReader, Global.UglyToad.PdfPig.PdfDocument)

        Private Sub New()
        End Sub

        ''' <summary>Il testo della pagina (da 1), riga per riga nell'ordine del contenuto.</summary>
        Public Shared Function GetTextFromPage(ByVal reader As iTextSharp.text.pdf.PdfReader, ByVal pageNumber As Integer) As String
            Dim documento As Global.UglyToad.PdfPig.PdfDocument = _documenti.GetValue(reader, AddressOf Apri)
            Return ContentOrderTextExtractor.GetText(documento.GetPage(pageNumber))
        End Function

        ''' <summary>I byte del PDF da cui il reader è stato aperto.</summary>
        Private Shared Function Apri(ByVal reader As iTextSharp.text.pdf.PdfReader) As Global.UglyToad.PdfPig.PdfDocument
            Dim file As New iTextSharp.text.pdf.RandomAccessFileOrArray(reader.SafeFile)
            Try
                file.ReOpen()
                file.Seek(0)
                Dim bytes(file.Length - 1) As Byte
                file.ReadFully(bytes)
                Return Global.UglyToad.PdfPig.PdfDocument.Open(bytes)
            Finally
                file.Close()
            End Try
        End Function

    End Class

End Namespace

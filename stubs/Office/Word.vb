' Sostituto di Microsoft.Office.Interop.Word (Word non c'è): apre il file dato, ne legge il testo
' (docx, xps, rtf, txt, doc alla meglio) e lo salva in PDF o RTF; Content.Text dà il testo alla
' ricerca. Un PDF aperto e risalvato in PDF resta il file di partenza.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' Opens a file by reading its bytes through Testo. A PDF keeps only its bytes, and any other
    ''' file keeps its text lines. Content exposes those lines, and SaveAs or ExportAsFixedFormat
    ''' write them out as PDF or RTF. Nothing can be edited, so saving only converts what was read.
    ''' </summary>
    Public Enum WdExportFormat
        wdExportFormatPDF = 17
        wdExportFormatXPS = 18
    End Enum

    Public Enum WdExportOptimizeFor
        wdExportOptimizeForPrint = 0
        wdExportOptimizeForOnScreen = 1
    End Enum

    Public Enum WdExportRange
        wdExportAllDocument = 0
    End Enum

    Public Enum WdExportItem
        wdExportDocumentContent = 0
    End Enum

    Public Enum WdExportCreateBookmarks
        wdExportCreateNoBookmarks = 0
    End Enum

    Public Class Application
        Public Property Visible As Boolean

        Public ReadOnly Property Documents As New Documents()

        Public Sub Quit(Optional ByRef SaveChanges As Object = Nothing, Optional ByRef OriginalFormat As Object = Nothing, Optional ByRef RouteDocument As Object = Nothing)
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Documents
        ''' <summary>
        ''' Every option is ignored, passwords included. The file is read at once, and an
        ''' IOException becomes a COMException.
        ''' </summary>
        Public Function Open(ByRef FileName As Object, Optional ByRef ConfirmConversions As Object = Nothing, Optional ByRef [ReadOnly] As Object = Nothing, Optional ByRef AddToRecentFiles As Object = Nothing,
                             Optional ByRef PasswordDocument As Object = Nothing, Optional ByRef PasswordTemplate As Object = Nothing, Optional ByRef Revert As Object = Nothing,
                             Optional ByRef WritePasswordDocument As Object = Nothing, Optional ByRef WritePasswordTemplate As Object = Nothing, Optional ByRef Format As Object = Nothing,
                             Optional ByRef Encoding As Object = Nothing, Optional ByRef Visible As Object = Nothing, Optional ByRef OpenAndRepair As Object = Nothing,
                             Optional ByRef DocumentDirection As Object = Nothing, Optional ByRef NoEncodingDialog As Object = Nothing, Optional ByRef XMLTransform As Object = Nothing) As Document
            Return New Document(CStr(FileName))
        End Function
    End Class

    Public Class Range
        Public Property Text As String
    End Class

    Public Class Document
        Private ReadOnly _bytes() As Byte = {}
        Private ReadOnly _righe As New List(Of String)

        ''' <summary>Un documento vuoto.</summary>
        Public Sub New()
        End Sub

        Friend Sub New(ByVal percorso As String)
            Try
                _bytes = Testo.Leggi(percorso)
            Catch ex As IOException
                Throw New COMException("Impossibile aprire il documento: " & percorso, ex)
            End Try
            If Not Testo.EPdf(_bytes) Then _righe = Testo.TestoDocumento(_bytes)
        End Sub

        ''' <summary>Come in Word, i paragrafi finiscono con un ritorno a capo (Chr(13)).</summary>
        Public ReadOnly Property Content As Range
            Get
                Return New Range With {.Text = String.Join(vbCr, _righe) & vbCr}
            End Get
        End Property

        Public Sub SaveAs(Optional ByRef FileName As Object = Nothing, Optional ByRef FileFormat As Object = Nothing, Optional ByRef LockComments As Object = Nothing, Optional ByRef Password As Object = Nothing,
                          Optional ByRef AddToRecentFiles As Object = Nothing, Optional ByRef WritePassword As Object = Nothing, Optional ByRef ReadOnlyRecommended As Object = Nothing,
                          Optional ByRef EmbedTrueTypeFonts As Object = Nothing, Optional ByRef SaveNativePictureFormat As Object = Nothing, Optional ByRef SaveFormsData As Object = Nothing,
                          Optional ByRef SaveAsAOCELetter As Object = Nothing, Optional ByRef Encoding As Object = Nothing, Optional ByRef InsertLineBreaks As Object = Nothing,
                          Optional ByRef AllowSubstitutions As Object = Nothing, Optional ByRef LineEnding As Object = Nothing, Optional ByRef AddBiDiMarks As Object = Nothing)
            ' Unlike Word, only PDF (17) and RTF (6) are written, and only when FileFormat is a
            ' boxed Integer or Short. Any other value throws.
            Select Case If(TypeOf FileFormat Is Integer OrElse TypeOf FileFormat Is Short, CInt(FileFormat), 0)
                Case 17
                    SalvaPdf(CStr(FileName))
                Case 6
                    Testo.ScriviRtf(CStr(FileName), _righe)
                Case Else
                    Throw New COMException("Formato di salvataggio non disponibile: " & Convert.ToString(FileFormat))
            End Select
        End Sub

        Public Sub ExportAsFixedFormat(ByVal OutputFileName As String, ByVal ExportFormat As WdExportFormat, Optional ByVal OpenAfterExport As Boolean = False,
                                       Optional ByVal OptimizeFor As WdExportOptimizeFor = WdExportOptimizeFor.wdExportOptimizeForPrint, Optional ByVal Range As WdExportRange = WdExportRange.wdExportAllDocument,
                                       Optional ByVal From As Integer = 1, Optional ByVal [To] As Integer = 1, Optional ByVal Item As WdExportItem = WdExportItem.wdExportDocumentContent,
                                       Optional ByVal IncludeDocProps As Boolean = False, Optional ByVal KeepIRM As Boolean = True, Optional ByVal CreateBookmarks As WdExportCreateBookmarks = WdExportCreateBookmarks.wdExportCreateNoBookmarks,
                                       Optional ByVal DocStructureTags As Boolean = True, Optional ByVal BitmapMissingFonts As Boolean = True, Optional ByVal UseISO19005_1 As Boolean = False,
                                       Optional ByRef FixedFormatExtClassPtr As Object = Nothing)
            If ExportFormat <> WdExportFormat.wdExportFormatPDF Then Throw New COMException("Solo PDF")
            SalvaPdf(OutputFileName)
        End Sub

        Private Sub SalvaPdf(ByVal percorso As String)
            If Testo.EPdf(_bytes) Then
                File.WriteAllBytes(Percorsi.PercorsoReale(percorso), _bytes)
            Else
                Testo.ScriviPdf(percorso, _righe)
            End If
        End Sub

        Public Sub Close(Optional ByRef SaveChanges As Object = Nothing, Optional ByRef OriginalFormat As Object = Nothing, Optional ByRef RouteDocument As Object = Nothing)
        End Sub
    End Class

    Public Class DocumentClass
        Inherits Document
    End Class

End Namespace

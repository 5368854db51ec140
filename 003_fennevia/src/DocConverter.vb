' Wraps a hidden Word automation instance to convert documents to RTF or PDF. The constructor
' starts Word and throws if it cannot. Each Convert method opens the source through OpenDocument,
' derives a lowercase target name and hands the open document to SaveDocumentAs. SaveDocumentAs
' saves the document, closes it in a Finally block and checks that the output file exists. Dispose
' quits Word, after which every conversion reports OfficeComponentNotFound. Genera is a separate
' generator of random alphanumeric strings.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System
Imports System.Text
Imports System.IO
Imports System.Reflection
Imports System.Security.Cryptography

Public Class DocConverter : Implements IDisposable
    ''' <summary>
    ''' Save-format code passed to SaveAs by both PDF conversions; the RTF conversion passes its own
    ''' code as a literal instead.
    ''' </summary>
    Const wdFormatPDF As Integer = 17

    ''' <summary>
    ''' The one Word instance shared by every conversion on this object; it is Nothing after
    ''' Dispose, and the Convert methods check for that before use.
    ''' </summary>
    Dim _wordApp As Application
    ''' <summary>
    ''' Set by Dispose so that a second call does not call Quit on the instance it has already set
    ''' to Nothing.
    ''' </summary>
    Dim disposedValue As Boolean = False ' Per rilevare chiamate ridondanti

    Sub New()
        ' A creation failure surfaces here as an exception, so a newly constructed converter
        ' always holds a live Word instance.
        If Not CreateWordApp() Then Throw New ApplicationException("Assembly di interoperabilità con Office non trovato!")
    End Sub

    ''' <summary>
    ''' Opens the file editable and not visible in the shared Word instance; any exception is
    ''' swallowed and returned as Nothing, which each caller turns into DestinationFileNotCreate.
    ''' </summary>
    Private Function OpenDocument(ByVal oFileName As Object) As Document
        Dim oMissing As Object = Missing.Value
        Dim doc As Document = Nothing
        Try
            With _wordApp.Documents
                Dim oReadOnly As Object = False
                Dim oIsVisible As Object = False

                ' Missing.Value leaves these optional Open arguments at Word's own defaults.
                Dim oConfirmConversions As Object = Missing.Value
                Dim oAddToRecentFiles As Object = Missing.Value
                Dim oRevert As Object = Missing.Value
                Dim oOpenConflictDoc As Object = Missing.Value

                doc = .Open(oFileName, oMissing, oReadOnly, oMissing, oMissing, oMissing, _
                    oMissing, oMissing, oMissing, oMissing, oMissing, oIsVisible, oConfirmConversions, _
                    oAddToRecentFiles, oRevert, oOpenConflictDoc)
            End With
        Catch ex As Exception
            doc = Nothing
        End Try
        Return doc
    End Function

    ''' <summary>
    ''' Saves in the given format and closes the document, so callers must not use or close it
    ''' afterwards. Success is judged by the file on disk. If the file is absent, the result is
    ''' DestinationFileNotCreate and filename is emptied; because it is ByRef here and in the
    ''' Convert methods, the caller's own variable is cleared too.
    ''' </summary>
    Private Function SaveDocumentAs(ByVal document As Document, ByRef filename As String, ByVal wdSaveFormat As Integer) As DocConverterResult
        Dim ret As DocConverterResult = DocConverterResult.OK

        Try
            With document

                Dim oFileName As Object = filename
                Dim oFileFormat As Object = wdSaveFormat
                Dim oMissing As Object = Missing.Value

                Dim oLockComments As Object = Missing.Value
                Dim oPassword As Object = Missing.Value
                Dim oAddToRecentFiles As Object = Missing.Value
                Dim oWritePassword As Object = Missing.Value
                Dim oReadOnlyRecommended As Object = Missing.Value
                Dim oEmbedTTFonts As Object = Missing.Value
                Dim oSaveNativePictureFormat As Object = Missing.Value
                Dim oSaveFormsData As Object = Missing.Value
                Dim oSaveAsAOCELetter As Object = Missing.Value

                Dim oEncoding As Object = Missing.Value
                Dim oInsertLineBreaks As Object = Missing.Value
                Dim oAllowSubstitutions As Object = Missing.Value

                Dim oLineEnding As Object = Missing.Value

                'Salviamo
                .SaveAs(oFileName, oFileFormat, oMissing,
                    oLockComments, oPassword, oAddToRecentFiles,
                    oWritePassword, oReadOnlyRecommended, oEmbedTTFonts, oSaveNativePictureFormat,
                    oSaveFormsData, oSaveAsAOCELetter, oEncoding, oInsertLineBreaks,
                    oAllowSubstitutions, oLineEnding)

            End With
        Catch ex As Exception
            ' A SaveAs exception only sets the result; Finally still closes the document, and if
            ' an older file already exists at that path, filename is kept despite the failed save.
            ret = DocConverterResult.DestinationFileNotCreate
        Finally
            With document
                Dim oOriginalFormat As Object
                Dim oRouteDocument As Object
                Dim oMissing As Object
                oOriginalFormat = Missing.Value
                oRouteDocument = Missing.Value
                oMissing = Missing.Value
                ' Closes with default options; an exception raised here is not caught and leaves
                ' the method.
                .Close(oOriginalFormat, oRouteDocument, oMissing)

            End With
        End Try

        If Not System.IO.File.Exists(filename) Then
            ret = DocConverterResult.DestinationFileNotCreate
            filename = ""
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Converte un file <i>doc</i> in formato <i>rtf</i>
    ''' </summary>
    Public Function ConvertToRTF(ByVal fileName As String, ByRef rtfFileName As String, Optional ByVal destinationPath As String = "") As DocConverterResult
        ' Stays OK only until SaveDocumentAs is reached, whose result is then returned directly.
        Dim ret As DocConverterResult = DocConverterResult.OK
        If Not _wordApp Is Nothing Then
            'Apriamo l'originale
            Dim doc As Document = OpenDocument(CType(fileName, Object))
            'Verifichiamo se siamo riusciti ad aprire il file
            If Not doc Is Nothing Then

                ' The name is lowercased and its extension becomes ".rtf", so "Report.DOC" turns into
                ' "report.rtf". With a destinationPath, only the file name is kept and placed in
                ' that folder.
                If Not String.IsNullOrEmpty(destinationPath) Then
                    Dim fInfo As New FileInfo(fileName)
                    rtfFileName = Path.Combine(destinationPath, Path.ChangeExtension(fInfo.Name.ToLower, ".rtf"))
                Else
                    rtfFileName = Path.ChangeExtension(fileName.ToLower, ".rtf")
                End If

                ' SaveDocumentAs closes doc, and on failure it sets rtfFileName to an empty
                ' string.
                Return SaveDocumentAs(doc, rtfFileName, 6)

            Else
                ret = DocConverterResult.DestinationFileNotCreate
            End If

        Else
            ' Reached after Dispose has set _wordApp to Nothing.
            ret = DocConverterResult.OfficeComponentNotFound
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Builds a string of the requested length from cryptographic random bytes. A length of 0
    ''' returns an empty string, and a negative length makes the StringBuilder constructor throw.
    ''' </summary>
    Function Genera(lunghezzaPassword As Integer) As String
        ' Static keeps one generator for this instance across calls instead of creating one per
        ' call.
        Static rng As RandomNumberGenerator = RandomNumberGenerator.Create()
        Dim sb As New StringBuilder(lunghezzaPassword)
        Dim buffer(0) As Byte
        For i As Integer = 1 To lunghezzaPassword
            Dim c As Integer
            Do
                rng.GetBytes(buffer)
                c = buffer(0)
            Loop Until (c >= 48 AndAlso c <= 57) OrElse (c >= 65 AndAlso c <= 90) OrElse (c >= 97 AndAlso c <= 122)
            sb.Append(System.Convert.ToChar(c))
        Next
        Return sb.ToString()
    End Function


    Public Function ConvertToPDF(ByVal fileName As String, ByRef pdfFileName As String, Optional ByVal destinationPath As String = "") As DocConverterResult
        'Permette la trasformazione da formato rtf a formato pdf
        Dim ret As DocConverterResult = DocConverterResult.OK
        If Not _wordApp Is Nothing Then
            'Apriamo il file rtf da convertire
            Dim doc As Document = OpenDocument(CType(fileName, Object))
            'Verifichiamo se siamo riusciti ad aprire il file
            If Not doc Is Nothing Then
                If Not String.IsNullOrEmpty(destinationPath) Then
                    Dim fInfo As New FileInfo(fileName)
                    ' The extension is changed by text replacement: "Note.RTF" becomes "note.pdf",
                    ' while "Note.doc" has no ".rtf" and stays "note.doc".
                    pdfFileName = Path.Combine(destinationPath, fInfo.Name.ToLower.Replace(".rtf", ".pdf"))
                Else
                    pdfFileName = fileName.ToLower.Replace(".rtf", ".pdf")
                End If
                ' As in the RTF conversion, doc is closed by SaveDocumentAs and pdfFileName is
                ' emptied if no file appears.
                Return SaveDocumentAs(doc, pdfFileName, wdFormatPDF)
            Else
                ret = DocConverterResult.DestinationFileNotCreate
            End If
        Else
            ret = DocConverterResult.OfficeComponentNotFound
        End If
        Return ret
    End Function

    Public Function ConvertToPDF1(ByVal fileName As String, ByRef pdfFileName As String, Optional ByVal destinationPath As String = "") As DocConverterResult
        'Permette la trasformazione da formato doc a formato pdf
        Dim ret As DocConverterResult = DocConverterResult.OK
        If Not _wordApp Is Nothing Then
            'Apriamo il file doc da convertire
            Dim doc As Document = OpenDocument(CType(fileName, Object))
            'Verifichiamo se siamo riusciti ad aprire il file
            If Not doc Is Nothing Then
                ' Same naming rule, but the extension is replaced with ".pdf".
                If Not String.IsNullOrEmpty(destinationPath) Then
                    Dim fInfo As New FileInfo(fileName)
                    ' Path.ChangeExtension swaps any extension: "Letter.Doc" becomes "letter.pdf"
                    ' in destinationPath.
                    pdfFileName = Path.Combine(destinationPath, Path.ChangeExtension(fInfo.Name.ToLower, ".pdf"))
                Else
                    ' Without destinationPath the whole path is lowercased, so "C:\In\Letter.Doc"
                    ' becomes "c:\in\letter.pdf".
                    pdfFileName = Path.ChangeExtension(fileName.ToLower, ".pdf")
                End If
                Return SaveDocumentAs(doc, pdfFileName, wdFormatPDF)
            Else
                ret = DocConverterResult.DestinationFileNotCreate
            End If
        Else
            ret = DocConverterResult.OfficeComponentNotFound
        End If
        Return ret
    End Function
    Protected Function CreateWordApp() As Boolean
        Dim ret As Boolean = True
        Try
            ' Any failure while starting Word leaves _wordApp Nothing and returns False, which the
            ' constructor turns into an exception.
            _wordApp = New ApplicationClass
            _wordApp.Visible = False
        Catch ex As Exception
            _wordApp = Nothing
            ret = False
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' The disposing flag is not read. The first call quits Word and clears the reference, and
    ''' later calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            _wordApp.Quit()
            _wordApp = Nothing
            Me.disposedValue = True
        End If
    End Sub


#Region " IDisposable Support "
    ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        ' Called after the cleanup above has run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

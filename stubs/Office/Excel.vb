' Sostituto di Microsoft.Office.Interop.Excel (Excel non c'è): apre la cartella di lavoro (xlsx:
' zip di XML; xls binario alla meglio; altrimenti testo a colonne separate da tabulazioni), dà le
' celle alla ricerca e la esporta in PDF.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.Xml.Linq

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlFixedFormatType
        xlTypePDF = 0
        xlTypeXPS = 1
    End Enum

    Public Class Application
        Public Property Visible As Boolean

        Public ReadOnly Property Workbooks As New Workbooks()

        ''' <summary>
        ''' The body is empty, unlike Excel's Quit, which ends the Excel process; here nothing
        ''' happens and opened workbooks stay in Workbooks.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly _aperte As New List(Of Workbook)

        ''' <summary>
        ''' Only Filename is used; every optional argument, Password and ReadOnly included, is
        ''' accepted and ignored, whereas Excel applies them when opening.
        ''' </summary>
        Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing, Optional ByVal Format As Object = Nothing,
                             Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal IgnoreReadOnlyRecommended As Object = Nothing,
                             Optional ByVal Origin As Object = Nothing, Optional ByVal Delimiter As Object = Nothing, Optional ByVal Editable As Object = Nothing, Optional ByVal Notify As Object = Nothing,
                             Optional ByVal Converter As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal Local As Object = Nothing, Optional ByVal CorruptLoad As Object = Nothing) As Workbook
            Dim cartella As New Workbook(Me, Filename)
            _aperte.Add(cartella)
            Return cartella
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _aperte.Count
            End Get
        End Property

        ''' <summary>Per posizione (da 1) o per nome del file.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Workbook
            Get
                If TypeOf Index Is String Then
                    For Each w As Workbook In _aperte
                        If String.Equals(w.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return w
                    Next
                ElseIf CInt(Index) >= 1 AndAlso CInt(Index) <= _aperte.Count Then
                    Return _aperte(CInt(Index) - 1)
                End If
                Throw New COMException("Indice non valido.")
            End Get
        End Property

        Friend Sub Chiudi(ByVal cartella As Workbook)
            _aperte.Remove(cartella)
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly _elenco As Workbooks
        Private ReadOnly _fogli As New List(Of Worksheet)

        Friend Sub New(ByVal elenco As Workbooks, ByVal percorso As String)
            _elenco = elenco
            Name = Path.GetFileName(percorso.Replace("\"c, "/"c))
            Dim b() As Byte
            Try
                b = Testo.Leggi(percorso)
            Catch ex As IOException
                Throw New COMException("Impossibile trovare " & percorso, ex)
            End Try
            If Testo.EZip(b) Then
                LeggiXlsx(Testo.PartiZip(b))
            ElseIf Testo.EOle(b) Then
                Dim foglio As New Worksheet("Foglio1")
                Dim r As Integer = 1
                For Each riga As String In Testo.TestoBinario(b)
                    foglio.Valori(Tuple.Create(r, 1)) = riga
                    r += 1
                Next
                _fogli.Add(foglio)
            Else
                Dim foglio As New Worksheet("Foglio1")
                Dim righe() As String = Testo.TestoSemplice(b).Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
                For r As Integer = 0 To righe.Length - 1
                    Dim celle() As String = righe(r).Split(ControlChars.Tab)
                    For c As Integer = 0 To celle.Length - 1
                        If celle(c) <> "" Then foglio.Valori(Tuple.Create(r + 1, c + 1)) = celle(c)
                    Next
                Next
                _fogli.Add(foglio)
            End If
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property Worksheets As New Sheets(_fogli)

        ''' <summary>
        ''' The body is empty, whereas Excel's Activate brings the workbook's window to the front;
        ''' here the call has no effect.
        ''' </summary>
        Public Sub Activate()
        End Sub

        Public Sub ExportAsFixedFormat(ByVal Type As XlFixedFormatType, Optional ByVal Filename As Object = Nothing, Optional ByVal Quality As Object = Nothing, Optional ByVal IncludeDocProperties As Object = Nothing,
                                       Optional ByVal IgnorePrintAreas As Object = Nothing, Optional ByVal From As Object = Nothing, Optional ByVal [To] As Object = Nothing,
                                       Optional ByVal OpenAfterPublish As Object = Nothing, Optional ByVal FixedFormatExtClassPtr As Object = Nothing)
            ' Excel also exports XPS and renders formatted pages that honour Quality, From, To and
            ' OpenAfterPublish; this stub refuses XPS, ignores those arguments and passes the used
            ' cells to Testo.ScriviPdf as tab-joined text lines.
            If Type <> XlFixedFormatType.xlTypePDF Then Throw New COMException("Solo PDF")
            Dim righe As New List(Of String)
            For Each foglio As Worksheet In _fogli
                If _fogli.Count > 1 Then righe.Add(foglio.Name)
                Dim usata As Range = foglio.UsedRange
                For r As Integer = usata.Riga1 To usata.Riga2
                    Dim celle As New List(Of String)
                    For c As Integer = usata.Colonna1 To usata.Colonna2
                        celle.Add(Convert.ToString(foglio.Cells(r, c).Value, CultureInfo.CurrentCulture))
                    Next
                    righe.Add(String.Join(vbTab, celle).TrimEnd())
                Next
            Next
            Testo.ScriviPdf(CStr(Filename), righe)
        End Sub

        ''' <summary>
        ''' SaveChanges and Filename are ignored, so the workbook is only dropped from Workbooks and
        ''' nothing is saved, whereas Excel may save it or prompt.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
            _elenco.Chiudi(Me)
        End Sub

        ''' <summary>xlsx: fogli nell'ordine di xl/workbook.xml, stringhe condivise, numeri e booleani.</summary>
        Private Sub LeggiXlsx(ByVal parti As Dictionary(Of String, XDocument))
            Dim condivise As New List(Of String)
            If parti.ContainsKey("xl/sharedStrings.xml") Then
                For Each si As XElement In parti("xl/sharedStrings.xml").Root.Elements().Where(Function(x) x.Name.LocalName = "si")
                    condivise.Add(String.Concat(si.Descendants().Where(Function(x) x.Name.LocalName = "t").Select(Function(x) x.Value)))
                Next
            End If
            Dim destinazioni As New Dictionary(Of String, String)
            If parti.ContainsKey("xl/_rels/workbook.xml.rels") Then
                For Each rel As XElement In parti("xl/_rels/workbook.xml.rels").Root.Elements()
                    Dim t As String = CStr(rel.Attribute("Target"))
                    destinazioni(CStr(rel.Attribute("Id"))) = If(t.StartsWith("/"), t.TrimStart("/"c), "xl/" & t)
                Next
            End If
            If Not parti.ContainsKey("xl/workbook.xml") Then Return
            For Each s As XElement In parti("xl/workbook.xml").Descendants().Where(Function(x) x.Name.LocalName = "sheet")
                Dim foglio As New Worksheet(CStr(s.Attribute("name")))
                Dim id As String = s.Attributes().Where(Function(a) a.Name.LocalName = "id").Select(Function(a) a.Value).FirstOrDefault()
                If id IsNot Nothing AndAlso destinazioni.ContainsKey(id) AndAlso parti.ContainsKey(destinazioni(id)) Then
                    For Each c As XElement In parti(destinazioni(id)).Descendants().Where(Function(x) x.Name.LocalName = "c")
                        Dim rif As String = CStr(c.Attribute("r"))
                        Dim v As XElement = c.Elements().FirstOrDefault(Function(x) x.Name.LocalName = "v")
                        Dim valore As Object = Nothing
                        Select Case CStr(c.Attribute("t"))
                            Case "s" : If v IsNot Nothing Then valore = condivise(CInt(v.Value))
                            Case "inlineStr" : valore = String.Concat(c.Descendants().Where(Function(x) x.Name.LocalName = "t").Select(Function(x) x.Value))
                            Case "b" : If v IsNot Nothing Then valore = (v.Value = "1")
                            Case "str", "e" : If v IsNot Nothing Then valore = v.Value
                            ' Numbers always become Double without any look at cell formats, so
                            ' date cells read back as serial numbers, whereas Excel's Value gives
                            ' a Date for date-formatted cells.
                            Case Else
                                Dim numero As Double
                                If v IsNot Nothing AndAlso Double.TryParse(v.Value, NumberStyles.Float, CultureInfo.InvariantCulture, numero) Then valore = numero
                        End Select
                        If valore IsNot Nothing AndAlso rif IsNot Nothing Then foglio.Valori(Worksheet.Posizione(rif)) = valore
                    Next
                End If
                _fogli.Add(foglio)
            Next
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly _fogli As List(Of Worksheet)

        Friend Sub New(ByVal fogli As List(Of Worksheet))
            _fogli = fogli
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _fogli.Count
            End Get
        End Property

        ''' <summary>Per posizione (da 1) o per nome del foglio.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                ' An unknown name makes First throw InvalidOperationException, while Excel raises
                ' a COMException, as the numeric branch below does.
                If TypeOf Index Is String Then Return _fogli.First(Function(f) String.Equals(f.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If CInt(Index) < 1 OrElse CInt(Index) > _fogli.Count Then Throw New COMException("Indice non valido.")
                Return _fogli(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend ReadOnly Valori As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        Friend Sub New(ByVal nome As String)
            Name = nome
        End Sub

        Public ReadOnly Property Name As String

        ''' <summary>Dalla prima all'ultima riga e colonna usate (A1 se il foglio è vuoto).</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                If Valori.Count = 0 Then Return New Range(Me, 1, 1, 1, 1)
                Return New Range(Me, Valori.Keys.Min(Function(k) k.Item1), Valori.Keys.Min(Function(k) k.Item2), Valori.Keys.Max(Function(k) k.Item1), Valori.Keys.Max(Function(k) k.Item2))
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1048576, 16384)
            End Get
        End Property

        ''' <summary>"B3" diventa (3, 2).</summary>
        Friend Shared Function Posizione(ByVal rif As String) As Tuple(Of Integer, Integer)
            Dim colonna As Integer = 0, i As Integer = 0
            Do While i < rif.Length AndAlso Char.IsLetter(rif(i))
                colonna = colonna * 26 + (AscW(Char.ToUpperInvariant(rif(i))) - 64)
                i += 1
            Loop
            Return Tuple.Create(CInt(rif.Substring(i)), colonna)
        End Function
    End Class

    Public Class Range
        Private ReadOnly _foglio As Worksheet
        Private ReadOnly _conta As Integer
        Friend ReadOnly Riga1, Colonna1, Riga2, Colonna2 As Integer

        Friend Sub New(ByVal foglio As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer, Optional ByVal conta As Integer = -1)
            _foglio = foglio
            Riga1 = r1 : Colonna1 = c1 : Riga2 = r2 : Colonna2 = c2
            _conta = conta
        End Sub

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(_foglio, Riga1, Colonna1, Riga2, Colonna2, Riga2 - Riga1 + 1)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(_foglio, Riga1, Colonna1, Riga2, Colonna2, Colonna2 - Colonna1 + 1)
            End Get
        End Property

        ''' <summary>Riga e colonna (da 1) della prima cella del range.</summary>
        Public ReadOnly Property Row As Integer
            Get
                Return Riga1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return Colonna1
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return If(_conta >= 0, _conta, (Riga2 - Riga1 + 1) * (Colonna2 - Colonna1 + 1))
            End Get
        End Property

        ''' <summary>La cella alla riga e colonna date, contate dall'angolo del range (da 1).</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Range
            Get
                Dim r As Integer = Riga1 + CInt(RowIndex) - 1, c As Integer = Colonna1 + CInt(ColumnIndex) - 1
                Return New Range(_foglio, r, c, r, c)
            End Get
        End Property

        ''' <summary>Il valore della prima cella: testo, numero, booleano o Nothing se vuota.</summary>
        Public ReadOnly Property Value As Object
            Get
                ' Only the top-left cell is read, and Value cannot be set, whereas Excel's Value
                ' returns a two-dimensional array for a multi-cell range and is writable.
                Dim v As Object = Nothing
                _foglio.Valori.TryGetValue(Tuple.Create(Riga1, Colonna1), v)
                Return v
            End Get
        End Property
    End Class

End Namespace

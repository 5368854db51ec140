' Parte comune dei sostituti di Word ed Excel (nessuna libreria corrispondente): il testo leggibile
' di un file (docx/xlsx/xps = zip di XML, rtf, txt, doc/xls binari alla meglio) e un PDF di righe
' di testo scritto con iTextSharp.
Imports System.Collections.Generic
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

''' <summary>
''' Turns file bytes into lines of text and writes lines back out as PDF or RTF for the Office
''' stubs. TestoDocumento picks the reader from the first bytes. A zip yields Word paragraphs from
''' word/document.xml, or else the UnicodeString of XPS Glyphs page by page in natural order. An OLE
''' file yields runs of at least four readable characters, scanned first as UTF-16 and then as code
''' page 1252. An RTF header sends the text through regex stripping. Anything else is decoded as
''' plain text and split on line breaks. ScriviPdf and ScriviRtf write those lines, resolving paths
''' through Percorsi.PercorsoReale.
''' </summary>
Friend Module Testo

    Public Function Leggi(ByVal percorso As String) As Byte()
        Return File.ReadAllBytes(Percorsi.PercorsoReale(percorso))
    End Function

    Public Function EZip(ByVal b() As Byte) As Boolean
        Return b.Length > 3 AndAlso b(0) = &H50 AndAlso b(1) = &H4B
    End Function

    Public Function EOle(ByVal b() As Byte) As Boolean
        Return b.Length > 8 AndAlso b(0) = &HD0 AndAlso b(1) = &HCF AndAlso b(2) = &H11 AndAlso b(3) = &HE0
    End Function

    Public Function EPdf(ByVal b() As Byte) As Boolean
        Return b.Length > 4 AndAlso Encoding.ASCII.GetString(b, 0, 5) = "%PDF-"
    End Function

    ''' <summary>Le parti XML di uno zip (docx, xlsx, xps), per nome.</summary>
    Public Function PartiZip(ByVal b() As Byte) As Dictionary(Of String, XDocument)
        Dim parti As New Dictionary(Of String, XDocument)(StringComparer.OrdinalIgnoreCase)
        Using archivio As New ZipArchive(New MemoryStream(b), ZipArchiveMode.Read)
            For Each voce As ZipArchiveEntry In archivio.Entries
                If voce.FullName.EndsWith(".xml", StringComparison.OrdinalIgnoreCase) OrElse voce.FullName.EndsWith(".fpage", StringComparison.OrdinalIgnoreCase) OrElse voce.FullName.EndsWith(".rels", StringComparison.OrdinalIgnoreCase) Then
                    Try
                        Using s = voce.Open()
                            parti(voce.FullName.TrimStart("/"c)) = XDocument.Load(s)
                        End Using
                    Catch ex As Exception
                    End Try
                End If
            Next
        End Using
        Return parti
    End Function

    ''' <summary>Il testo di un documento, un paragrafo per riga.</summary>
    Public Function TestoDocumento(ByVal b() As Byte) As List(Of String)
        Dim righe As New List(Of String)
        If EZip(b) Then
            Dim parti = PartiZip(b)
            If parti.ContainsKey("word/document.xml") Then
                ' Word: w:p paragrafi, w:t testo, w:tab e w:br.
                For Each p As XElement In parti("word/document.xml").Descendants().Where(Function(x) x.Name.LocalName = "p")
                    Dim riga As New StringBuilder
                    For Each x As XElement In p.Descendants()
                        Select Case x.Name.LocalName
                            Case "t" : riga.Append(x.Value)
                            Case "tab" : riga.Append(vbTab)
                            Case "br", "cr" : riga.Append(vbLf)
                        End Select
                    Next
                    righe.Add(riga.ToString())
                Next
            Else
                ' XPS: il testo sta negli attributi UnicodeString dei Glyphs di ogni pagina.
                For Each nome As String In parti.Keys.Where(Function(k) k.EndsWith(".fpage", StringComparison.OrdinalIgnoreCase)).OrderBy(Function(k) k, New OrdineNaturale())
                    For Each g As XElement In parti(nome).Descendants().Where(Function(x) x.Name.LocalName = "Glyphs")
                        righe.Add(CStr(g.Attribute("UnicodeString")))
                    Next
                Next
            End If
        ElseIf EOle(b) Then
            righe.AddRange(TestoBinario(b))
        ElseIf b.Length > 5 AndAlso Encoding.ASCII.GetString(b, 0, 5) = "{\rtf" Then
            righe.AddRange(TestoRtf(Encoding.GetEncoding(1252).GetString(b)).Split(ControlChars.Lf))
        Else
            righe.AddRange(TestoSemplice(b).Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf))
        End If
        Return righe
    End Function

    ''' <summary>Testo semplice: UTF-8/UTF-16 se il BOM o i byte lo dicono, altrimenti ANSI 1252.</summary>
    Public Function TestoSemplice(ByVal b() As Byte) As String
        If b.Length >= 2 AndAlso ((b(0) = &HFF AndAlso b(1) = &HFE) OrElse (b(0) = &HFE AndAlso b(1) = &HFF)) Then Return New StreamReader(New MemoryStream(b), True).ReadToEnd()
        Try
            Return New UTF8Encoding(False, True).GetString(b).TrimStart(ChrW(&HFEFF))
        Catch ex As DecoderFallbackException
            Return Encoding.GetEncoding(1252).GetString(b)
        End Try
    End Function

    ''' <summary>RTF senza parole di controllo e gruppi di intestazione (alla meglio).</summary>
    Private Function TestoRtf(ByVal rtf As String) As String
        rtf = Regex.Replace(rtf, "\{\\\*[^{}]*\}|\{\\(fonttbl|colortbl|stylesheet|info)([^{}]|\{[^{}]*\})*\}", "")
        rtf = Regex.Replace(rtf, "\\'([0-9a-fA-F]{2})", Function(m) Encoding.GetEncoding(1252).GetString(New Byte() {Convert.ToByte(m.Groups(1).Value, 16)}))
        rtf = Regex.Replace(rtf, "\\(par|line)\b ?", vbLf)
        rtf = Regex.Replace(rtf, "\\tab\b ?", vbTab)
        rtf = Regex.Replace(rtf, "\\u(-?\d+)\??", Function(m) ChrW(CInt(m.Groups(1).Value) And &HFFFF))
        rtf = Regex.Replace(rtf, "\\[a-zA-Z]+-?\d* ?", "")
        Return rtf.Replace("\{", "{").Replace("\}", "}").Replace("\\", "\").Replace("{", "").Replace("}", "").Replace(vbCr, "").Trim()
    End Function

    ''' <summary>
    ''' Doc/xls binari (OLE): le sequenze di almeno quattro caratteri leggibili, in UTF-16 e in
    ''' ANSI, alla meglio.
    ''' </summary>
    Public Function TestoBinario(ByVal b() As Byte) As List(Of String)
        Dim righe As New List(Of String)
        Dim ansi As Encoding = Encoding.GetEncoding(1252)
        Dim corrente As New StringBuilder
        For i As Integer = 0 To b.Length - 2 Step 2
            Dim c As Char = ChrW(b(i) Or (CInt(b(i + 1)) << 8))
            If Leggibile(c) Then
                corrente.Append(c)
            Else
                If corrente.Length >= 4 Then righe.Add(corrente.ToString())
                corrente.Clear()
            End If
        Next
        If corrente.Length >= 4 Then righe.Add(corrente.ToString())
        corrente.Clear()
        For Each c As Char In ansi.GetString(b)
            If Leggibile(c) Then
                corrente.Append(c)
            Else
                If corrente.Length >= 4 Then righe.Add(corrente.ToString())
                corrente.Clear()
            End If
        Next
        If corrente.Length >= 4 Then righe.Add(corrente.ToString())
        Return righe
    End Function

    Private Function Leggibile(ByVal c As Char) As Boolean
        Return (c >= " "c AndAlso c <= "~"c) OrElse (c >= ChrW(&HA0) AndAlso c <= ChrW(&H17F)) OrElse c = vbTab
    End Function

    ''' <summary>Un PDF A4 con le righe date, in Helvetica (caratteri della tabella 1252).</summary>
    Public Sub ScriviPdf(ByVal percorso As String, ByVal righe As IEnumerable(Of String))
        Dim documento As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 50, 50, 50, 50)
        Using fs As New FileStream(Percorsi.PercorsoReale(percorso), FileMode.Create)
            iTextSharp.text.pdf.PdfWriter.GetInstance(documento, fs)
            documento.Open()
            Dim carattere = iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA, 11)
            documento.Add(New iTextSharp.text.Paragraph(" ", carattere))
            For Each riga As String In righe
                documento.Add(New iTextSharp.text.Paragraph(If(riga = "", " ", riga.Replace(vbTab, "    ")), carattere))
            Next
            documento.Close()
        End Using
    End Sub

    ''' <summary>Un RTF semplice con le righe date.</summary>
    Public Sub ScriviRtf(ByVal percorso As String, ByVal righe As IEnumerable(Of String))
        Dim sb As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Calibri;}}\f0\fs22" & vbCrLf)
        For Each riga As String In righe
            For Each c As Char In riga
                Select Case c
                    Case "\"c, "{"c, "}"c : sb.Append("\").Append(c)
                    Case vbTab : sb.Append("\tab ")
                    Case Else
                        If AscW(c) < 128 Then sb.Append(c) Else sb.Append("\u" & CShort(AscW(c) - If(AscW(c) > 32767, 65536, 0)).ToString() & "?")
                End Select
            Next
            sb.Append("\par" & vbCrLf)
        Next
        sb.Append("}")
        File.WriteAllText(Percorsi.PercorsoReale(percorso), sb.ToString(), Encoding.ASCII)
    End Sub

    ''' <summary>Ordina "Page10" dopo "Page2".</summary>
    Private Class OrdineNaturale
        Implements IComparer(Of String)

        Public Function Compare(ByVal x As String, ByVal y As String) As Integer Implements IComparer(Of String).Compare
            Dim chiave = Function(s As String) Regex.Replace(s, "\d+", Function(m) m.Value.PadLeft(10, "0"c))
            Return String.Compare(chiave(x), chiave(y), StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

End Module

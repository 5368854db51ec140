' Sostituto di NAPS2.Console (programma di scansione): "-o file.pdf" scrive il PDF delle pagine
' acquisite dallo scanner dei sostituti (Scanner.vb), "-i file -n 0 -o file.bmp" esporta la prima
' pagina del file dato come immagine. Le altre opzioni di NAPS2 sono accettate e ignorate, tranne
' il formato e la risoluzione della pagina bianca, letti dal profilo in ..\data\profiles.xml.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.Xml.Linq

Module Naps2Console

    Private _verboso As Boolean

    ' Avviato con un percorso a barre rovesciate, Mono prende come cartella dell'applicazione quella
    ' sopra Naps2; le librerie e il profilo si cercano quindi nella cartella vera di questo file.
    Private ReadOnly Cartella As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, "/"c))

    Function Main(ByVal args() As String) As Integer
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(s, e)
                                                                Dim dll As String = Path.Combine(Cartella, New Reflection.AssemblyName(e.Name).Name & ".dll")
                                                                Return If(File.Exists(dll), Reflection.Assembly.LoadFrom(dll), Nothing)
                                                            End Function
        Dim uscita As String = Nothing, ingresso As String = Nothing, profilo As String = Nothing
        Dim numero As Integer = -1
        For i As Integer = 0 To args.Length - 1
            Select Case args(i)
                Case "-o", "--output" : uscita = Percorsi.PercorsoReale(Valore(args, i))
                Case "-i", "--import" : ingresso = Percorsi.PercorsoReale(Valore(args, i))
                Case "-n", "--number" : numero = CInt(Valore(args, i))
                ' The profile name is only echoed in the verbose message, and the blank page
                ' always takes its size from the first ScanProfile in profiles.xml, whereas NAPS2
                ' scans with the profile named here.
                Case "-p", "--profile" : profilo = Valore(args, i)
                Case "-v", "--verbose" : _verboso = True
            End Select
        Next
        Try
            If uscita Is Nothing Then Throw New ArgumentException("Manca -o")
            Dim pagine As New List(Of Bitmap)
            If ingresso IsNot Nothing Then pagine.AddRange(Importa(ingresso))
            If numero < 0 Then numero = If(ingresso Is Nothing, 1, 0)
            For n As Integer = 1 To numero
                Scrivi("Scansione " & n & " con il profilo " & If(profilo, "predefinito"))
                pagine.AddRange(Scansiona())
            Next
            If pagine.Count = 0 Then Throw New InvalidOperationException("Nessuna pagina.")
            Scrivi("Esportazione di " & pagine.Count & " pagine in " & uscita)
            If Path.GetExtension(uscita).ToLowerInvariant() = ".pdf" Then
                ScriviPdf(uscita, pagine)
            Else
                ' Only the first page is written, even to a .tif, whereas NAPS2 writes every page,
                ' either into one multi-page TIFF or into numbered image files.
                pagine(0).Save(uscita, Formato(uscita))
            End If
            Scrivi("Fatto.")
            Return 0
        Catch ex As Exception
            Console.WriteLine("Errore: " & ex.Message)
            Return 1
        End Try
    End Function

    Private Function Valore(ByVal args() As String, ByRef i As Integer) As String
        i += 1
        Return If(i < args.Length, args(i), "")
    End Function

    Private Sub Scrivi(ByVal testo As String)
        If _verboso Then Console.WriteLine(testo)
    End Sub

    ''' <summary>Le immagini della cartella dello scanner (ogni fotogramma di un TIFF è una pagina), o una pagina bianca.</summary>
    Private Function Scansiona() As List(Of Bitmap)
        Dim pagine As New List(Of Bitmap)
        For Each file As String In Scanner.Pagine()
            Using immagine As Image = Image.FromFile(file)
                Dim fotogrammi As Integer = If(immagine.FrameDimensionsList.Contains(FrameDimension.Page.Guid), immagine.GetFrameCount(FrameDimension.Page), 1)
                For f As Integer = 0 To fotogrammi - 1
                    If fotogrammi > 1 Then immagine.SelectActiveFrame(FrameDimension.Page, f)
                    Dim pagina As New Bitmap(immagine)
                    If immagine.HorizontalResolution > 0 AndAlso immagine.VerticalResolution > 0 Then pagina.SetResolution(immagine.HorizontalResolution, immagine.VerticalResolution)
                    pagine.Add(pagina)
                Next
            End Using
        Next
        If pagine.Count = 0 Then pagine.Add(PaginaBianca())
        Return pagine
    End Function

    ''' <summary>Una pagina bianca del formato e della risoluzione del profilo (A4 a 200 dpi se manca).</summary>
    Private Function PaginaBianca() As Bitmap
        Dim formato As String = "A4", dpi As Integer = 200
        Try
            Dim xml = XDocument.Load(Path.Combine(Cartella, "..", "data", "profiles.xml"))
            Dim p = xml.Descendants("ScanProfile").First()
            If p.Element("PageSize") IsNot Nothing AndAlso p.Element("PageSize").Value <> "" Then formato = p.Element("PageSize").Value
            If p.Element("Resolution") IsNot Nothing Then Integer.TryParse(p.Element("Resolution").Value.Replace("Dpi", ""), dpi)
        Catch ex As Exception
        End Try
        Dim mm As SizeF
        Select Case formato
            Case "A3" : mm = New SizeF(297, 420)
            Case "A5" : mm = New SizeF(148, 210)
            Case "B4" : mm = New SizeF(250, 353)
            Case "Letter" : mm = New SizeF(215.9F, 279.4F)
            Case Else : mm = New SizeF(210, 297)
        End Select
        Dim pagina As New Bitmap(CInt(mm.Width / 25.4F * dpi), CInt(mm.Height / 25.4F * dpi))
        pagina.SetResolution(dpi, dpi)
        Using g = Graphics.FromImage(pagina)
            g.Clear(Color.White)
        End Using
        Return pagina
    End Function

    ''' <summary>Le pagine di un PDF (disegnate da pdfium a 200 dpi) o di un'immagine.</summary>
    Private Function Importa(ByVal file As String) As List(Of Bitmap)
        Dim pagine As New List(Of Bitmap)
        If Path.GetExtension(file).ToLowerInvariant() <> ".pdf" Then
            pagine.Add(New Bitmap(file))
            Return pagine
        End If
        Using lettore = Docnet.Core.DocLib.Instance.GetDocReader(IO.File.ReadAllBytes(file), New Docnet.Core.Models.PageDimensions(200 / 72.0))
            For i As Integer = 0 To lettore.GetPageCount() - 1
                Using p = lettore.GetPageReader(i)
                    Dim larghezza As Integer = p.GetPageWidth(), altezza As Integer = p.GetPageHeight()
                    Dim bgra() As Byte = p.GetImage(New Docnet.Core.Converters.NaiveTransparencyRemover(255, 255, 255), Docnet.Core.Models.RenderFlags.RenderAnnotations)
                    Dim bmp As New Bitmap(larghezza, altezza, PixelFormat.Format32bppArgb)
                    Dim dati As BitmapData = bmp.LockBits(New Rectangle(0, 0, larghezza, altezza), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                    For riga As Integer = 0 To altezza - 1
                        Marshal.Copy(bgra, riga * larghezza * 4, dati.Scan0 + riga * dati.Stride, larghezza * 4)
                    Next
                    bmp.UnlockBits(dati)
                    bmp.SetResolution(200, 200)
                    pagine.Add(bmp)
                End Using
            Next
        End Using
        Return pagine
    End Function

    ''' <summary>Un PDF con una pagina per immagine, grande quanto l'immagine alla sua risoluzione.</summary>
    Private Sub ScriviPdf(ByVal file As String, ByVal pagine As List(Of Bitmap))
        Dim documento As New iTextSharp.text.Document()
        Using fs As New FileStream(file, FileMode.Create)
            iTextSharp.text.pdf.PdfWriter.GetInstance(documento, fs)
            documento.AddCreator("NAPS2")
            For Each pagina As Bitmap In pagine
                Dim dpiX As Single = If(pagina.HorizontalResolution > 0, pagina.HorizontalResolution, 200)
                Dim dpiY As Single = If(pagina.VerticalResolution > 0, pagina.VerticalResolution, 200)
                Dim larghezza As Single = pagina.Width / dpiX * 72, altezza As Single = pagina.Height / dpiY * 72
                documento.SetPageSize(New iTextSharp.text.Rectangle(larghezza, altezza))
                documento.SetMargins(0, 0, 0, 0)
                If documento.IsOpen() Then documento.NewPage() Else documento.Open()
                Using ms As New MemoryStream()
                    pagina.Save(ms, ImageFormat.Jpeg)
                    Dim img = iTextSharp.text.Image.GetInstance(ms.ToArray())
                    img.ScaleAbsolute(larghezza, altezza)
                    img.SetAbsolutePosition(0, 0)
                    documento.Add(img)
                End Using
            Next
            documento.Close()
        End Using
    End Sub

    Private Function Formato(ByVal file As String) As ImageFormat
        Select Case Path.GetExtension(file).ToLowerInvariant()
            Case ".png" : Return ImageFormat.Png
            Case ".jpg", ".jpeg" : Return ImageFormat.Jpeg
            Case ".tif", ".tiff" : Return ImageFormat.Tiff
            Case Else : Return ImageFormat.Bmp
        End Select
    End Function

End Module

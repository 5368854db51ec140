' Sostituto di PdfiumViewer (visualizzatore PDF su pdfium.dll di Windows). Apre il PDF, mostra le
' pagine come le disegna Docnet.Core (pdfium per Linux) e dà un PrintDocument per la stampa. Se la
' libreria nativa non si carica, ogni pagina è un foglio bianco con il suo numero.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Docnet.Core
Imports Docnet.Core.Models

Namespace PdfiumViewer

    Public Enum PdfViewerZoomMode
        FitHeight
        FitWidth
        FitBest
    End Enum

    Public Enum PdfPrintMode
        ShrinkToMargin
        CutMargin
    End Enum

    Public Class PdfDocument
        Implements IDisposable

        Private ReadOnly _bytes() As Byte
        Private ReadOnly _password As String
        Private ReadOnly _dimensioni As New List(Of SizeF)
        Friend ReadOnly Disegnabile As Boolean

        Private Sub New(ByVal percorso As String, ByVal password As String)
            _bytes = File.ReadAllBytes(If(File.Exists(percorso), percorso, percorso.Replace("\"c, "/"c)))
            _password = password
            Try
                ' A scala 1 pdfium dà le misure in punti (1/72 di pollice).
                Using lettore = DocLib.Instance.GetDocReader(_bytes, _password, New PageDimensions(1.0))
                    For i As Integer = 0 To lettore.GetPageCount() - 1
                        Using pagina = lettore.GetPageReader(i)
                            _dimensioni.Add(New SizeF(pagina.GetPageWidth(), pagina.GetPageHeight()))
                        End Using
                    Next
                End Using
                Disegnabile = True
            Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException OrElse TypeOf ex Is TypeInitializationException
                ' Where PdfiumViewer cannot open a document without its native library, this stub
                ' still loads it: page sizes (rotation applied) come from iTextSharp, and
                ' Disegnabile stays false, so pages are later drawn as blank sheets.
                Dim reader As New iTextSharp.text.pdf.PdfReader(_bytes)
                For i As Integer = 1 To reader.NumberOfPages
                    Dim r = reader.GetPageSizeWithRotation(i)
                    _dimensioni.Add(New SizeF(r.Width, r.Height))
                Next
                reader.Close()
            End Try
        End Sub

        ''' <summary>Come PdfiumViewer: per un PDF protetto chiede la password finché è giusta o si annulla.</summary>
        Public Shared Function Load(ByVal owner As IWin32Window, ByVal path As String) As PdfDocument
            Dim password As String = Nothing
            Do
                Try
                    Return New PdfDocument(path, password)
                Catch ex As Docnet.Core.Exceptions.DocnetException When ex.Message.Contains("password")
                    password = ChiediPassword(owner)
                    If password Is Nothing Then Throw
                End Try
            Loop
        End Function

        Private Shared Function ChiediPassword(ByVal owner As IWin32Window) As String
            Using f As New Form With {.Text = "Password", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(300, 90), .MinimizeBox = False, .MaximizeBox = False}
                Dim testo As New TextBox With {.UseSystemPasswordChar = True, .Bounds = New Rectangle(10, 28, 280, 22)}
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(130, 58, 75, 25)}
                Dim annulla As New Button With {.Text = "Annulla", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(215, 58, 75, 25)}
                f.Controls.AddRange(New Control() {New Label With {.Text = "Il documento è protetto: inserisci la password.", .Bounds = New Rectangle(10, 6, 280, 18)}, testo, ok, annulla})
                f.AcceptButton = ok
                f.CancelButton = annulla
                Return If(f.ShowDialog(owner) = DialogResult.OK, testo.Text, Nothing)
            End Using
        End Function

        Public ReadOnly Property PageCount As Integer
            Get
                Return _dimensioni.Count
            End Get
        End Property

        Friend ReadOnly Property Dimensione(ByVal pagina As Integer) As SizeF
            Get
                Return _dimensioni(pagina)
            End Get
        End Property

        ''' <summary>Il testo di tutte le pagine ("" se pdfium non c'è).</summary>
        Friend Function Testo() As String
            If Not Disegnabile Then Return ""
            Dim sb As New System.Text.StringBuilder
            Using lettore = DocLib.Instance.GetDocReader(_bytes, _password, New PageDimensions(1.0))
                For i As Integer = 0 To lettore.GetPageCount() - 1
                    Using pagina = lettore.GetPageReader(i)
                        sb.AppendLine(pagina.GetText())
                    End Using
                Next
            End Using
            Return sb.ToString()
        End Function

        ''' <summary>La pagina (da 0) come immagine su fondo bianco, scala 1 = 72 dpi.</summary>
        Friend Function Disegna(ByVal pagina As Integer, ByVal scala As Double) As Bitmap
            Dim misura As SizeF = _dimensioni(pagina)
            ' Without pdfium this stub draws a white sheet of the page's measured size bearing
            ' only its number, where PdfiumViewer cannot render at all; the font grows with scala
            ' but never drops below 8 points.
            If Not Disegnabile Then
                Dim foglio As New Bitmap(Math.Max(1, CInt(misura.Width * scala)), Math.Max(1, CInt(misura.Height * scala)))
                Using g = Graphics.FromImage(foglio), f As New Font(FontFamily.GenericSansSerif, CSng(Math.Max(8, 24 * scala)))
                    g.Clear(Color.White)
                    g.DrawString("Pagina " & (pagina + 1), f, Brushes.Gray, 10, 10)
                End Using
                Return foglio
            End If
            Using lettore = DocLib.Instance.GetDocReader(_bytes, _password, New PageDimensions(scala)), p = lettore.GetPageReader(pagina)
                Dim larghezza As Integer = p.GetPageWidth(), altezza As Integer = p.GetPageHeight()
                Dim bgra() As Byte = p.GetImage(New Docnet.Core.Converters.NaiveTransparencyRemover(255, 255, 255), RenderFlags.RenderAnnotations)
                Dim bmp As New Bitmap(larghezza, altezza, PixelFormat.Format32bppArgb)
                Dim dati As BitmapData = bmp.LockBits(New Rectangle(0, 0, larghezza, altezza), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
                For riga As Integer = 0 To altezza - 1
                    Marshal.Copy(bgra, riga * larghezza * 4, dati.Scan0 + riga * dati.Stride, larghezza * 4)
                Next
                bmp.UnlockBits(dati)
                Return bmp
            End Using
        End Function

        Public Function CreatePrintDocument(ByVal printMode As PdfPrintMode) As PrintDocument
            Return New StampaPdf(Me, printMode)
        End Function

        Public Function CreatePrintDocument() As PrintDocument
            Return CreatePrintDocument(PdfPrintMode.CutMargin)
        End Function

        ''' <summary>
        ''' Empty in this stub, so nothing is released, whereas PdfiumViewer's PdfDocument.Dispose
        ''' closes the native pdfium document; bitmaps already returned by Disegna stay with their
        ''' callers.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Stampa le pagine scelte, ognuna adattata al foglio.</summary>
    Friend Class StampaPdf
        Inherits PrintDocument

        Private ReadOnly _documento As PdfDocument
        Private ReadOnly _modo As PdfPrintMode
        Private _pagina As Integer
        Private _ultima As Integer

        Public Sub New(ByVal documento As PdfDocument, ByVal modo As PdfPrintMode)
            _documento = documento
            _modo = modo
        End Sub

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            _pagina = 0
            _ultima = _documento.PageCount - 1
            If PrinterSettings.PrintRange = PrintRange.SomePages Then
                _pagina = Math.Max(0, PrinterSettings.FromPage - 1)
                _ultima = Math.Min(_ultima, PrinterSettings.ToPage - 1)
            End If
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim area As Rectangle = If(_modo = PdfPrintMode.ShrinkToMargin, e.MarginBounds, e.PageBounds)
            Dim misura As SizeF = _documento.Dimensione(_pagina)
            ' Le unità di stampa sono centesimi di pollice; la pagina è disegnata a 150 dpi.
            Dim fattore As Single = Math.Min(area.Width / (misura.Width / 72.0F * 100), area.Height / (misura.Height / 72.0F * 100))
            Using immagine = _documento.Disegna(_pagina, 150 / 72.0)
                e.Graphics.DrawImage(immagine, area.X, area.Y, misura.Width / 72.0F * 100 * fattore, misura.Height / 72.0F * 100 * fattore)
            End Using
            _pagina += 1
            e.HasMorePages = _pagina <= _ultima
        End Sub
    End Class

    ''' <summary>Controllo che scorre e ingrandisce il suo contenuto.</summary>
    Public Class PanningZoomingScrollControl
        Inherits ScrollableControl

        Private _zoom As Double = 1

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
            BackColor = Color.Gray
        End Sub

        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(ByVal value As Double)
                _zoom = Math.Max(0.05, Math.Min(20, value))
                Aggiorna()
            End Set
        End Property

        Public Sub ZoomIn()
            Zoom = _zoom * 1.2
        End Sub

        Public Sub ZoomOut()
            Zoom = _zoom / 1.2
        End Sub

        Protected Overridable Sub Aggiorna()
            Invalidate()
        End Sub
    End Class

    ''' <summary>Le pagine una sotto l'altra, adattate secondo ZoomMode, ruotate di 90° alla volta.</summary>
    Public Class PdfRenderer
        Inherits PanningZoomingScrollControl

        Private Const Spazio As Integer = 8
        Private _documento As PdfDocument
        Private _zoomMode As PdfViewerZoomMode = PdfViewerZoomMode.FitWidth
        Private _rotazione As Integer
        Private _tuttoSelezionato As Boolean
        Private ReadOnly _immagini As New Dictionary(Of Integer, Bitmap)
        Private _scalaImmagini As Double

        Public Property ZoomMode As PdfViewerZoomMode
            Get
                Return _zoomMode
            End Get
            Set(ByVal value As PdfViewerZoomMode)
                _zoomMode = value
                Zoom = 1
            End Set
        End Property

        Public Sub Load(ByVal document As PdfDocument)
            _documento = document
            _rotazione = 0
            _tuttoSelezionato = False
            AutoScrollPosition = Point.Empty
            Aggiorna()
        End Sub

        Public Sub RotateRight()
            _rotazione = (_rotazione + 1) Mod 4
            Aggiorna()
        End Sub

        Public Sub RotateLeft()
            _rotazione = (_rotazione + 3) Mod 4
            Aggiorna()
        End Sub

        Public Sub SelectAll()
            _tuttoSelezionato = True
        End Sub

        ''' <summary>Copia negli appunti il testo selezionato (tutto il documento dopo SelectAll).</summary>
        Public Sub CopySelection()
            If _documento Is Nothing OrElse Not _tuttoSelezionato Then Return
            Dim testo As String = _documento.Testo()
            If testo.Trim() <> "" Then Clipboard.SetText(testo)
        End Sub

        ''' <summary>Misura della pagina (da 0) a schermo, già ruotata.</summary>
        Private Function MisuraPagina(ByVal pagina As Integer, ByVal scala As Double) As Size
            Dim m As SizeF = _documento.Dimensione(pagina)
            If _rotazione Mod 2 = 1 Then m = New SizeF(m.Height, m.Width)
            Return New Size(CInt(m.Width * scala), CInt(m.Height * scala))
        End Function

        Private Function Scala() As Double
            Dim larghezza As Single = 1, altezza As Single = 1
            For i As Integer = 0 To _documento.PageCount - 1
                Dim m As SizeF = _documento.Dimensione(i)
                If _rotazione Mod 2 = 1 Then m = New SizeF(m.Height, m.Width)
                larghezza = Math.Max(larghezza, m.Width)
                altezza = Math.Max(altezza, m.Height)
            Next
            Dim perLarghezza As Double = (ClientSize.Width - 2 * Spazio - SystemInformation.VerticalScrollBarWidth) / larghezza
            Dim perAltezza As Double = (ClientSize.Height - 2 * Spazio) / altezza
            Dim adatta As Double = If(_zoomMode = PdfViewerZoomMode.FitWidth, perLarghezza, If(_zoomMode = PdfViewerZoomMode.FitHeight, perAltezza, Math.Min(perLarghezza, perAltezza)))
            Return Math.Max(0.05, adatta) * Zoom
        End Function

        Protected Overrides Sub Aggiorna()
            For Each b As Bitmap In _immagini.Values
                b.Dispose()
            Next
            _immagini.Clear()
            If _documento IsNot Nothing AndAlso ClientSize.Width > 0 Then
                _scalaImmagini = Scala()
                Dim totale As New Size(0, Spazio)
                For i As Integer = 0 To _documento.PageCount - 1
                    Dim m As Size = MisuraPagina(i, _scalaImmagini)
                    totale = New Size(Math.Max(totale.Width, m.Width + 2 * Spazio), totale.Height + m.Height + Spazio)
                Next
                AutoScrollMinSize = totale
            Else
                AutoScrollMinSize = Size.Empty
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Aggiorna()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _documento Is Nothing Then Return
            Dim y As Integer = Spazio + AutoScrollPosition.Y
            Dim larghezzaTotale As Integer = Math.Max(ClientSize.Width, AutoScrollMinSize.Width)
            For i As Integer = 0 To _documento.PageCount - 1
                Dim m As Size = MisuraPagina(i, _scalaImmagini)
                Dim zona As New Rectangle(AutoScrollPosition.X + (larghezzaTotale - m.Width) \ 2, y, m.Width, m.Height)
                If zona.IntersectsWith(e.ClipRectangle) Then
                    If Not _immagini.ContainsKey(i) Then
                        Dim b As Bitmap = _documento.Disegna(i, _scalaImmagini)
                        b.RotateFlip(CType(_rotazione, RotateFlipType))
                        _immagini(i) = b
                    End If
                    e.Graphics.DrawImage(_immagini(i), zona)
                End If
                y += m.Height + Spazio
            Next
        End Sub
    End Class

    Public Class PdfViewer
        Inherits UserControl

        Private _documento As PdfDocument

        ''' <summary>
        ''' Unlike PdfiumViewer's PdfViewer, which adds a toolbar with print and zoom buttons and a
        ''' bookmarks pane, this stub holds only the renderer, and DefaultPrinter is stored but
        ''' nothing here reads it.
        ''' </summary>
        Public Sub New()
            Renderer = New PdfRenderer() With {.Dock = DockStyle.Fill}
            Controls.Add(Renderer)
            AddHandler Renderer.MouseClick, Sub(s, e) OnMouseClick(e)
            DefaultPrintMode = PdfPrintMode.CutMargin
        End Sub

        Public ReadOnly Property Renderer As PdfRenderer

        Public Property DefaultPrinter As String

        Public Property DefaultPrintMode As PdfPrintMode

        Public Property Document As PdfDocument
            Get
                Return _documento
            End Get
            Set(ByVal value As PdfDocument)
                _documento = value
                Renderer.Load(value)
            End Set
        End Property

        Public Property ZoomMode As PdfViewerZoomMode
            Get
                Return Renderer.ZoomMode
            End Get
            Set(ByVal value As PdfViewerZoomMode)
                Renderer.ZoomMode = value
            End Set
        End Property
    End Class

End Namespace

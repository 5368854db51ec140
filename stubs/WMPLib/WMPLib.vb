' Sostituto di WMPLib e AxWMPLib (il controllo ActiveX di Windows Media Player). Un lettore non è
' ricostruito: il controllo prende URL, play e stop e mostra il nome del file multimediale aperto.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms

Namespace WMPLib

    Public Interface IWMPErrorItem
        ReadOnly Property errorCode As Integer
    End Interface

    Public Interface IWMPMedia2
        ReadOnly Property [Error] As IWMPErrorItem
        ReadOnly Property sourceURL As String
    End Interface

    Public Interface IWMPControls
        Sub play()
        Sub [stop]()
    End Interface

End Namespace

Namespace AxWMPLib

    Public Class _WMPOCXEvents_MediaErrorEvent
        Public pMediaObject As Object

        Public Sub New(ByVal pMediaObject As Object)
            Me.pMediaObject = pMediaObject
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_MediaErrorEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaErrorEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements WMPLib.IWMPControls

        Private _url As String = ""
        Private _stato As String = ""

        ''' <summary>
        ''' Declared but never raised in this stub; the real control raises it when a media file
        ''' fails to load or play.
        ''' </summary>
        Public Event MediaError As _WMPOCXEvents_MediaErrorEventHandler

        Public Sub New()
            BackColor = Color.Black
            ForeColor = Color.White
        End Sub

        ''' <summary>Come Windows Media Player, impostare l'URL apre il file e lo avvia.</summary>
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(ByVal value As String)
                ' Nothing is opened or played here: only the text drawn by OnPaint changes, even
                ' for a missing file.
                _url = If(value, "")
                _stato = "In riproduzione"
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property Ctlcontrols As WMPLib.IWMPControls
            Get
                Return Me
            End Get
        End Property

        Private Sub play() Implements WMPLib.IWMPControls.play
            _stato = "In riproduzione"
            Invalidate()
        End Sub

        Private Sub [stop]() Implements WMPLib.IWMPControls.stop
            _stato = "Fermo"
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _url = "" Then Return
            Using pennello As New SolidBrush(ForeColor)
                e.Graphics.DrawString(Path.GetFileName(_url.Replace("\"c, "/"c)) & vbLf & _stato, Font, pennello, New RectangleF(8, 8, Width - 16, Height - 16))
            End Using
        End Sub
    End Class

End Namespace

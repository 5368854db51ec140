' Sostituto di Bunifu.Framework.UI: il componente che trascina il form (BunifuDragControl)
' e il pulsante piatto (BunifuFlatButton).
Imports System.ComponentModel

Namespace Bunifu.Framework.UI

    ' Premendo e muovendo il mouse sul controllo bersaglio si sposta il suo form
    Public Class BunifuDragControl
        Inherits Component

        Private _bersaglio As Control
        Private _trascina As Boolean
        Private _inizio As Point

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        ' Spostamento orizzontale / verticale consentito
        Public Property Horizontal As Boolean = True
        Public Property Vertical As Boolean = True
        ''' <summary>
        ''' Fixed is stored but never read by the drag handlers.
        ''' </summary>
        Public Property Fixed As Boolean = True

        Public Property TargetControl As Control
            Get
                Return _bersaglio
            End Get
            Set(value As Control)
                If _bersaglio IsNot Nothing Then
                    RemoveHandler _bersaglio.MouseDown, AddressOf Bersaglio_MouseDown
                    RemoveHandler _bersaglio.MouseMove, AddressOf Bersaglio_MouseMove
                    RemoveHandler _bersaglio.MouseUp, AddressOf Bersaglio_MouseUp
                End If
                _bersaglio = value
                If _bersaglio IsNot Nothing Then
                    AddHandler _bersaglio.MouseDown, AddressOf Bersaglio_MouseDown
                    AddHandler _bersaglio.MouseMove, AddressOf Bersaglio_MouseMove
                    AddHandler _bersaglio.MouseUp, AddressOf Bersaglio_MouseUp
                End If
            End Set
        End Property

        Private Sub Bersaglio_MouseDown(sender As Object, e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            _trascina = True
            _inizio = Control.MousePosition
        End Sub

        Private Sub Bersaglio_MouseMove(sender As Object, e As MouseEventArgs)
            If Not _trascina Then Return
            Dim frm As Form = If(TypeOf _bersaglio Is Form, DirectCast(_bersaglio, Form), _bersaglio.FindForm())
            If frm Is Nothing Then Return
            Dim ora As Point = Control.MousePosition
            Dim dx As Integer = If(Horizontal, ora.X - _inizio.X, 0)
            Dim dy As Integer = If(Vertical, ora.Y - _inizio.Y, 0)
            frm.Location = New Point(frm.Left + dx, frm.Top + dy)
            _inizio = ora
        End Sub

        Private Sub Bersaglio_MouseUp(sender As Object, e As MouseEventArgs)
            _trascina = False
        End Sub
    End Class

    ' Pulsante piatto: ButtonText e Iconimage sono il testo e l'immagine del pulsante
    Public Class BunifuFlatButton
        Inherits Button

        Public Property ButtonText As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property Iconimage As Image
            Get
                Return Image
            End Get
            Set(value As Image)
                Image = value
            End Set
        End Property

        ''' <summary>
        ''' Active, selected, the colour properties, BorderRadius and the extra icon images are only
        ''' stored. The button keeps the standard WinForms look and does not change colour on hover
        ''' or selection, unlike Bunifu's flat button.
        ''' </summary>
        Public Property Active As Boolean
        Public Property selected As Boolean
        Public Property IsTab As Boolean
        Public Property Activecolor As Color
        Public Property Normalcolor As Color
        Public Property OnHovercolor As Color
        Public Property OnHoverTextColor As Color
        Public Property DisabledColor As Color
        Public Property Iconcolor As Color
        Public Property Textcolor As Color
        Public Property TextFont As Font
        Public Property BorderRadius As Integer
        Public Property Iconimage_right As Image
        Public Property Iconimage_right_Selected As Image
        Public Property Iconimage_Selected As Image
        Public Property IconMarginLeft As Integer
        Public Property IconMarginRight As Integer
        Public Property IconRightVisible As Boolean
        Public Property IconRightZoom As Double
        Public Property IconVisible As Boolean = True
        Public Property IconZoom As Double
    End Class

End Namespace

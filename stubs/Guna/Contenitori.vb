' Sostituto di Guna.UI.WinForms (pannelli e trascinamento del form) e di Guna.UI.Lib
' (GraphicsHelper, ScrollBar.ListViewScrollHelper).
Imports System.ComponentModel

Namespace Guna.UI.WinForms

    Public Class GunaPanel
        Inherits Panel
    End Class

    ' Pannello con linea in basso: LineBottom, LineColor e LineStyle sono proprietà semplici
    Public Class GunaLinePanel
        Inherits Panel

        Public Property LineBottom As Integer
        Public Property LineColor As Color
        Public Property LineStyle As BorderStyle = BorderStyle.None
    End Class

    Public Class GunaShadowPanel
        Inherits Panel

        Public Property BaseColor As Color
        Public Property ShadowColor As Color
        Public Property ShadowDepth As Integer
    End Class

    Public Class GunaElipsePanel
        Inherits Panel

        Public Property BaseColor As Color
    End Class

    ' Premendo e muovendo il mouse sul controllo bersaglio si sposta il suo form
    Public Class GunaDragControl
        Inherits Component

        Private _bersaglio As Control
        Private _trascina As Boolean
        Private _inizio As Point

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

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
            frm.Location = New Point(frm.Left + ora.X - _inizio.X, frm.Top + ora.Y - _inizio.Y)
            _inizio = ora
        End Sub

        Private Sub Bersaglio_MouseUp(sender As Object, e As MouseEventArgs)
            _trascina = False
        End Sub
    End Class

End Namespace

Namespace Guna.UI.Lib

    Public NotInheritable Class GraphicsHelper
        Private Sub New()
        End Sub

        ' Ombra sotto il form: su X11 l'ombra delle finestre la disegna il window manager,
        ' quindi qui non c'è nulla da impostare
        Public Shared Sub ShadowForm(form As Form)
        End Sub
    End Class

End Namespace

Namespace Guna.UI.Lib.ScrollBar

    ' Collega una barra di scorrimento a una ListView: la barra segue le righe della lista
    ' e spostandola scorre la lista
    Public Class ListViewScrollHelper
        Private ReadOnly _lista As ListView
        Private ReadOnly _barra As System.Windows.Forms.ScrollBar
        Private ReadOnly _nascondiSeInutile As Boolean

        Public Sub New(lista As ListView, barra As System.Windows.Forms.ScrollBar, nascondiSeInutile As Boolean)
            _lista = lista
            _barra = barra
            _nascondiSeInutile = nascondiSeInutile
            AddHandler _barra.Scroll, AddressOf Barra_Scroll
            UpdateScrollBar()
        End Sub

        ' Adatta la barra al numero di righe e alla prima riga visibile
        Public Sub UpdateScrollBar()
            Dim altezzaRiga As Integer = _lista.Font.Height + 4
            If _lista.Items.Count > 0 Then altezzaRiga = Math.Max(1, _lista.GetItemRect(0).Height)
            Dim visibili As Integer = Math.Max(1, _lista.ClientSize.Height \ altezzaRiga - 1)
            _barra.Minimum = 0
            _barra.Maximum = Math.Max(0, _lista.Items.Count - 1)
            _barra.LargeChange = visibili
            Dim primo As Integer = If(_lista.TopItem Is Nothing, 0, _lista.TopItem.Index)
            _barra.Value = Math.Min(primo, _barra.Maximum)
            If _nascondiSeInutile Then _barra.Visible = _lista.Items.Count > visibili
        End Sub

        Private Sub Barra_Scroll(sender As Object, e As ScrollEventArgs)
            If e.NewValue < _lista.Items.Count Then _lista.TopItem = _lista.Items(e.NewValue)
        End Sub
    End Class

End Namespace

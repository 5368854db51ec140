' Sostituto di Bunifu.UI.WinForms (controlli): casella di testo, tendina, selettore di data,
' immagine, separatore e descrizione comandi. Ognuno deriva dal controllo WinForms più vicino;
' colori, bordi, raggi e icone sono proprietà semplici.

Namespace Bunifu.UI.WinForms

    ''' <summary>
    ''' Placeholder text, left and right icons, border colours, border radius and the per-state
    ''' colours are only stored. What shows is an ordinary TextBox, so empty fields display no
    ''' placeholder, unlike Bunifu's text box.
    ''' </summary>
    Public Class BunifuTextBox
        Inherits TextBox

        ' accetta lo sfondo trasparente che i form gli assegnano
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Enum _Style
            Bunifu
        End Enum

        ' Colori di uno stato (attivo, disabilitato, sotto il mouse, inattivo)
        Public Class StateProperties
            Public Property BorderColor As Color
            Public Property FillColor As Color
            Public Property ForeColor As Color
            Public Property PlaceholderForeColor As Color
        End Class

        Private _stile As _Style = _Style.Bunifu

        ' proprietà esplicita: quella automatica dichiarerebbe il campo _Style, nome dell'enumerazione
        Public Property Style As _Style
            Get
                Return _stile
            End Get
            Set(value As _Style)
                _stile = value
            End Set
        End Property

        Public Property OnActiveState As New StateProperties
        Public Property OnDisabledState As New StateProperties
        Public Property OnHoverState As New StateProperties
        Public Property OnIdleState As New StateProperties
        Public Property AnimationSpeed As Integer
        Public Property AutoSizeHeight As Boolean
        Public Property BorderColorActive As Color
        Public Property BorderColorDisabled As Color
        Public Property BorderColorHover As Color
        Public Property BorderColorIdle As Color
        Public Property BorderRadius As Integer
        Public Property BorderThickness As Integer
        Public Property DefaultText As String = ""
        Public Shadows Property DefaultFont As Font
        Public Property FillColor As Color
        Public Property IconLeft As Image
        Public Property IconLeftCursor As Cursor
        Public Property IconPadding As Integer
        Public Property IconRight As Image
        Public Property IconRightCursor As Cursor
        Public Property PlaceholderForeColor As Color
        Public Property PlaceholderText As String = ""
        Public Property TextPlaceholder As String = ""
        Public Property TextMarginBottom As Integer
        Public Property TextMarginLeft As Integer
        Public Property TextMarginTop As Integer
    End Class

    Public Class BunifuDropdown
        Inherits ComboBox

        Public Enum Directions
            Down
        End Enum

        Public Enum Indicator
            Right
        End Enum

        Public Enum TextAlign
            Left
        End Enum

        Public Enum BorderThickness
            Thin
            Thick
        End Enum

        Public Property BackgroundColor As Color
        Public Property BorderColor As Color
        Public Property BorderRadius As Integer
        Public Property Color As Color
        Public Property Direction As Directions = Directions.Down
        Public Property DisabledBackColor As Color
        Public Property DisabledBorderColor As Color
        Public Property DisabledColor As Color
        Public Property DisabledForeColor As Color
        Public Property DisabledIndicatorColor As Color
        Public Property DropdownBorderThickness As BorderThickness = BorderThickness.Thin
        Public Property DropDownTextAlign As TextAlign = TextAlign.Left
        Public Property FillDropDown As Boolean
        Public Property FillIndicator As Boolean
        Public Property Icon As Image
        Public Property IndicatorAlignment As Indicator = Indicator.Right
        Public Property IndicatorColor As Color
        Public Property IndicatorLocation As Indicator = Indicator.Right
        Public Property IndicatorThickness As Integer
        Public Property IsDropdownOpened As Boolean
        Public Property ItemBackColor As Color
        Public Property ItemBorderColor As Color
        Public Property ItemForeColor As Color
        Public Property ItemHighLightColor As Color
        Public Property ItemHighLightForeColor As Color
        Public Property ItemTopMargin As Integer
        Public Property TextAlignment As TextAlign = TextAlign.Left
        Public Property TextLeftMargin As Integer

        ' Con DrawMode OwnerDrawFixed (così nei form) le voci le disegna il controllo stesso
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            ' Each item is drawn with the system colours carried in the event arguments, so
            ' ItemBackColor, ItemForeColor and the highlight colours set on the control have no
            ' effect here, unlike Bunifu, which paints items in those colours.
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    Public Class BunifuDatePicker
        Inherits DateTimePicker
    End Class

    Public Class BunifuPictureBox
        Inherits PictureBox
    End Class

    ' Linea orizzontale o verticale nel colore e spessore indicati
    Public Class BunifuSeparator
        Inherits Control

        Public Enum CapStyles
            Flat
        End Enum

        Public Enum LineOrientation
            Horizontal
            Vertical
        End Enum

        Public Enum LineStyles
            Solid
        End Enum

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property LineColor As Color = Color.Silver
        Public Property LineThickness As Integer = 1
        Public Property LineStyle As LineStyles = LineStyles.Solid
        Public Property DashCap As CapStyles = CapStyles.Flat
        Public Property Orientation As LineOrientation = LineOrientation.Horizontal

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using penna As New Pen(LineColor, Math.Max(1, LineThickness))
                If Orientation = LineOrientation.Vertical Then
                    e.Graphics.DrawLine(penna, Width \ 2, 0, Width \ 2, Height)
                Else
                    e.Graphics.DrawLine(penna, 0, Height \ 2, Width, Height \ 2)
                End If
            End Using
        End Sub
    End Class

    ' Descrizione comandi con titolo per controllo (SetToolTipTitle); l'icona è tenuta per controllo
    Public Class BunifuToolTip
        Inherits ToolTip

        Private ReadOnly _titoli As New Dictionary(Of Control, String)
        ''' <summary>
        ''' Icons set through SetToolTipIcon are stored here but never read, so no tooltip shows an
        ''' icon, unlike Bunifu's tooltip.
        ''' </summary>
        Private ReadOnly _icone As New Dictionary(Of Control, Image)

        Public Sub New()
        End Sub

        Public Sub New(container As ComponentModel.IContainer)
            MyBase.New(container)
        End Sub

        Public Sub SetToolTipTitle(controllo As Control, titolo As String)
            _titoli(controllo) = titolo
        End Sub

        Public Sub SetToolTipIcon(controllo As Control, icona As Image)
            _icone(controllo) = icona
        End Sub

        ' Prima di mostrarsi prende il titolo del controllo
        Private Sub Me_Popup(sender As Object, e As PopupEventArgs) Handles Me.Popup
            Dim titolo As String = Nothing
            ToolTipTitle = If(e.AssociatedControl IsNot Nothing AndAlso _titoli.TryGetValue(e.AssociatedControl, titolo), titolo, "")
        End Sub
    End Class

End Namespace

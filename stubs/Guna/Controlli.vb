' Sostituto di Guna.UI.WinForms (controlli): pulsanti, etichetta, casella di testo, immagine,
' separatore, barre di avanzamento e barra di scorrimento. Ognuno deriva dal controllo WinForms
' più vicino; colori, bordi, raggi e animazioni sono proprietà semplici.

Namespace Guna.UI.WinForms

    Public Enum AdvenceButtonType
        [Default]
        RadioButton
    End Enum

    Public Enum ColorStyle
        [Default]
        Light
    End Enum

    Public Enum DrawingTextRenderingHint
        ClearTypeGridFit
    End Enum

    Public Class GunaButton
        Inherits Button
    End Class

    ' Pulsante con stato Checked; di tipo RadioButton si seleziona al clic
    ' e toglie la selezione agli altri pulsanti di tipo RadioButton dello stesso contenitore
    Public Class GunaAdvenceButton
        Inherits Button

        Private _checked As Boolean

        Public Event CheckedChanged As EventHandler

        Public Property ButtonType As AdvenceButtonType = AdvenceButtonType.Default

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                If _checked = value Then Return
                _checked = value
                If value AndAlso ButtonType = AdvenceButtonType.RadioButton AndAlso Parent IsNot Nothing Then
                    For Each altro As Control In Parent.Controls
                        If altro IsNot Me AndAlso TypeOf altro Is GunaAdvenceButton AndAlso DirectCast(altro, GunaAdvenceButton).ButtonType = AdvenceButtonType.RadioButton Then
                            DirectCast(altro, GunaAdvenceButton).Checked = False
                        End If
                    Next
                End If
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If ButtonType = AdvenceButtonType.RadioButton Then Checked = True
            MyBase.OnClick(e)
        End Sub

        ' Allineamento orizzontale del testo, centrato in verticale
        Public Shadows Property TextAlign As HorizontalAlignment
            Get
                Select Case MyBase.TextAlign
                    Case ContentAlignment.MiddleLeft : Return HorizontalAlignment.Left
                    Case ContentAlignment.MiddleRight : Return HorizontalAlignment.Right
                    Case Else : Return HorizontalAlignment.Center
                End Select
            End Get
            Set(value As HorizontalAlignment)
                Select Case value
                    Case HorizontalAlignment.Left : MyBase.TextAlign = ContentAlignment.MiddleLeft
                    Case HorizontalAlignment.Right : MyBase.TextAlign = ContentAlignment.MiddleRight
                    Case Else : MyBase.TextAlign = ContentAlignment.MiddleCenter
                End Select
            End Set
        End Property

        ''' <summary>
        ''' These color, hover, pressed, image, line and animation properties are only stored: the
        ''' button keeps standard WinForms Button painting, whereas the Guna button paints itself
        ''' from these values.
        ''' </summary>
        Public Property Animated As Boolean
        Public Property AnimationHoverSpeed As Single
        Public Property AnimationSpeed As Single
        Public Property BaseColor As Color
        Public Property BorderColor As Color
        Public Property CheckedBaseColor As Color
        Public Property CheckedBorderColor As Color
        Public Property CheckedForeColor As Color
        Public Property CheckedImage As Image
        Public Property CheckedLineColor As Color
        Public Property FocusedColor As Color
        Public Property ImageSize As Size
        Public Property LineBottom As Integer
        Public Property LineColor As Color
        Public Property OnHoverBaseColor As Color
        Public Property OnHoverBorderColor As Color
        Public Property OnHoverForeColor As Color
        Public Property OnHoverImage As Image
        Public Property OnHoverLineColor As Color
        Public Property OnPressedColor As Color
        Public Property OnPressedDepth As Integer
    End Class

    Public Class GunaCircleButton
        Inherits Button

        Public Property AnimationHoverSpeed As Single
        Public Property AnimationSpeed As Single
        Public Property BaseColor As Color
        Public Property BorderColor As Color
        Public Property FocusedColor As Color
        Public Property ImageSize As Size
        Public Property OnHoverBaseColor As Color
        Public Property OnHoverBorderColor As Color
        Public Property OnHoverForeColor As Color
        Public Property OnHoverImage As Image
        Public Property OnPressedColor As Color
    End Class

    Public Class GunaLabel
        Inherits Label
    End Class

    Public Class GunaTextBox
        Inherits TextBox

        ' accetta lo sfondo trasparente che i form gli assegnano
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        ''' <summary>
        ''' Radius, border and focus colors are only stored, so the box keeps the standard TextBox
        ''' look instead of the Guna box's rounded, colored frame.
        ''' </summary>
        Public Property BaseColor As Color
        Public Property BorderColor As Color
        Public Property BorderSize As Integer
        Public Property FocusedBaseColor As Color
        Public Property FocusedBorderColor As Color
        Public Property FocusedForeColor As Color
        Public Property Radius As Integer
    End Class

    Public Class GunaPictureBox
        Inherits PictureBox

        Public Property BaseColor As Color
    End Class

    ' Linea orizzontale nel colore LineColor
    Public Class GunaSeparator
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property LineColor As Color = Color.Silver

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using penna As New Pen(LineColor)
                e.Graphics.DrawLine(penna, 0, Height \ 2, Width, Height \ 2)
            End Using
        End Sub
    End Class

    Public Class GunaProgressBar
        Inherits ProgressBar

        ' accetta lo sfondo trasparente che i form gli assegnano
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property BorderColor As Color
        Public Property BorderSize As Integer
        Public Property ColorStyle As ColorStyle
        Public Property IdleColor As Color
        Public Property ProgressMaxColor As Color
        Public Property ProgressMinColor As Color
        Public Property Radius As Integer
    End Class

    Public Class GunaCircleProgressBar
        Inherits ProgressBar

        ''' <summary>
        ''' Because the class derives from the linear WinForms ProgressBar and these values are only
        ''' stored, it draws a straight bar, whereas the Guna control draws a circular ring with
        ''' optional image and percent text.
        ''' </summary>
        Public Property Animated As Boolean
        Public Property AnimationSpeed As Single
        Public Property BaseColor As Color
        Public Property IdleColor As Color
        Public Property IdleOffset As Integer
        Public Property Image As Image
        Public Property ImageSize As Size
        Public Property LineEndCap As Drawing2D.LineCap
        Public Property LineStartCap As Drawing2D.LineCap
        Public Property ProgressMaxColor As Color
        Public Property ProgressMinColor As Color
        Public Property ProgressOffset As Integer
        Public Property ProgressThickness As Integer
        Public Property TextRenderingHint As DrawingTextRenderingHint
        Public Property UseProgressPercentText As Boolean
    End Class

    Public Class GunaVScrollBar
        Inherits VScrollBar

        Public Property ScrollIdleColor As Color
        Public Property ThumbColor As Color
        Public Property ThumbHoverColor As Color
        Public Property ThumbPressedColor As Color
    End Class

End Namespace

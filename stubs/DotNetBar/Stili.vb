' Sostituto di DevComponents DotNetBar: stili, tabelle colori, gestore stili ed enumerazioni.
' Le proprietà che danno solo l'aspetto (colori, bordi, forme, temi) sono conservate come semplici proprietà.

Namespace DevComponents.DotNetBar

    ''' <summary>Stile di un elemento (sfondo, bordi, testo): solo aspetto.</summary>
    Public Class ElementStyle
        Public Property Name As String
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property CornerDiameter As Integer
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property BackColorGradientAngle As Integer
        Public Property BackgroundImage As Image
        Public Property BorderColor As Color
        Public Property BorderColor2 As Color
        Public Property BorderColorSchemePart As eColorSchemePart
        Public Property BorderLightGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderBottom As eStyleBorderType
        Public Property BorderLeft As eStyleBorderType
        Public Property BorderRight As eStyleBorderType
        Public Property BorderTopWidth As Integer
        Public Property BorderBottomWidth As Integer
        Public Property BorderLeftWidth As Integer
        Public Property BorderRightWidth As Integer
        Public Property TextColor As Color
        Public Property TextAlignment As eStyleTextAlignment
        Public Property TextLineAlignment As eStyleTextAlignment
        Public Property TextTrimming As eStyleTextTrimming
    End Class

    ''' <summary>Stile di PanelEx: solo aspetto.</summary>
    Public Class ItemStyle
        Public ReadOnly Property BackColor1 As New ColorEx
        Public ReadOnly Property BackColor2 As New ColorEx
        Public ReadOnly Property ForeColor As New ColorEx
        Public Property GradientAngle As Integer
        Public Property MarginLeft As Integer
    End Class

    ''' <summary>Colore con parte dello schema colori.</summary>
    Public Class ColorEx
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    ''' <summary>Forma di un pulsante: solo aspetto.</summary>
    Public Class ShapeDescriptor
    End Class

    Public Class RoundRectangleShapeDescriptor
        Inherits ShapeDescriptor
    End Class

    ''' <summary>Gestore dello stile dei controlli dell'applicazione: solo aspetto.</summary>
    Public Class StyleManager
        Inherits System.ComponentModel.Component

        Public Sub New(contenitore As System.ComponentModel.IContainer)
            If contenitore IsNot Nothing Then contenitore.Add(Me)
        End Sub

        ''' <summary>
        ''' Setting ManagerStyle, ManagerColorTint or MetroColorParameters only stores the value in
        ''' this stub, whereas the real StyleManager uses them to restyle the application's
        ''' DotNetBar controls.
        ''' </summary>
        Public Property ManagerStyle As eStyle
        Public Property ManagerColorTint As Color
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
    End Class

    Public Enum eBorderSide
        None = 0
        Bottom = 8
    End Enum

    Public Enum eBorderType
        None
        SingleLine
        Etched
    End Enum

    Public Enum eButtonColor
        None
        Orange
        OrangeWithBackground
    End Enum

    Public Enum eButtonImageListSelection
        [Default]
    End Enum

    Public Enum eButtonStyle
        [Default]
        ImageAndText
    End Enum

    Public Enum eButtonTextAlignment
        Center
        Left
        Right
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eColorSchemePart
        None
        BarText
        ItemBorder
        ItemText
    End Enum

    Public Enum eCornerType
        Inherit
        Square
    End Enum

    Public Enum eDotNetBarStyle
        Office2000
        OfficeXP
        Office2003
        VS2005
        Office2007
        StyleManagerControlled
        Office2010
        Metro
        OfficeMobile2014
    End Enum

    Public Enum eHorizontalItemsAlignment
        Left
        Right
    End Enum

    Public Enum eHotTrackingStyle
        [Default]
        Color
        Image
    End Enum

    Public Enum eImagePosition
        Left
        Top
    End Enum

    Public Enum eItemAlignment
        Near
        Far
    End Enum

    Public Enum eMenuVisibility
        VisibleAlways
    End Enum

    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum

    Public Enum eRibbonTabGroupColor
        [Default]
        Blue
        Pink
        Yellow
    End Enum

    Public Enum eShortcut
        None
        CtrlB
        CtrlE
        CtrlI
        CtrlJ
        CtrlL
        CtrlR
        CtrlU
    End Enum

    Public Enum eStyle
        Metro
        Office2016
        OfficeMobile2014
    End Enum

    Public Enum eStyleBorderType
        None
        Solid
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
    End Enum

    Public Enum eStyleTextTrimming
        None
    End Enum

    Public Enum eSuperTabStyle
        [Default]
    End Enum

    Public Enum eVerticalItemsAlignment
        Top
        Middle
    End Enum

End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables

    ''' <summary>Colori da cui il tema Metro ricava i propri: solo aspetto.</summary>
    Public Class MetroColorGeneratorParameters
        Public Sub New(canvasColor As Color, baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub

        Friend ReadOnly CanvasColor As Color
        Friend ReadOnly BaseColor As Color
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Rendering

    ' Tabelle colori delle schede di SuperTabControl: solo aspetto.
    Public Class SuperTabColorTable
        Public Property Background As SuperTabLinearGradientColorTable
    End Class

    Public Class SuperTabLinearGradientColorTable
        Public Property AdaptiveGradient As Boolean?
        Public Property Colors As Color()
    End Class

    Public Class SuperTabItemColorTable
        Public Property Bottom As SuperTabColorStates
    End Class

    Public Class SuperTabColorStates
        Public Property Normal As SuperTabItemStateColorTable
        Public Property Disabled As SuperTabItemStateColorTable
    End Class

    Public Class SuperTabItemStateColorTable
        Public Property InnerBorder As Color
        Public Property OuterBorder As Color
        Public Property SelectionMarker As Color
    End Class

End Namespace

Namespace DevComponents.DotNetBar.Validator

    ''' <summary>Evidenzia il controllo attivo del contenitore: solo aspetto.</summary>
    Public Class Highlighter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' ContainerControl and FocusHighlightColor are only stored in this stub, so no control is
        ''' ever highlighted, whereas the real Highlighter draws a colored frame around the focused
        ''' control inside ContainerControl.
        ''' </summary>
        Public Property ContainerControl As Control
        Public Property FocusHighlightColor As eHighlightColor
    End Class

    Public Enum eHighlightColor
        None
        Red
        Green
        Orange
    End Enum

End Namespace

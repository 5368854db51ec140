' Sostituto di Bunifu.UI.WinForms.BunifuFormDock (opzioni del form: bordi, aggancio, barra del
' titolo; tutte proprietà semplici che conservano ciò che si imposta) e di
' Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel (pannello con ombra).
Imports System.ComponentModel

Namespace Bunifu.UI.WinForms

    ''' <summary>
    ''' The stored border, docking, title bar, dragging, resizing and shadow settings are never
    ''' applied to ParentForm. The form keeps its normal Windows frame and behaviour, whereas the
    ''' Bunifu component actually reshapes and drags the form.
    ''' </summary>
    Public Class BunifuFormDock
        Inherits Component

        ' Un lato del bordo del form
        Public Class OpzioniBordo
            Public Property BorderColor As Color = Color.Silver
            Public Property BorderThickness As Integer = 1
            Public Property ShowBorder As Boolean
        End Class

        Public Class OpzioniBordi
            Public ReadOnly Property TopBorder As New OpzioniBordo
            Public ReadOnly Property BottomBorder As New OpzioniBordo
            Public ReadOnly Property LeftBorder As New OpzioniBordo
            Public ReadOnly Property RightBorder As New OpzioniBordo
        End Class

        ' Posizioni in cui il form si può agganciare
        Public Class OpzioniAggancio
            Public Property DockAll As Boolean
            Public Property DockBottomLeft As Boolean
            Public Property DockBottomRight As Boolean
            Public Property DockFullScreen As Boolean
            Public Property DockLeft As Boolean
            Public Property DockRight As Boolean
            Public Property DockTopLeft As Boolean
            Public Property DockTopRight As Boolean
        End Class

        Public Class OpzioniBarraTitolo
            Public Property AllowFormDragging As Boolean
            Public Property BunifuFormDock As BunifuFormDock
            Public Property DoubleClickToExpandWindow As Boolean
            Public Property TitleBarControl As Control
            Public Property UseBackColorOnDockingIndicators As Boolean
        End Class

        Public ReadOnly Property BorderOptions As New OpzioniBordi
        Public ReadOnly Property DockingOptions As New OpzioniAggancio
        Public ReadOnly Property TitleBarOptions As New OpzioniBarraTitolo
        Public Property ParentForm As Form
        Public Property ContainerControl As ContainerControl
        Public Property AllowFormDragging As Boolean
        Public Property AllowFormDropShadow As Boolean
        Public Property AllowFormResizing As Boolean
        Public Property AllowHidingBottomRegion As Boolean
        Public Property AllowOpacityChangesWhileDragging As Boolean
        Public Property DockingIndicatorsColor As Color
        Public Property DockingIndicatorsOpacity As Double
        Public Property FormDraggingOpacity As Double
        Public Property ShowCursorChanges As Boolean
        Public Property ShowDockingIndicators As Boolean
    End Class

End Namespace

Namespace Bunifu.UI.WinForm.BunifuShadowPanel

    Public Class BunifuShadowPanel
        Inherits Panel

        ''' <summary>
        ''' BorderColor, PanelColor and the shadow settings are only stored, so this draws a plain
        ''' Panel with no shadow, unlike the Bunifu panel, which paints its shadow.
        ''' </summary>
        Public Property BorderColor As Color
        Public Property PanelColor As Color
        Public Property ShadowDept As Integer
        Public Property ShadowTopLeftVisible As Boolean
    End Class

End Namespace

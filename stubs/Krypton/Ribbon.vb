' Sostituto di ComponentFactory.Krypton.Ribbon: schede, gruppi, contenitori e voci della barra
' multifunzione. Le voci sono componenti: il pulsante solleva Click, la casella combinata
' tiene una ComboBox vera.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Ribbon

    Public Enum GroupItemSize
        Small
        Large
    End Enum

    Public Class KryptonRibbonTab
        Inherits Component

        Public Property Text As String = ""
        Public ReadOnly Property Groups As New List(Of KryptonRibbonGroup)
    End Class

    Public Class KryptonRibbonGroup
        Inherits Component

        Public Property TextLine1 As String = ""
        Public ReadOnly Property Items As New List(Of KryptonRibbonGroupContainer)
    End Class

    ' Voce di un gruppo
    Public Class KryptonRibbonGroupItem
        Inherits Component

        Public Property Enabled As Boolean = True
    End Class

    ' Contenitore di voci (righe, terne)
    Public Class KryptonRibbonGroupContainer
        Inherits KryptonRibbonGroupItem

        Public ReadOnly Property Items As New List(Of KryptonRibbonGroupItem)
    End Class

    Public Class KryptonRibbonGroupTriple
        Inherits KryptonRibbonGroupContainer
    End Class

    Public Class KryptonRibbonGroupLines
        Inherits KryptonRibbonGroupContainer

        Public Property MinimumSize As GroupItemSize = GroupItemSize.Small
    End Class

    Public Class KryptonRibbonGroupLabel
        Inherits KryptonRibbonGroupItem

        Public Property TextLine1 As String = ""
    End Class

    Public Class KryptonRibbonGroupButton
        Inherits KryptonRibbonGroupItem

        Public Event Click As EventHandler

        ' Il clic sul pulsante: solo se abilitato
        Protected Overridable Sub OnClick(e As EventArgs)
            If Enabled Then RaiseEvent Click(Me, e)
        End Sub
    End Class

    ' Casella combinata della barra: i membri vanno alla ComboBox che contiene
    Public Class KryptonRibbonGroupComboBox
        Inherits KryptonRibbonGroupItem

        Public ReadOnly Property ComboBox As New ComboBox

        Public Property Text As String
            Get
                Return ComboBox.Text
            End Get
            Set(value As String)
                ComboBox.Text = value
            End Set
        End Property

        Public Property DropDownStyle As ComboBoxStyle
            Get
                Return ComboBox.DropDownStyle
            End Get
            Set(value As ComboBoxStyle)
                ComboBox.DropDownStyle = value
            End Set
        End Property

        Public Property DropDownWidth As Integer
            Get
                Return ComboBox.DropDownWidth
            End Get
            Set(value As Integer)
                ComboBox.DropDownWidth = value
            End Set
        End Property

        Public Property FormattingEnabled As Boolean
            Get
                Return ComboBox.FormattingEnabled
            End Get
            Set(value As Boolean)
                ComboBox.FormattingEnabled = value
            End Set
        End Property

        Public Property ItemHeight As Integer
            Get
                Return ComboBox.ItemHeight
            End Get
            Set(value As Integer)
                ComboBox.ItemHeight = value
            End Set
        End Property

        Public Property MinimumSize As Size
            Get
                Return ComboBox.MinimumSize
            End Get
            Set(value As Size)
                ComboBox.MinimumSize = value
            End Set
        End Property
    End Class

End Namespace

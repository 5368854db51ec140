' Sostituto di ComponentFactory.Krypton.Ribbon: la barra multifunzione, le sue schede, gruppi,
' contenitori e voci. Le voci sono componenti: il pulsante tiene un Button vero e solleva Click,
' la casella combinata tiene una ComboBox vera.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Ribbon

    Public Enum GroupItemSize
        Small
        Large
    End Enum

    ''' <summary>
    ''' La barra: per ogni gruppo delle sue schede il titolo del gruppo e i pulsanti delle sue voci,
    ''' in fila (a capo se non c'è posto), messi quando la barra viene mostrata.
    ''' </summary>
    Public Class KryptonRibbon
        Inherits FlowLayoutPanel

        Public ReadOnly Property RibbonTabs As New List(Of KryptonRibbonTab)

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            For Each scheda In RibbonTabs
                For Each gruppo In scheda.Groups
                    Controls.Add(New System.Windows.Forms.Label With {.Text = gruppo.TextLine1, .AutoSize = True, .Margin = New Padding(3, 8, 3, 3)})
                    For Each contenitore In gruppo.Items
                        Controls.AddRange(contenitore.Items.OfType(Of KryptonRibbonGroupButton)().Select(Function(v) CType(v.Pulsante, Control)).ToArray())
                    Next
                Next
            Next
        End Sub
    End Class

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

        Private _abilitata As Boolean = True

        Public Property Enabled As Boolean
            Get
                Return _abilitata
            End Get
            Set(value As Boolean)
                _abilitata = value
                AbilitazioneCambiata()
            End Set
        End Property

        Friend Overridable Sub AbilitazioneCambiata()
        End Sub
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

        ' Il pulsante che la barra mostra: testo ed abilitazione seguono quelli della voce
        Friend ReadOnly Pulsante As New Button With {.AutoSize = True}

        Public Sub New()
            AddHandler Pulsante.Click, Sub() PerformClick()
        End Sub

        Public Property TextLine1 As String
            Get
                Return Pulsante.Text
            End Get
            Set(value As String)
                Pulsante.Text = value
            End Set
        End Property

        Public Sub PerformClick()
            OnClick(EventArgs.Empty)
        End Sub

        Friend Overrides Sub AbilitazioneCambiata()
            Pulsante.Enabled = Enabled
        End Sub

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

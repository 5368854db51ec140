' Sostituto di DevComponents AdvTree: albero a più colonne, mostrato con il TreeView di WinForms.
' Ogni nodo mostra il proprio testo seguito da quello delle sue celle; un nodo con ExpandVisibility = Visible
' mostra il segno di espansione anche senza figli, così i figli si possono caricare in BeforeExpand.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Namespace DevComponents.AdvTree

    Public Class AdvTree
        Inherits TreeView
        Implements ISupportInitialize

        Private ReadOnly _immagini As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}

        Public Shadows Event BeforeExpand(sender As Object, e As AdvTreeNodeCancelEventArgs)
        Public Event NodeClick(sender As Object, e As TreeNodeMouseEventArgs)

        Public ReadOnly Property BackgroundStyle As New DotNetBar.ElementStyle
        ''' <summary>
        ''' Column headers and their widths are kept but never drawn. Cell text appears on the
        ''' node's own line after its text, not aligned under columns as in DotNetBar's AdvTree.
        ''' </summary>
        Public ReadOnly Property Columns As New List(Of ColumnHeader)
        Public ReadOnly Property Styles As New List(Of DotNetBar.ElementStyle)
        ''' <summary>
        ''' The drag-and-drop settings are only stored, so nodes cannot be dragged between positions
        ''' as AdvTree allows when these are set.
        ''' </summary>
        Public Property DragDropEnabled As Boolean
        Public Property DragDropNodeCopyEnabled As Boolean
        Public Property NodesConnector As NodeConnector
        Public Property NodeStyle As DotNetBar.ElementStyle

        Public Shadows Sub EndUpdate()
            AssegnaImmagini(Nodes)
            MyBase.EndUpdate()
        End Sub

        Public Sub ClearAndDisposeAllNodes()
            Nodes.Clear()
        End Sub

        Protected Overrides Sub OnBeforeExpand(e As TreeViewCancelEventArgs)
            Dim nodo = TryCast(e.Node, Node)
            If nodo IsNot Nothing Then
                nodo.TogliSegnaposto()
                Dim a As New AdvTreeNodeCancelEventArgs(nodo)
                RaiseEvent BeforeExpand(Me, a)
                e.Cancel = a.Cancel
                AssegnaImmagini(nodo.Nodes)
            End If
            MyBase.OnBeforeExpand(e)
        End Sub

        Protected Overrides Sub OnAfterExpand(e As TreeViewEventArgs)
            ImmagineNodo(TryCast(e.Node, Node))
            MyBase.OnAfterExpand(e)
        End Sub

        Protected Overrides Sub OnAfterCollapse(e As TreeViewEventArgs)
            ImmagineNodo(TryCast(e.Node, Node))
            MyBase.OnAfterCollapse(e)
        End Sub

        Protected Overrides Sub OnNodeMouseClick(e As TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            Dim nodo = TryCast(e.Node, Node)
            If nodo IsNot Nothing Then RaiseEvent NodeClick(Me, New TreeNodeMouseEventArgs(nodo, e.Button))
        End Sub

        Private Sub AssegnaImmagini(nodi As TreeNodeCollection)
            For Each n As TreeNode In nodi
                ImmagineNodo(TryCast(n, Node))
                AssegnaImmagini(n.Nodes)
            Next
        End Sub

        ' L'immagine del nodo (quella da espanso, se c'è e il nodo è espanso) va nell'elenco immagini dell'albero
        Private Sub ImmagineNodo(nodo As Node)
            If nodo Is Nothing Then Return
            Dim img = If(nodo.IsExpanded AndAlso nodo.ImageExpanded IsNot Nothing, nodo.ImageExpanded, nodo.Image)
            If img Is Nothing Then Return
            Dim chiave = "i" & RuntimeHelpers.GetHashCode(img)
            If Not _immagini.Images.ContainsKey(chiave) Then _immagini.Images.Add(chiave, img)
            If ImageList Is Nothing Then ImageList = _immagini
            nodo.ImageKey = chiave
            nodo.SelectedImageKey = chiave
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Node
        Inherits TreeNode

        Private Const SEGNAPOSTO As String = "<segnaposto>"
        Private _testo As String = ""
        Private _espansione As eNodeExpandVisibility

        Public Sub New()
            Cells = New CellCollection(Me)
        End Sub

        Public ReadOnly Property Cells As CellCollection
        Public Property Image As Image
        Public Property ImageExpanded As Image

        Public Shadows Property Text As String
            Get
                Return _testo
            End Get
            Set(value As String)
                _testo = If(value, "")
                AggiornaTesto()
            End Set
        End Property

        Public Property ExpandVisibility As eNodeExpandVisibility
            Get
                Return _espansione
            End Get
            Set(value As eNodeExpandVisibility)
                _espansione = value
                If value = eNodeExpandVisibility.Visible Then
                    If Nodes.Count = 0 Then Nodes.Add(SEGNAPOSTO, "")
                Else
                    TogliSegnaposto()
                End If
            End Set
        End Property

        Friend Sub TogliSegnaposto()
            If Nodes.ContainsKey(SEGNAPOSTO) Then Nodes.RemoveByKey(SEGNAPOSTO)
        End Sub

        ' Il testo mostrato: quello del nodo seguito da quello delle celle
        Friend Sub AggiornaTesto()
            MyBase.Text = String.Join("    ", {_testo}.Concat(Cells.Select(Function(c) c.Testo)).Where(Function(t) Not String.IsNullOrEmpty(t)))
        End Sub
    End Class

    Public Class CellCollection
        Inherits Collection(Of Cell)

        Private ReadOnly _nodo As Node

        Friend Sub New(nodo As Node)
            _nodo = nodo
        End Sub

        ''' <summary>
        ''' The shown text is refreshed only when a cell is added. Removing or replacing a cell
        ''' leaves the old cell text on the node until Text is set again or another cell is added.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As Cell)
            MyBase.InsertItem(index, item)
            _nodo.AggiornaTesto()
        End Sub
    End Class

    Public Class Cell
        Friend ReadOnly Testo As String

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Testo = text
        End Sub
    End Class

    Public Class ColumnHeader
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Width As New ColumnWidth
    End Class

    Public Class ColumnWidth
        Public Property Absolute As Integer
    End Class

    ''' <summary>Linee che uniscono i nodi: solo aspetto.</summary>
    Public Class NodeConnector
        Public Property LineColor As Color
    End Class

    Public Class AdvTreeNodeCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(node As Node)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As Node
    End Class

    Public Class TreeNodeMouseEventArgs
        Inherits MouseEventArgs

        Public Sub New(node As Node, button As MouseButtons)
            MyBase.New(button, 1, 0, 0, 0)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As Node
    End Class

    Public NotInheritable Class AdvTreeSettings
        Public Shared Property SelectedScrollIntoViewHorizontal As Boolean = True
    End Class

    Public Enum eNodeExpandVisibility
        Auto
        Visible
        Hidden
    End Enum

End Namespace

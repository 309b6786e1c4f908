' Stand-in for DevComponents AdvTree (the tree control of DevComponents DotNetBar), written from
' its callers in src/.

Namespace DevComponents.AdvTree

    ''' <summary>
    ''' These args carry no data, so NodeClick handlers must read SelectedNode. DevComponents'
    ''' TreeNodeMouseEventArgs names the clicked node and mouse button.
    ''' </summary>
    Public Class TreeNodeMouseEventArgs
        Inherits EventArgs
    End Class

    Public Class NodeConnector
        Public Property LineColor As Color
    End Class

    ''' <summary>A tree node; each Node is shown by its own TreeNode.</summary>
    Public Class Node
        Friend ReadOnly TreeNode As New TreeNode

        Public Sub New()
            TreeNode.Tag = Me
            Nodes = New NodeCollection(TreeNode.Nodes)
        End Sub

        Public ReadOnly Property Nodes As NodeCollection
        Public Property Tag As Object
        Public Property DataKey As Object

        Public ReadOnly Property TagString As String
            Get
                Return If(Tag Is Nothing, "", Tag.ToString)
            End Get
        End Property

        Public ReadOnly Property DataKeyString As String
            Get
                Return If(DataKey Is Nothing, "", DataKey.ToString)
            End Get
        End Property

        Public Property Name As String
            Get
                Return TreeNode.Name
            End Get
            Set(value As String)
                TreeNode.Name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return TreeNode.Text
            End Get
            Set(value As String)
                TreeNode.Text = value
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return TreeNode.ImageIndex
            End Get
            Set(value As Integer)
                TreeNode.ImageIndex = value
                TreeNode.SelectedImageIndex = value
            End Set
        End Property

        Public ReadOnly Property Parent As Node
            Get
                Return If(TreeNode.Parent Is Nothing, Nothing, CType(TreeNode.Parent.Tag, Node))
            End Get
        End Property

        Public Property Expanded As Boolean
            Get
                Return TreeNode.IsExpanded
            End Get
            Set(value As Boolean)
                If value Then TreeNode.Expand() Else TreeNode.Collapse()
            End Set
        End Property
    End Class

    Public Class NodeCollection
        Implements IEnumerable
        Private ReadOnly _items As TreeNodeCollection

        Friend Sub New(items As TreeNodeCollection)
            _items = items
        End Sub

        Public Sub Add(node As Node)
            _items.Add(node.TreeNode)
        End Sub

        Public Sub AddRange(nodes As Node())
            For Each n As Node In nodes
                Add(n)
            Next
        End Sub

        Public Sub Clear()
            _items.Clear()
        End Sub

        Public ReadOnly Property Item(index As Integer) As Node
            Get
                Return CType(_items(index).Tag, Node)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim list As New List(Of Node)
            For Each t As TreeNode In _items
                list.Add(CType(t.Tag, Node))
            Next
            Return list.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' A tree of Nodes. A click on a node selects it, then raises NodeClick and Click.
    ''' </summary>
    Public Class AdvTree
        Inherits TreeView
        Implements System.ComponentModel.ISupportInitialize

        Public Event NodeClick As EventHandler(Of TreeNodeMouseEventArgs)

        Public Sub New()
            Nodes = New NodeCollection(MyBase.Nodes)
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Nodes As NodeCollection
        Public Property AllowExternalDrop As Boolean
        Public Property AllowUserToResizeColumns As Boolean
        ''' <summary>
        ''' BackgroundStyle, NodeStyle, Styles and NodesConnector are only stored and never drawn
        ''' here. AdvTree paints its background, nodes and connector lines with them.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        ''' <summary>
        ''' DragDropEnabled and AllowExternalDrop are only stored, and this stub has no node
        ''' dragging. AdvTree with DragDropEnabled lets the user drag nodes.
        ''' </summary>
        Public Property DragDropEnabled As Boolean
        Public Property DragDropNodeCopyEnabled As Boolean
        Public Property LicenseKey As String
        Public Property NodeStyle As DevComponents.DotNetBar.ElementStyle
        Public Property NodesConnector As NodeConnector
        Public ReadOnly Property Styles As New List(Of DevComponents.DotNetBar.ElementStyle)

        ''' <summary>Nothing clears the selection.</summary>
        Public Shadows Property SelectedNode As Node
            Get
                Return If(MyBase.SelectedNode Is Nothing, Nothing, CType(MyBase.SelectedNode.Tag, Node))
            End Get
            Set(value As Node)
                MyBase.SelectedNode = If(value Is Nothing, Nothing, value.TreeNode)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            ' Click is raised by OnNodeMouseClick, once the clicked node is selected.
        End Sub

        ' A right-click selects the node under the pointer before the context menu opens.
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If e.Button = MouseButtons.Right AndAlso GetNodeAt(e.Location) IsNot Nothing Then MyBase.SelectedNode = GetNodeAt(e.Location)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnNodeMouseClick(e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
            MyBase.OnNodeMouseClick(e)
            MyBase.SelectedNode = e.Node
            RaiseEvent NodeClick(Me, New TreeNodeMouseEventArgs())
            MyBase.OnClick(e)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

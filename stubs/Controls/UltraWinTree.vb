' Stand-in for the Infragistics tree, which can't be had here: a Windows Forms TreeView inside,
' nodes found by key, a DataKey per node, the active node, and AfterSelect when the user picks a node.
Namespace Global.Infragistics.Win.UltraWinTree

    Public Enum SelectType
        [Default]
        None
        [Single]
        SingleAutoDrag
        Extended
    End Enum

    Public Enum UltraTreeAction
        SingleExpand
    End Enum

    Public Class Override
        ''' <summary>
        ''' SelectionType is only stored; the inner TreeView lets the user pick a single node
        ''' whatever the type, unlike Infragistics, where None stops selection.
        ''' </summary>
        Public Property SelectionType As SelectType
        Public Property NodeAppearance As Infragistics.Win.Appearance
    End Class

    ''' <summary>
    ''' These args carry no selection, unlike the NewSelections of Infragistics; handlers read the
    ''' picked node from ActiveNode.
    ''' </summary>
    Public Class SelectEventArgs
        Inherits EventArgs
    End Class

    Public Class UltraTreeNode
        Friend ReadOnly TreeNode As New TreeNode
        Public Property DataKey As Object
        Public ReadOnly Property Override As New Override
        Public ReadOnly Property Nodes As TreeNodesCollection

        Public Sub New()
            TreeNode.Tag = Me
            Nodes = New TreeNodesCollection(TreeNode.Nodes)
        End Sub

        Public Property Key As String
            Get
                Return TreeNode.Name
            End Get
            Set(ByVal value As String)
                TreeNode.Name = value
            End Set
        End Property

        Public Property Text As String
            Get
                Return TreeNode.Text
            End Get
            Set(ByVal value As String)
                TreeNode.Text = value
            End Set
        End Property
    End Class

    Public Class TreeNodesCollection
        Private ReadOnly _nodes As TreeNodeCollection

        Friend Sub New(ByVal nodes As TreeNodeCollection)
            _nodes = nodes
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _nodes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As UltraTreeNode
            Get
                Return CType(_nodes(index).Tag, UltraTreeNode)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal key As String) As UltraTreeNode
            Get
                Dim i As Integer = _nodes.IndexOfKey(key)
                If i < 0 Then Throw New ArgumentException("Key not found: " & key)
                Return CType(_nodes(i).Tag, UltraTreeNode)
            End Get
        End Property

        Public Function Exists(ByVal key As String) As Boolean
            Return _nodes.ContainsKey(key)
        End Function

        Public Sub Add(ByVal node As UltraTreeNode)
            If _nodes.ContainsKey(node.Key) Then Throw New ArgumentException("Key already exists: " & node.Key)
            ' The image index is read once, at Add, from the node's own appearance; a later
            ' change, or an image set through the tree's Override, is not shown here, unlike
            ' Infragistics.
            If node.Override.NodeAppearance IsNot Nothing AndAlso TypeOf node.Override.NodeAppearance.Image Is Integer Then
                node.TreeNode.ImageIndex = CInt(node.Override.NodeAppearance.Image)
                node.TreeNode.SelectedImageIndex = node.TreeNode.ImageIndex
            End If
            _nodes.Add(node.TreeNode)
        End Sub

        Public Sub Clear()
            _nodes.Clear()
        End Sub
    End Class

    Public Class UltraTree
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _tree As New TreeView
        Private _activeNode As UltraTreeNode
        Public Property BorderStyle As Infragistics.Win.UIElementBorderStyle
        Public Property Override As New Override
        Public ReadOnly Property Nodes As TreeNodesCollection

        Public Event AfterSelect(ByVal sender As Object, ByVal e As SelectEventArgs)

        Public Sub New()
            _tree.Dock = DockStyle.Fill
            Controls.Add(_tree)
            Nodes = New TreeNodesCollection(_tree.Nodes)
            AddHandler _tree.AfterSelect, AddressOf TreeAfterSelect
            AddHandler _tree.DoubleClick, Sub(s As Object, e As EventArgs) OnDoubleClick(e)
        End Sub

        Private Sub TreeAfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs)
            ' Only a pick by the user selects; setting ActiveNode from code only activates.
            If e.Action <> TreeViewAction.Unknown Then
                _activeNode = CType(e.Node.Tag, UltraTreeNode)
                RaiseEvent AfterSelect(Me, New SelectEventArgs)
            End If
        End Sub

        Public Property HideSelection As Boolean
            Get
                Return _tree.HideSelection
            End Get
            Set(ByVal value As Boolean)
                _tree.HideSelection = value
            End Set
        End Property

        Public Property ImageList As ImageList
            Get
                Return _tree.ImageList
            End Get
            Set(ByVal value As ImageList)
                _tree.ImageList = value
            End Set
        End Property

        Public Property ActiveNode As UltraTreeNode
            Get
                Return _activeNode
            End Get
            Set(ByVal value As UltraTreeNode)
                _activeNode = value
                _tree.SelectedNode = If(value Is Nothing, Nothing, value.TreeNode)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub ExpandAll()
            _tree.ExpandAll()
        End Sub

        Public Sub CollapseAll()
            _tree.CollapseAll()
        End Sub

        Public Sub PerformAction(ByVal action As UltraTreeAction, ByVal shift As Boolean, ByVal control As Boolean)
            If action = UltraTreeAction.SingleExpand AndAlso _activeNode IsNot Nothing Then
                _activeNode.TreeNode.Expand()
                _activeNode.TreeNode.EnsureVisible()
            End If
        End Sub
    End Class

End Namespace

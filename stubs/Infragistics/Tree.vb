' Stand-in for the Infragistics Windows Forms controls: UltraTree (Infragistics.Win.UltraWinTree),
' a Windows Forms TreeView whose nodes carry keys, data keys, visibility, sorting and appearances.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinTree
    Public Enum SortType
        [Default] = 0
        None = 1
        Ascending = 2
        Descending = 3
    End Enum

    Public Enum NodePosition
        First = 0
        Last = 1
        Previous = 2
        [Next] = 3
    End Enum

    Public Enum ExpandAllType
        OnlyNodesWithChildren = 0
        Always = 1
    End Enum

    Public Class SelectEventArgs
        Inherits EventArgs
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs
        Public ReadOnly Property TreeNode As UltraTreeNode
        Public Sub New(node As UltraTreeNode)
            TreeNode = node
        End Sub
    End Class

    Public Class CancelableNodeEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property TreeNode As UltraTreeNode
        Public Sub New(node As UltraTreeNode)
            TreeNode = node
        End Sub
    End Class

    ''' <summary>Settings for a node, a tree or a level: sort order of the children, look, label editing.</summary>
    Public Class Override
        Friend Changed As Action
        Private _sort As SortType
        Public Property LabelEdit As DefaultableBoolean
        Public ReadOnly Property NodeAppearance As New Appearance With {.Changed = Sub() Notify()}
        Public Property Sort As SortType
            Get
                Return _sort
            End Get
            Set(value As SortType)
                _sort = value
                Notify()
            End Set
        End Property
        Private Sub Notify()
            If Changed IsNot Nothing Then Changed()
        End Sub
    End Class

    ''' <summary>The nodes of a tree or of a node. Hidden nodes stay in the list but leave the TreeView.</summary>
    Public Class TreeNodesCollection
        Inherits Infragistics.Shared.KeyedItems(Of UltraTreeNode)
        Private ReadOnly _tree As UltraTree
        Friend ReadOnly ParentNode As UltraTreeNode

        Friend Sub New(tree As UltraTree, parentNode As UltraTreeNode)
            _tree = tree
            Me.ParentNode = parentNode
        End Sub
        Friend Overrides Function KeyOf(item As UltraTreeNode) As String
            Return item.Key
        End Function
        Friend ReadOnly Property Tree As UltraTree
            Get
                Return If(_tree, ParentNode?.Tree)
            End Get
        End Property
        Private ReadOnly Property Shown As TreeNodeCollection
            Get
                Return If(ParentNode Is Nothing, _tree.WinNodes, ParentNode.WinNodes)
            End Get
        End Property

        Public Function Add(key As String) As UltraTreeNode
            Return Add(key, key)
        End Function
        Public Function Add(key As String, text As String) As UltraTreeNode
            Dim node As New UltraTreeNode(key, text)
            Insert(List.Count, node)
            Return node
        End Function
        Friend Sub Insert(index As Integer, node As UltraTreeNode)
            If Not String.IsNullOrEmpty(node.Key) Then
                Dim clash = If(Tree IsNot Nothing, Tree.GetNodeByKey(node.Key) IsNot Nothing, Exists(node.Key))
                If clash Then Throw New ArgumentException("Key already exists: " & node.Key)
            End If
            List.Insert(index, node)
            node.Owner = Me
            ShowState(node)
            node.ApplyAppearance()
        End Sub
        Public Sub Remove(node As UltraTreeNode)
            If List.Remove(node) Then
                node.Detach()
                node.Owner = Nothing
            End If
        End Sub
        Public Sub Clear()
            For Each node In List
                node.Owner = Nothing
            Next
            List.Clear()
            Shown.Clear()
        End Sub

        ''' <summary>Puts the node into the TreeView at its place among the visible nodes, or takes it out.</summary>
        Friend Sub ShowState(node As UltraTreeNode)
            Dim inView = Shown.Contains(node)
            If node.Visible AndAlso Not inView Then
                Shown.Insert(List.TakeWhile(Function(n) n IsNot node).Count(Function(n) n.Visible), node)
            ElseIf Not node.Visible AndAlso inView Then
                node.Detach()
            End If
        End Sub

        Friend Sub Sort(order As SortType)
            If order = SortType.Ascending Then List.Sort(Function(a, b) String.Compare(a.Text, b.Text, StringComparison.CurrentCulture))
            If order = SortType.Descending Then List.Sort(Function(a, b) String.Compare(b.Text, a.Text, StringComparison.CurrentCulture))
            If order = SortType.Ascending OrElse order = SortType.Descending Then
                Dim active = Tree?.SelectedNode
                Shown.Clear()
                Shown.AddRange(List.Where(Function(n) n.Visible).ToArray())
                If Tree IsNot Nothing AndAlso active IsNot Nothing AndAlso active.TreeView Is Tree Then Tree.SelectedNode = active
            End If
        End Sub
    End Class

    ''' <summary>A node: a TreeNode with a key, a data key, visibility and its own Override.</summary>
    Public Class UltraTreeNode
        Inherits TreeNode
        Friend Owner As TreeNodesCollection
        Private _visible As Boolean = True
        Public Property DataKey As Object
        Public ReadOnly Property Override As New Override With {.Changed = Sub() OverrideChanged()}

        Public Sub New()
            Me.New(Nothing, Nothing)
        End Sub
        Public Sub New(key As String, text As String)
            MyBase.New(text)
            Name = key
            Nodes = New TreeNodesCollection(Nothing, Me)
        End Sub

        Public Shadows ReadOnly Property Nodes As TreeNodesCollection
        Friend ReadOnly Property WinNodes As TreeNodeCollection
            Get
                Return MyBase.Nodes
            End Get
        End Property
        Friend ReadOnly Property Tree As UltraTree
            Get
                Return Owner?.Tree
            End Get
        End Property

        Public Property Key As String
            Get
                Return Name
            End Get
            Set(value As String)
                If Not String.IsNullOrEmpty(value) AndAlso Tree?.GetNodeByKey(value) IsNot Nothing Then Throw New ArgumentException("Key already exists: " & value)
                Name = value
            End Set
        End Property
        Public Shadows ReadOnly Property Parent As UltraTreeNode
            Get
                Return Owner?.ParentNode
            End Get
        End Property
        Public Shadows ReadOnly Property Level As Integer
            Get
                Return If(Parent Is Nothing, 0, Parent.Level + 1)
            End Get
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Owner IsNot Nothing Then Owner.ShowState(Me)
            End Set
        End Property
        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(value As Boolean)
                ' Mono expands a node without children silently; UltraTree raises BeforeExpand, where placeholders load their children.
                If value AndAlso Nodes.Count = 0 AndAlso TypeOf TreeView Is UltraTree Then DirectCast(TreeView, UltraTree).RaiseBeforeExpand(Me)
                If value Then Expand() Else Collapse()
            End Set
        End Property
        Public Property Selected As Boolean
            Get
                Return IsSelected
            End Get
            Set(value As Boolean)
                If value AndAlso TreeView IsNot Nothing Then TreeView.SelectedNode = Me
                If Not value AndAlso IsSelected Then TreeView.SelectedNode = Nothing
            End Set
        End Property
        Public Shadows ReadOnly Property PrevVisibleNode As UltraTreeNode
            Get
                Return TryCast(MyBase.PrevVisibleNode, UltraTreeNode)
            End Get
        End Property
        Public Shadows ReadOnly Property NextVisibleNode As UltraTreeNode
            Get
                Return TryCast(MyBase.NextVisibleNode, UltraTreeNode)
            End Get
        End Property

        Public Shadows Sub Remove()
            If Owner IsNot Nothing Then Owner.Remove(Me)
        End Sub
        Public Shadows Sub BeginEdit()
            If Tree IsNot Nothing Then Tree.EditRequested = True
            MyBase.BeginEdit()
        End Sub
        ''' <summary>Moves this node to the first or last place among the other node's siblings, or just before or after it.</summary>
        Public Sub Reposition(node As UltraTreeNode, position As NodePosition)
            Dim target = node.Owner
            If target Is Nothing Then Return
            Remove()
            Dim i = target.List.IndexOf(node)
            Select Case position
                Case NodePosition.First : i = 0
                Case NodePosition.Last : i = target.List.Count
                Case NodePosition.Next : i += 1
            End Select
            target.Insert(Math.Max(0, Math.Min(i, target.List.Count)), Me)
        End Sub

        Friend Sub Detach()
            If MyBase.Parent IsNot Nothing OrElse TreeView IsNot Nothing Then MyBase.Remove()
        End Sub
        Private Sub OverrideChanged()
            ApplyAppearance()
            If Override.Sort <> SortType.Default Then Nodes.Sort(Override.Sort)
        End Sub
        ''' <summary>Shows the node's appearance: bold text and its image.</summary>
        Friend Sub ApplyAppearance()
            ' Only Bold and Image from NodeAppearance take effect in this stub, whereas UltraTree
            ' also applies colors and the other appearance settings.
            Dim look = Override.NodeAppearance
            If look.FontData.Bold = DefaultableBoolean.True Then
                NodeFont = New Font(If(Tree?.Font, Control.DefaultFont), FontStyle.Bold)
            ElseIf look.FontData.Bold = DefaultableBoolean.False Then
                NodeFont = Nothing
            End If
            If look.Image IsNot Nothing AndAlso Tree IsNot Nothing Then
                ImageIndex = Tree.ImageIndexOf(look.Image)
                SelectedImageIndex = ImageIndex
            End If
        End Sub
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>The tree control: a TreeView with keyed nodes and the events of the real control.</summary>
    Public Class UltraTree
        Inherits TreeView
        Implements ISupportInitialize
        Private ReadOnly _levels As New Dictionary(Of Integer, Override)
        Private ReadOnly _images As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}
        Private _hoverNode As TreeNode
        Friend EditRequested As Boolean

        ''' <summary>
        ''' SelectEventArgs carries no data in this stub, whereas UltraTree's AfterSelect arguments
        ''' list the newly selected nodes.
        ''' </summary>
        Public Shadows Event AfterSelect(sender As Object, e As SelectEventArgs)
        Public Event BeforeActivate(sender As Object, e As CancelableNodeEventArgs)
        Public Event AfterActivate(sender As Object, e As NodeEventArgs)
        Public Shadows Event BeforeExpand(sender As Object, e As CancelableNodeEventArgs)
        Public Shadows Event AfterExpand(sender As Object, e As NodeEventArgs)
        Public Shadows Event BeforeLabelEdit(sender As Object, e As CancelableNodeEventArgs)
        Public Shadows Event AfterLabelEdit(sender As Object, e As NodeEventArgs)
        ''' <summary>
        ''' The arguments hold no element here, and the event fires only when the node under the
        ''' mouse changes, whereas UltraTree passes the UI element the mouse has entered.
        ''' </summary>
        Public Event MouseEnterElement(sender As Object, e As UIElementEventArgs)

        Public Sub New()
            Nodes = New TreeNodesCollection(Me, Nothing)
            MyBase.LabelEdit = True
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Nodes As TreeNodesCollection
        Public ReadOnly Property Override As New Override
        Friend ReadOnly Property WinNodes As TreeNodeCollection
            Get
                Return MyBase.Nodes
            End Get
        End Property
        ''' <summary>The settings for all nodes of one level (created when first asked for).</summary>
        Public ReadOnly Property NodeLevelOverrides(level As Integer) As Override
            Get
                If Not _levels.ContainsKey(level) Then _levels(level) = New Override
                Return _levels(level)
            End Get
        End Property
        ''' <summary>
        ''' ActiveNode is simply the TreeView's SelectedNode in this stub, whereas UltraTree keeps
        ''' the active node apart from the selected nodes and allows several nodes to be selected.
        ''' </summary>
        Public Property ActiveNode As UltraTreeNode
            Get
                Return TryCast(SelectedNode, UltraTreeNode)
            End Get
            Set(value As UltraTreeNode)
                SelectedNode = value
            End Set
        End Property
        ''' <summary>The first node shown at the top of the view.</summary>
        Public Shadows ReadOnly Property TopNode As UltraTreeNode
            Get
                Return If(TryCast(MyBase.TopNode, UltraTreeNode), TryCast(If(MyBase.Nodes.Count > 0, MyBase.Nodes(0), Nothing), UltraTreeNode))
            End Get
        End Property

        ''' <summary>The node with this key anywhere in the tree, shown or hidden; Nothing if there is none.</summary>
        Public Function GetNodeByKey(key As String) As UltraTreeNode
            Return Find(Nodes, key)
        End Function
        Private Shared Function Find(nodes As TreeNodesCollection, key As String) As UltraTreeNode
            For Each n In nodes.List
                If String.Equals(n.Key, key, StringComparison.OrdinalIgnoreCase) Then Return n
                Dim inner = Find(n.Nodes, key)
                If inner IsNot Nothing Then Return inner
            Next
            Return Nothing
        End Function

        ''' <summary>Always expands each node through Expanded, so a node without children raises BeforeExpand, where it loads them.</summary>
        Public Overloads Sub ExpandAll(type As ExpandAllType)
            If type = ExpandAllType.Always Then ExpandEach(Nodes) Else ExpandAll()
        End Sub
        Private Shared Sub ExpandEach(list As TreeNodesCollection)
            For Each n In list.List
                n.Expanded = True
                ExpandEach(n.Nodes)
            Next
        End Sub
        ''' <summary>Sorts every node list by the Sort of its parent node's Override, else of the tree's.</summary>
        Public Sub RefreshSort()
            SortAll(Nodes, Override.Sort)
        End Sub
        ''' <summary>
        ''' Sort set on a NodeLevelOverrides entry is never applied here. Nodes added later also
        ''' stay where they were inserted until RefreshSort runs or an Override changes, whereas
        ''' UltraTree keeps a sorted node list in order as nodes are added.
        ''' </summary>
        Private Sub SortAll(list As TreeNodesCollection, order As SortType)
            list.Sort(order)
            For Each n In list.List
                SortAll(n.Nodes, If(n.Override.Sort <> SortType.Default, n.Override.Sort, Override.Sort))
            Next
        End Sub

        Friend Function ImageIndexOf(image As Object) As Integer
            If TypeOf image Is Integer Then Return CInt(image)
            Dim picture = TryCast(image, Image)
            If picture Is Nothing Then Return -1
            If ImageList Is Nothing Then
                _images.Images.Add(New Bitmap(16, 16))
                ImageList = _images
            End If
            ImageList.Images.Add(picture)
            Return ImageList.Images.Count - 1
        End Function

        ''' <summary>Label editing: the node's Override, else its level's, else the tree's; BeginEdit always may.</summary>
        Private Function MayEdit(node As UltraTreeNode) As Boolean
            Dim setting = node.Override.LabelEdit
            If setting = DefaultableBoolean.Default AndAlso _levels.ContainsKey(node.Level) Then setting = _levels(node.Level).LabelEdit
            If setting = DefaultableBoolean.Default Then setting = Override.LabelEdit
            Return setting = DefaultableBoolean.True
        End Function

        Protected Overrides Sub OnBeforeSelect(e As TreeViewCancelEventArgs)
            MyBase.OnBeforeSelect(e)
            Dim args As New CancelableNodeEventArgs(TryCast(e.Node, UltraTreeNode))
            RaiseEvent BeforeActivate(Me, args)
            e.Cancel = args.Cancel
        End Sub
        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            RaiseEvent AfterActivate(Me, New NodeEventArgs(TryCast(e.Node, UltraTreeNode)))
            RaiseEvent AfterSelect(Me, New SelectEventArgs)
        End Sub
        Friend Sub RaiseBeforeExpand(node As UltraTreeNode)
            OnBeforeExpand(New TreeViewCancelEventArgs(node, False, TreeViewAction.Expand))
        End Sub
        Protected Overrides Sub OnBeforeExpand(e As TreeViewCancelEventArgs)
            MyBase.OnBeforeExpand(e)
            Dim args As New CancelableNodeEventArgs(TryCast(e.Node, UltraTreeNode))
            RaiseEvent BeforeExpand(Me, args)
            e.Cancel = args.Cancel
        End Sub
        Protected Overrides Sub OnAfterExpand(e As TreeViewEventArgs)
            MyBase.OnAfterExpand(e)
            RaiseEvent AfterExpand(Me, New NodeEventArgs(TryCast(e.Node, UltraTreeNode)))
        End Sub
        Protected Overrides Sub OnBeforeLabelEdit(e As NodeLabelEditEventArgs)
            MyBase.OnBeforeLabelEdit(e)
            Dim node = TryCast(e.Node, UltraTreeNode)
            Dim allowed = EditRequested OrElse (node IsNot Nothing AndAlso MayEdit(node))
            EditRequested = False
            If Not allowed Then
                e.CancelEdit = True
                Return
            End If
            Dim args As New CancelableNodeEventArgs(node)
            RaiseEvent BeforeLabelEdit(Me, args)
            e.CancelEdit = args.Cancel
        End Sub
        ''' <summary>The new text is in the node before AfterLabelEdit runs, so the handler can read or undo it.</summary>
        Protected Overrides Sub OnAfterLabelEdit(e As NodeLabelEditEventArgs)
            MyBase.OnAfterLabelEdit(e)
            If e.CancelEdit OrElse e.Label Is Nothing Then Return
            e.Node.Text = e.Label
            e.CancelEdit = True
            RaiseEvent AfterLabelEdit(Me, New NodeEventArgs(TryCast(e.Node, UltraTreeNode)))
        End Sub
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim node = GetNodeAt(e.Location)
            If node IsNot _hoverNode Then
                _hoverNode = node
                RaiseEvent MouseEnterElement(Me, New UIElementEventArgs(Nothing))
            End If
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, so nodes and overrides set during
        ''' designer initialization act at once, whereas UltraTree defers that work until
        ''' initialization ends.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

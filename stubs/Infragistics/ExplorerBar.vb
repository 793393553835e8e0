' Stand-in for the Infragistics Windows Forms controls: UltraExplorerBar
' (Infragistics.Win.UltraWinExplorerBar). A scrolling Panel with a header button per group, the
' group's item buttons or container control below it when expanded, and an overflow area for the
' groups beyond NavigationMaxGroupHeaders, built from UI elements that a creation filter can change.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinExplorerBar
    Public Class ItemEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As UltraExplorerBarItem
        Public Sub New(item As UltraExplorerBarItem)
            Me.Item = item
        End Sub
    End Class

    Public Class GroupEventArgs
        Inherits EventArgs
        Public ReadOnly Property Group As UltraExplorerBarGroup
        Public Sub New(group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub
    End Class

    Public Class CancelableGroupEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Group As UltraExplorerBarGroup
        Public Sub New(group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub
    End Class

    ''' <summary>The header of a group shown in the bar.</summary>
    Public Class GroupUIElement
        Inherits UIElement
        Public ReadOnly Property Group As UltraExplorerBarGroup
        Friend Sub New(group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub
    End Class

    ''' <summary>The area below the groups with a button for each group that did not get a header.</summary>
    Public Class NavigationOverflowButtonAreaUIElement
        Inherits UIElement
        Private ReadOnly _bar As UltraExplorerBar
        Friend Sub New(bar As UltraExplorerBar)
            _bar = bar
            Control = bar.OverflowPanel
        End Sub
        Public Overrides Property Enabled As Boolean
            Get
                Return MyBase.Enabled
            End Get
            Set(value As Boolean)
                MyBase.Enabled = value
                _bar.OverflowPanel.Enabled = value
            End Set
        End Property
        Protected Overrides Function DefaultChildElements() As IEnumerable(Of UIElement)
            Dim children As New List(Of UIElement)
            For Each g In _bar.Groups.List.Where(Function(x) x.InOverflow)
                children.Add(New NavigationOverflowButtonUIElement(g))
            Next
            children.Add(New NavigationOverflowQuickCustomizeButtonUIElement)
            Return children
        End Function
    End Class

    Public Class NavigationOverflowButtonUIElement
        Inherits UIElement
        Public ReadOnly Property Group As UltraExplorerBarGroup
        Friend Sub New(group As UltraExplorerBarGroup)
            Me.Group = group
        End Sub
        Protected Overrides Function DefaultChildElements() As IEnumerable(Of UIElement)
            Return {New NavigationOverflowButtonImageUIElement}
        End Function
    End Class

    ''' <summary>The image of an overflow button (groups here carry no image, so it draws nothing).</summary>
    Public Class NavigationOverflowButtonImageUIElement
        Inherits UIElement
    End Class

    ''' <summary>The button that opens the menu for showing and hiding groups.</summary>
    Public Class NavigationOverflowQuickCustomizeButtonUIElement
        Inherits UIElement
    End Class

    Public Class UltraExplorerBarItemSettings
        Friend Changed As Action
        Private _enabled As DefaultableBoolean
        Public Property Enabled As DefaultableBoolean
            Get
                Return _enabled
            End Get
            Set(value As DefaultableBoolean)
                _enabled = value
                Changed()
            End Set
        End Property
    End Class

    Public Class UltraExplorerBarGroupSettings
        Friend Changed As Action
        Private _height As Integer = -1
        ''' <summary>Height of the group's container control; -1 keeps the control's own height.</summary>
        Public Property ContainerHeight As Integer
            Get
                Return _height
            End Get
            Set(value As Integer)
                _height = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>A keyed item of a group, shown as a flat button.</summary>
    Public Class UltraExplorerBarItem
        Private _visible As Boolean = True
        Friend Group As UltraExplorerBarGroup
        Friend ReadOnly Link As New LinkLabel With {.TextAlign = ContentAlignment.MiddleLeft}
        Public ReadOnly Property Key As String
        Public ReadOnly Property Settings As New UltraExplorerBarItemSettings With {.Changed = Sub() Group?.Refresh()}

        Public Sub New(key As String, text As String)
            Me.Key = key
            Link.Text = text
            AddHandler Link.Click, Sub() Group?.Bar?.OnItemClick(Me)
        End Sub
        Public Property Text As String
            Get
                Return Link.Text
            End Get
            Set(value As String)
                Link.Text = value
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Group?.Refresh()
            End Set
        End Property
    End Class

    Public Class UltraExplorerBarItemsCollection
        Inherits Infragistics.Shared.KeyedItems(Of UltraExplorerBarItem)
        Private ReadOnly _group As UltraExplorerBarGroup
        Friend Sub New(group As UltraExplorerBarGroup)
            _group = group
        End Sub
        Friend Overrides Function KeyOf(item As UltraExplorerBarItem) As String
            Return item.Key
        End Function
        Public Function Add(key As String, text As String) As UltraExplorerBarItem
            CheckNewKey(key)
            Dim item As New UltraExplorerBarItem(key, text) With {.Group = _group}
            List.Add(item)
            _group.Refresh()
            Return item
        End Function
    End Class

    ''' <summary>A keyed group: a header button, then its items or its container control while expanded.</summary>
    Public Class UltraExplorerBarGroup
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Private _expanded As Boolean = True
        Private _container As UltraExplorerBarContainerControl
        Private ReadOnly _element As GroupUIElement
        Friend Bar As UltraExplorerBar
        Friend ReadOnly Header As New Button With {.TextAlign = ContentAlignment.MiddleLeft}
        Public ReadOnly Property Key As String
        Public ReadOnly Property Items As UltraExplorerBarItemsCollection
        Public ReadOnly Property Settings As New UltraExplorerBarGroupSettings With {.Changed = Sub() Refresh()}

        Public Sub New(key As String, text As String)
            Me.Key = key
            Header.Text = text
            Items = New UltraExplorerBarItemsCollection(Me)
            _element = New GroupUIElement(Me) With {.Control = Header}
            AddHandler Header.Click, Sub() Bar?.OnHeaderClick(Me)
        End Sub
        Public Property Text As String
            Get
                Return Header.Text
            End Get
            Set(value As String)
                Header.Text = value
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Bar?.Rebuild()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                Refresh()
            End Set
        End Property
        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                _expanded = value
                Refresh()
            End Set
        End Property
        ''' <summary>The control shown as the group's content instead of items.</summary>
        Public Property Container As UltraExplorerBarContainerControl
            Get
                Return _container
            End Get
            Set(value As UltraExplorerBarContainerControl)
                _container = value
                If Bar IsNot Nothing Then Bar.Adopt(Me)
                Refresh()
            End Set
        End Property
        ''' <summary>True when the group is visible but shown as an overflow button instead of a header.</summary>
        Friend ReadOnly Property InOverflow As Boolean
            Get
                If Bar Is Nothing OrElse Not _visible OrElse Bar.NavigationMaxGroupHeaders < 0 Then Return False
                Return Bar.Groups.List.Where(Function(g) g._visible).ToList().IndexOf(Me) >= Bar.NavigationMaxGroupHeaders
            End Get
        End Property
        ''' <summary>The group's header element, or Nothing while the group has no header.</summary>
        Public ReadOnly Property UIElement As GroupUIElement
            Get
                Return If(_visible AndAlso Not InOverflow, _element, Nothing)
            End Get
        End Property
        ''' <summary>The group's button in the overflow area, or Nothing while it has none.</summary>
        Public ReadOnly Property NavigationOverflowButtonUIElement As NavigationOverflowButtonUIElement
            Get
                If Bar Is Nothing Then Return Nothing
                Return Bar.NavigationOverflowButtonAreaUIElement.ChildElements.OfType(Of NavigationOverflowButtonUIElement)().FirstOrDefault(Function(x) x.Group Is Me)
            End Get
        End Property
        Public Sub EnsureGroupInView()
            If Bar IsNot Nothing AndAlso Header.Visible Then Bar.ScrollControlIntoView(Header)
        End Sub

        Friend Sub Refresh()
            Header.Enabled = _enabled
            For Each item In Items.List
                item.Link.Enabled = _enabled AndAlso item.Settings.Enabled <> DefaultableBoolean.False
            Next
            If Bar IsNot Nothing Then
                For Each button In Bar.OverflowPanel.Controls.OfType(Of Button)().Where(Function(b) b.Tag Is Me)
                    button.Enabled = _enabled
                Next
                Bar.Adopt(Me)
                Bar.PerformLayout()
            End If
        End Sub
    End Class

    Public Class UltraExplorerBarGroupsCollection
        Inherits Infragistics.Shared.KeyedItems(Of UltraExplorerBarGroup)
        Public ReadOnly Property ExplorerBar As UltraExplorerBar
        Friend Sub New(bar As UltraExplorerBar)
            ExplorerBar = bar
        End Sub
        Friend Overrides Function KeyOf(item As UltraExplorerBarGroup) As String
            Return item.Key
        End Function
        Public Function Add(key As String, text As String) As UltraExplorerBarGroup
            CheckNewKey(key)
            Dim group As New UltraExplorerBarGroup(key, text) With {.Bar = ExplorerBar}
            List.Add(group)
            ExplorerBar.Adopt(group)
            ExplorerBar.Rebuild()
            Return group
        End Function
        Public Shadows Function GetEnumerator() As UltraExplorerBarGroupEnumerator
            Return New UltraExplorerBarGroupEnumerator(List.ToList())
        End Function

        Public Class UltraExplorerBarGroupEnumerator
            Private ReadOnly _groups As List(Of UltraExplorerBarGroup)
            Private _index As Integer = -1
            Friend Sub New(groups As List(Of UltraExplorerBarGroup))
                _groups = groups
            End Sub
            Public Function MoveNext() As Boolean
                _index += 1
                Return _index < _groups.Count
            End Function
            Public ReadOnly Property Current As UltraExplorerBarGroup
                Get
                    Return _groups(_index)
                End Get
            End Property
        End Class
    End Class

    ''' <summary>The panel that a group shows as its content.</summary>
    Public Class UltraExplorerBarContainerControl
        Inherits Panel
    End Class

    Public Class UltraExplorerBar
        Inherits Panel
        Implements ISupportInitialize
        Private _maxHeaders As Integer = -1
        Private _filter As IUIElementCreationFilter
        Private _active As UltraExplorerBarGroup
        Friend ReadOnly OverflowPanel As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
        Private ReadOnly _customizeMenu As New ContextMenuStrip
        Public ReadOnly Property Groups As UltraExplorerBarGroupsCollection
        Public ReadOnly Property NavigationOverflowButtonAreaUIElement As NavigationOverflowButtonAreaUIElement
        Public Property ActiveItem As UltraExplorerBarItem

        Public Event ItemClick(sender As Object, e As ItemEventArgs)
        Public Event ActiveGroupChanging(sender As Object, e As CancelableGroupEventArgs)
        Public Event ActiveGroupChanged(sender As Object, e As GroupEventArgs)

        Public Sub New()
            AutoScroll = True
            Groups = New UltraExplorerBarGroupsCollection(Me)
            Controls.Add(OverflowPanel)
            NavigationOverflowButtonAreaUIElement = New NavigationOverflowButtonAreaUIElement(Me)
        End Sub

        ''' <summary>How many visible groups get a header; the rest go to the overflow area. -1: all get one.</summary>
        Public Property NavigationMaxGroupHeaders As Integer
            Get
                Return _maxHeaders
            End Get
            Set(value As Integer)
                _maxHeaders = value
                Rebuild()
            End Set
        End Property
        Public Property CreationFilter As IUIElementCreationFilter
            Get
                Return _filter
            End Get
            Set(value As IUIElementCreationFilter)
                _filter = value
                Rebuild()
            End Set
        End Property
        ''' <summary>The group last chosen (header or overflow button clicked, or set here).</summary>
        Public Property ActiveGroup As UltraExplorerBarGroup
            Get
                Return _active
            End Get
            Set(value As UltraExplorerBarGroup)
                If value Is _active Then Return
                Dim args As New CancelableGroupEventArgs(value)
                RaiseEvent ActiveGroupChanging(Me, args)
                If args.Cancel Then Return
                _active = value
                RaiseEvent ActiveGroupChanged(Me, New GroupEventArgs(value))
            End Set
        End Property
        ''' <summary>
        ''' SelectedGroup only forwards to ActiveGroup in this stub, so the two always name the same
        ''' group. In Infragistics they are separate properties, and SelectedGroup is the group
        ''' whose contents the Listbar or Outlook navigation pane styles show.
        ''' </summary>
        Public Property SelectedGroup As UltraExplorerBarGroup
            Get
                Return ActiveGroup
            End Get
            Set(value As UltraExplorerBarGroup)
                ActiveGroup = value
            End Set
        End Property

        Friend Sub Adopt(group As UltraExplorerBarGroup)
            If group.Header.Parent IsNot Me Then Controls.Add(group.Header)
            For Each item In group.Items.List
                If item.Link.Parent IsNot Me Then Controls.Add(item.Link)
            Next
            If group.Container IsNot Nothing AndAlso group.Container.Parent IsNot Me Then Controls.Add(group.Container)
        End Sub

        Friend Sub OnHeaderClick(group As UltraExplorerBarGroup)
            ActiveGroup = group
            If ActiveGroup Is group Then group.Expanded = Not group.Expanded
        End Sub
        Friend Sub OnItemClick(item As UltraExplorerBarItem)
            ActiveItem = item
            RaiseEvent ItemClick(Me, New ItemEventArgs(item))
        End Sub

        ''' <summary>Rebuilds the overflow area from its UI elements (passing them through the creation filter) and lays out the bar.</summary>
        Friend Sub Rebuild()
            Dim area = NavigationOverflowButtonAreaUIElement
            If area Is Nothing Then Return
            area.CreateChildElements(_filter)
            For Each old In OverflowPanel.Controls.OfType(Of Control)().ToList()
                old.Dispose()
            Next
            For Each element In area.ChildElements
                Dim overflow = TryCast(element, NavigationOverflowButtonUIElement)
                If overflow IsNot Nothing Then
                    Dim group = overflow.Group
                    Dim button As New Button With {.Text = group.Text, .Tag = group, .AutoSize = True, .Enabled = group.Enabled}
                    AddHandler button.Click, Sub()
                                                 ActiveGroup = group
                                                 If ActiveGroup Is group Then group.Expanded = True
                                             End Sub
                    OverflowPanel.Controls.Add(button)
                ElseIf TypeOf element Is NavigationOverflowQuickCustomizeButtonUIElement Then
                    Dim button As New Button With {.Text = "»", .AutoSize = True}
                    AddHandler button.Click, Sub(s, e) ShowCustomizeMenu(button)
                    OverflowPanel.Controls.Add(button)
                End If
            Next
            OverflowPanel.Visible = Groups.List.Any(Function(g) g.InOverflow)
            PerformLayout()
        End Sub

        ''' <summary>A menu listing every group; clicking one shows or hides it.</summary>
        Private Sub ShowCustomizeMenu(button As Control)
            _customizeMenu.Items.Clear()
            For Each group In Groups.List
                Dim g = group
                Dim entry As New ToolStripMenuItem(g.Text) With {.Checked = g.Visible}
                AddHandler entry.Click, Sub() g.Visible = Not g.Visible
                _customizeMenu.Items.Add(entry)
            Next
            _customizeMenu.Show(button, New Point(0, button.Height))
        End Sub

        ''' <summary>Stacks the headers, and under each expanded one its visible items or its container.</summary>
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Groups Is Nothing Then Return
            Dim width = DisplayRectangle.Width
            Dim y = AutoScrollPosition.Y
            For Each group In Groups.List
                Dim header = group.Visible AndAlso Not group.InOverflow
                group.Header.Visible = header
                If header Then
                    group.Header.SetBounds(0, y, width, Font.Height + 12)
                    y += group.Header.Height
                End If
                Dim open = header AndAlso group.Expanded
                If group.Container IsNot Nothing Then
                    group.Container.Visible = open
                    If open Then
                        Dim h = If(group.Settings.ContainerHeight >= 0, group.Settings.ContainerHeight, group.Container.Height)
                        group.Container.SetBounds(0, y, width, h)
                        y += h
                    End If
                End If
                For Each item In group.Items.List
                    item.Link.Visible = open AndAlso item.Visible AndAlso group.Container Is Nothing
                    If item.Link.Visible Then
                        item.Link.SetBounds(12, y, width - 12, Font.Height + 6)
                        y += item.Link.Height
                    End If
                Next
            Next
            Dim used As New Size(0, y - AutoScrollPosition.Y + If(OverflowPanel.Visible, OverflowPanel.Height, 0))
            If AutoScrollMinSize <> used Then AutoScrollMinSize = used
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

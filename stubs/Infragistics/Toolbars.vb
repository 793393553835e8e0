' Stand-in for the Infragistics Windows Forms controls: UltraToolbarsManager
' (Infragistics.Win.UltraWinToolbars). Shared keyed tools shown on ToolStrips in dock areas of the
' form, context menus from popup menu tools, and the toolbar layout saved to and loaded from XML.

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml.Linq

Namespace Infragistics.Win.UltraWinToolbars
    Public Enum DockedPosition
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
        Floating = 4
    End Enum

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tool As ToolBase
        Public Sub New(tool As ToolBase)
            Me.Tool = tool
        End Sub
    End Class

    ''' <summary>Properties shared by every instance of a tool (on each toolbar and menu).</summary>
    Public Class SharedProps
        Private ReadOnly _tool As ToolBase
        Private _caption As String
        Private _visible As Boolean = True
        Private _enabled As Boolean = True
        Friend Sub New(tool As ToolBase)
            _tool = tool
        End Sub
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                _tool.Refresh()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                _tool.Refresh()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                _tool.Refresh()
            End Set
        End Property
    End Class

    ''' <summary>A keyed tool. Each toolbar or menu that shows it gets its own ToolStripItem.</summary>
    Public MustInherit Class ToolBase
        Friend Manager As UltraToolbarsManager
        Friend ReadOnly Items As New List(Of ToolStripItem)
        Public ReadOnly Property Key As String
        Public ReadOnly Property SharedProps As SharedProps

        Protected Sub New(key As String)
            Me.Key = key
            SharedProps = New SharedProps(Me)
        End Sub

        Protected MustOverride Function NewItem(inMenu As Boolean) As ToolStripItem
        Friend Function CreateItem(inMenu As Boolean) As ToolStripItem
            Dim item = NewItem(inMenu)
            Items.Add(item)
            Update(item)
            Return item
        End Function
        Friend Sub Refresh()
            For Each item In Items
                Update(item)
            Next
            If Manager IsNot Nothing Then Manager.Arrange()
        End Sub
        Protected Overridable Sub Update(item As ToolStripItem)
            item.Text = If(String.IsNullOrEmpty(SharedProps.Caption), Key, SharedProps.Caption)
            item.Available = SharedProps.Visible
            item.Enabled = SharedProps.Enabled
        End Sub
        Protected Sub Clicked(sender As Object, e As EventArgs)
            If Manager IsNot Nothing Then Manager.OnToolClick(Me)
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
        Protected Overrides Function NewItem(inMenu As Boolean) As ToolStripItem
            Dim item As ToolStripItem = If(inMenu, New ToolStripMenuItem, CType(New ToolStripButton, ToolStripItem))
            AddHandler item.Click, AddressOf Clicked
            Return item
        End Function
    End Class

    ''' <summary>A button that stays pressed (Checked) until clicked again.</summary>
    Public Class StateButtonTool
        Inherits ToolBase
        Private _checked As Boolean
        Public Sub New(key As String)
            MyBase.New(key)
        End Sub
        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(value As Boolean)
                _checked = value
                Refresh()
            End Set
        End Property
        Protected Overrides Function NewItem(inMenu As Boolean) As ToolStripItem
            Dim item As ToolStripItem = If(inMenu, New ToolStripMenuItem, CType(New ToolStripButton, ToolStripItem))
            AddHandler item.Click, Sub(s, e)
                                       Checked = Not Checked
                                       Clicked(s, e)
                                   End Sub
            Return item
        End Function
        Protected Overrides Sub Update(item As ToolStripItem)
            MyBase.Update(item)
            If TypeOf item Is ToolStripButton Then DirectCast(item, ToolStripButton).Checked = _checked
            If TypeOf item Is ToolStripMenuItem Then DirectCast(item, ToolStripMenuItem).Checked = _checked
        End Sub
    End Class

    ''' <summary>A menu of shared tools: a drop-down on a toolbar, a sub-menu in a menu, or a context menu.</summary>
    Public Class PopupMenuTool
        Inherits ToolBase
        Private _contextMenu As ContextMenuStrip
        Public ReadOnly Property Tools As ToolsCollection
        Public Sub New(key As String)
            MyBase.New(key)
            Tools = New ToolsCollection(Function() Manager, AddressOf ToolAdded)
        End Sub
        Protected Overrides Function NewItem(inMenu As Boolean) As ToolStripItem
            Dim item As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem, CType(New ToolStripDropDownButton, ToolStripDropDownItem))
            For Each tool In Tools
                item.DropDownItems.Add(tool.CreateItem(True))
            Next
            Return item
        End Function
        Private Sub ToolAdded(tool As ToolBase)
            For Each item In Items.OfType(Of ToolStripDropDownItem)()
                item.DropDownItems.Add(tool.CreateItem(True))
            Next
            If _contextMenu IsNot Nothing Then _contextMenu.Items.Add(tool.CreateItem(True))
        End Sub
        Friend Function ContextMenu() As ContextMenuStrip
            If _contextMenu Is Nothing Then
                _contextMenu = New ContextMenuStrip
                For Each tool In Tools
                    _contextMenu.Items.Add(tool.CreateItem(True))
                Next
            End If
            Return _contextMenu
        End Function
    End Class

    ''' <summary>The manager's own tools: every tool is defined here once, by key.</summary>
    Public Class RootToolsCollection
        Inherits Infragistics.Shared.KeyedItems(Of ToolBase)
        Private ReadOnly _manager As UltraToolbarsManager
        Friend Sub New(manager As UltraToolbarsManager)
            _manager = manager
        End Sub
        Friend Overrides Function KeyOf(item As ToolBase) As String
            Return item.Key
        End Function
        Public Sub Add(tool As ToolBase)
            CheckNewKey(tool.Key)
            tool.Manager = _manager
            List.Add(tool)
        End Sub
    End Class

    ''' <summary>The tools shown on a toolbar or in a popup menu, taken by key from the manager's tools.</summary>
    Public Class ToolsCollection
        Inherits Infragistics.Shared.KeyedItems(Of ToolBase)
        Private ReadOnly _manager As Func(Of UltraToolbarsManager)
        Private ReadOnly _added As Action(Of ToolBase)
        Friend Sub New(manager As Func(Of UltraToolbarsManager), added As Action(Of ToolBase))
            _manager = manager
            _added = added
        End Sub
        Friend Overrides Function KeyOf(item As ToolBase) As String
            Return item.Key
        End Function
        Public Function AddTool(key As String) As ToolBase
            Dim manager = _manager()
            If manager Is Nothing Then Throw New InvalidOperationException("The tool holding this collection is not in a toolbars manager.")
            Dim tool = manager.Tools(key)
            List.Add(tool)
            _added(tool)
            Return tool
        End Function
        Public Sub AddTools(keys As String())
            For Each key In keys
                AddTool(key)
            Next
        End Sub
    End Class

    ''' <summary>A toolbar: a ToolStrip in the dock area of its position, ordered by row and column; the tools that don't fit go to its overflow button.</summary>
    Public Class UltraToolbar
        Private ReadOnly _manager As UltraToolbarsManager
        Private _position As DockedPosition = DockedPosition.Top
        Private _row, _column As Integer
        Private _visible As Boolean = True
        Friend ReadOnly Strip As New ToolStrip With {.Dock = DockStyle.None, .AutoSize = False}
        Public ReadOnly Property Key As String
        Public ReadOnly Property Tools As ToolsCollection
        ''' <summary>
        ''' FloatingLocation and FloatingSize are only stored and written to the layout file in this
        ''' stub, whereas the real manager shows a floating toolbar in its own window at that place
        ''' and size.
        ''' </summary>
        Public Property FloatingLocation As Point
        Public Property FloatingSize As Size

        Friend Sub New(manager As UltraToolbarsManager, key As String)
            _manager = manager
            Me.Key = key
            Tools = New ToolsCollection(Function() _manager, Sub(tool) Strip.Items.Add(tool.CreateItem(False)))
        End Sub
        Public Property DockedPosition As DockedPosition
            Get
                Return _position
            End Get
            Set(value As DockedPosition)
                _position = value
                _manager.Arrange()
            End Set
        End Property
        Public Property DockedRow As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                _row = value
                _manager.Arrange()
            End Set
        End Property
        Public Property DockedColumn As Integer
            Get
                Return _column
            End Get
            Set(value As Integer)
                _column = value
                _manager.Arrange()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                _manager.Arrange()
            End Set
        End Property
    End Class

    Public Class ToolbarsCollection
        Inherits Infragistics.Shared.KeyedItems(Of UltraToolbar)
        Public ReadOnly Property ToolbarsManager As UltraToolbarsManager
        Friend Sub New(manager As UltraToolbarsManager)
            ToolbarsManager = manager
        End Sub
        Friend Overrides Function KeyOf(item As UltraToolbar) As String
            Return item.Key
        End Function
        Public Function Add(key As String) As UltraToolbar
            CheckNewKey(key)
            Dim bar As New UltraToolbar(ToolbarsManager, key)
            List.Add(bar)
            ToolbarsManager.Arrange()
            Return bar
        End Function
    End Class

    ''' <summary>The strip along one side of the form that holds the toolbars docked there.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Panel
        Public Property DockedPosition As DockedPosition

        ''' <summary>Places the toolbars row by row (column by column at the sides) and sizes the area to them.
        ''' A row too long for the area shares it among its toolbars in proportion to their full lengths.</summary>
        Friend Sub Arrange(bars As IEnumerable(Of UltraToolbar))
            Dim across = DockedPosition = DockedPosition.Top OrElse DockedPosition = DockedPosition.Bottom
            Dim room = If(across, Width, Height)
            Dim offset = 0
            For Each row In bars.OrderBy(Function(b) b.DockedRow).ThenBy(Function(b) b.DockedColumn).GroupBy(Function(b) b.DockedRow)
                Dim pos = 0, thickness = 0
                For Each bar In row
                    Dim style = If(across, ToolStripLayoutStyle.HorizontalStackWithOverflow, ToolStripLayoutStyle.VerticalStackWithOverflow)
                    If bar.Strip.LayoutStyle <> style Then bar.Strip.LayoutStyle = style
                    If bar.Strip.Parent IsNot Me Then Controls.Add(bar.Strip)
                Next
                Dim full = row.ToDictionary(Function(b) b, Function(b) b.Strip.GetPreferredSize(Size.Empty))
                Dim wanted = full.Values.Sum(Function(s) If(across, s.Width, s.Height))
                For Each bar In row
                    Dim length = If(across, full(bar).Width, full(bar).Height)
                    If wanted > room Then length = length * room \ wanted
                    bar.Strip.Bounds = If(across, New Rectangle(pos, offset, length, full(bar).Height), New Rectangle(offset, pos, full(bar).Width, length))
                    pos += length
                    thickness = Math.Max(thickness, If(across, full(bar).Height, full(bar).Width))
                Next
                offset += thickness
            Next
            If across Then Height = offset Else Width = offset
        End Sub
    End Class

    ''' <summary>The toolbars manager: owns the tools and toolbars and raises ToolClick for every tool clicked.</summary>
    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly _areas As New Dictionary(Of DockedPosition, UltraToolbarsDockArea)
        Private _container As Control
        Private _enabled As Boolean = True
        Private _locked As Boolean
        Private _arranging As Boolean
        Public ReadOnly Property Tools As RootToolsCollection
        Public ReadOnly Property Toolbars As ToolbarsCollection
        Public Event ToolClick(sender As Object, e As ToolClickEventArgs)

        Public Sub New()
            Tools = New RootToolsCollection(Me)
            Toolbars = New ToolbarsCollection(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        ''' <summary>The form (or control) whose edges hold the toolbars; setting it creates the top dock area there.</summary>
        Public Property DockWithinContainer As Control
            Get
                Return _container
            End Get
            Set(value As Control)
                _container = value
                Area(DockedPosition.Top)
                Arrange()
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each bar In Toolbars
                    bar.Strip.Enabled = value
                Next
            End Set
        End Property
        ''' <summary>Locked toolbars show no grip.</summary>
        Public Property LockToolbars As Boolean
            Get
                Return _locked
            End Get
            Set(value As Boolean)
                _locked = value
                Arrange()
            End Set
        End Property

        Private Function Area(position As DockedPosition) As UltraToolbarsDockArea
            If Not _areas.ContainsKey(position) Then
                Dim dock = {DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right}(CInt(position))
                Dim created As New UltraToolbarsDockArea With {.DockedPosition = position, .Dock = dock, .Size = New Size(0, 0)}
                _container.Controls.Add(created)
                AddHandler created.Resize, Sub() Arrange()
                created.SendToBack()
                _areas(position) = created
            End If
            Return _areas(position)
        End Function

        ''' <summary>Puts every visible toolbar into the dock area of its position (floating ones stay at the top).</summary>
        Friend Sub Arrange()
            If _container Is Nothing OrElse _arranging Then Return
            _arranging = True
            Try
                For Each bar In Toolbars
                    bar.Strip.Enabled = _enabled
                    ' Locking changes only the grip style in this stub, whereas the real
                    ' LockToolbars also stops the user from moving or undocking toolbars.
                    bar.Strip.GripStyle = If(_locked, ToolStripGripStyle.Hidden, ToolStripGripStyle.Visible)
                    bar.Strip.Visible = bar.Visible
                Next
                For Each position In {DockedPosition.Top, DockedPosition.Bottom, DockedPosition.Left, DockedPosition.Right}
                    ' A floating toolbar is laid out in the top dock area in this stub, unlike the
                    ' real manager, which shows it in a separate floating window.
                    Dim here = Toolbars.Where(Function(b) b.Visible AndAlso (b.DockedPosition = position OrElse (position = DockedPosition.Top AndAlso b.DockedPosition = DockedPosition.Floating))).ToList()
                    If here.Count > 0 OrElse _areas.ContainsKey(position) Then Area(position).Arrange(here)
                Next
            Finally
                _arranging = False
            End Try
        End Sub

        Friend Sub OnToolClick(tool As ToolBase)
            If _enabled Then RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
        End Sub

        ''' <summary>Gives the control the popup menu tool with this key as its context menu.</summary>
        Public Sub SetContextMenuUltra(control As Control, menuKey As String)
            control.ContextMenuStrip = DirectCast(Tools(menuKey), PopupMenuTool).ContextMenu()
        End Sub

        ''' <summary>Writes the toolbar layout (lock, and per toolbar position, row, column, floating place and size, visibility).</summary>
        Public Sub SaveAsXml(fileName As String, saveUserCustomizations As Boolean)
            ' The saveUserCustomizations argument is ignored here, so only these layout attributes
            ' are ever written, whereas the real manager also saves user customizations when it is
            ' True.
            Dim doc = <ToolbarsLayout LockToolbars=<%= _locked %>>
                          <%= From bar In Toolbars Select
                              <Toolbar Key=<%= bar.Key %> DockedPosition=<%= bar.DockedPosition.ToString() %>
                                  DockedRow=<%= bar.DockedRow %> DockedColumn=<%= bar.DockedColumn %> Visible=<%= bar.Visible %>
                                  FloatingX=<%= bar.FloatingLocation.X %> FloatingY=<%= bar.FloatingLocation.Y %>
                                  FloatingWidth=<%= bar.FloatingSize.Width %> FloatingHeight=<%= bar.FloatingSize.Height %>/> %>
                      </ToolbarsLayout>
            doc.Save(fileName)
        End Sub

        ''' <summary>Applies a layout written by SaveAsXml to the toolbars of the same keys; a missing file throws.</summary>
        Public Sub LoadFromXml(fileName As String)
            Dim doc = XElement.Load(fileName)
            _locked = CBool(doc.@LockToolbars)
            For Each e In doc.<Toolbar>
                If Not Toolbars.Exists(e.@Key) Then Continue For
                Dim bar = Toolbars(e.@Key)
                bar.FloatingLocation = New Point(CInt(e.@FloatingX), CInt(e.@FloatingY))
                bar.FloatingSize = New Size(CInt(e.@FloatingWidth), CInt(e.@FloatingHeight))
                bar.DockedRow = CInt(e.@DockedRow)
                bar.DockedColumn = CInt(e.@DockedColumn)
                bar.DockedPosition = CType([Enum].Parse(GetType(DockedPosition), e.@DockedPosition), DockedPosition)
                bar.Visible = CBool(e.@Visible)
            Next
        End Sub

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, so property changes made during designer
        ''' initialization rearrange the toolbars at once, whereas the real manager defers that work
        ''' until initialization ends.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

' Stand-in for the Infragistics Windows Forms controls: UltraTabControl
' (Infragistics.Win.UltraWinTabControl). A Windows Forms TabControl inside a panel: each keyed tab
' is a TabPage holding the tab's page control; hidden tabs leave the TabControl.

Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Infragistics.Win.UltraWinTabControl
    Public Enum ViewStyle
        [Default] = 0
        Standard = 1
        Office2003 = 2
        VisualStudio2005 = 3
    End Enum

    Public Enum UltraTabControlAction
        SelectNextTab = 0
        SelectPreviousTab = 1
        SelectFirstTab = 2
        SelectLastTab = 3
    End Enum

    Public Class SelectedTabChangingEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property Tab As UltraTab
        Public Sub New(tab As UltraTab)
            Me.Tab = tab
        End Sub
    End Class

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tab As UltraTab
        Public ReadOnly Property PreviousSelectedTab As UltraTab
        Public Sub New(tab As UltraTab, previous As UltraTab)
            Me.Tab = tab
            PreviousSelectedTab = previous
        End Sub
    End Class

    Public Class ActiveTabChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tab As UltraTab
        Public ReadOnly Property PreviousActiveTab As UltraTab
        Public Sub New(tab As UltraTab, previous As UltraTab)
            Me.Tab = tab
            PreviousActiveTab = previous
        End Sub
    End Class

    ''' <summary>The container a tab shows; controls go into its Controls.</summary>
    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    ''' <summary>Page for controls shared by all tabs; kept hidden here.</summary>
    Public Class UltraTabSharedControlsPage
        Inherits UltraTabPageControl
    End Class

    Public Class UltraTab
        Private _visible As Boolean = True
        Private _page As UltraTabPageControl
        Friend ReadOnly Header As New TabPage
        Public Property Key As String
        Public Property TabControl As UltraTabControl

        Public Sub New()
        End Sub
        Public Sub New(key As String)
            Me.Key = key
        End Sub
        Public Property Text As String
            Get
                Return Header.Text
            End Get
            Set(value As String)
                Header.Text = value
            End Set
        End Property
        Public Property TabPage As UltraTabPageControl
            Get
                Return _page
            End Get
            Set(value As UltraTabPageControl)
                _page = value
                PlacePage()
            End Set
        End Property
        Friend Sub PlacePage()
            If _page Is Nothing OrElse TabControl Is Nothing OrElse _page.Parent Is Header Then Return
            _page.Dock = DockStyle.Fill
            _page.Visible = True
            Header.Controls.Add(_page)
        End Sub
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If TabControl IsNot Nothing Then TabControl.ShowState(Me)
            End Set
        End Property
        ''' <summary>Setting True selects the tab (when visible); setting False does nothing.</summary>
        Public Property Selected As Boolean
            Get
                Return TabControl IsNot Nothing AndAlso TabControl.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                If value AndAlso TabControl IsNot Nothing Then TabControl.SelectedTab = Me
            End Set
        End Property
        Public ReadOnly Property Active As Boolean
            Get
                Return Selected
            End Get
        End Property
        ''' <summary>True while the tab's header is shown.</summary>
        Public ReadOnly Property IsInView As Boolean
            Get
                Return TabControl IsNot Nothing AndAlso _visible
            End Get
        End Property
    End Class

    Public Class UltraTabsCollection
        Inherits Infragistics.Shared.KeyedItems(Of UltraTab)
        Public ReadOnly Property TabControl As UltraTabControl
        Friend Sub New(control As UltraTabControl)
            TabControl = control
        End Sub
        Friend Overrides Function KeyOf(item As UltraTab) As String
            Return item.Key
        End Function
        ''' <summary>Adds a tab with a new, empty page control.</summary>
        Public Function Add(key As String, text As String) As UltraTab
            Dim tab As New UltraTab(key) With {.Text = text}
            Add(tab)
            tab.TabPage = New UltraTabPageControl With {.Name = key}
            Return tab
        End Function
        Public Sub Add(tab As UltraTab)
            If Not String.IsNullOrEmpty(tab.Key) Then CheckNewKey(tab.Key)
            List.Add(tab)
            tab.TabControl = TabControl
            tab.PlacePage()
            TabControl.ShowState(tab)
        End Sub
        Public Sub AddRange(tabs As UltraTab())
            For Each t As UltraTab In tabs
                Add(t)
            Next
        End Sub
    End Class

    Public Class UltraTabControl
        Inherits Panel
        Implements ISupportInitialize
        Private ReadOnly _strip As New TabControl With {.Dock = DockStyle.Fill}
        Private _last As UltraTab
        Private _selecting As Boolean
        Public ReadOnly Property Tabs As UltraTabsCollection
        Public Property SharedControlsPage As UltraTabSharedControlsPage
        ''' <summary>
        ''' ViewStyle is only stored in this stub and nothing reads it, so it has no effect on how
        ''' the tabs look, whereas in Infragistics it sets the tabs' drawing style.
        ''' </summary>
        Public Property ViewStyle As ViewStyle

        Public Event SelectedTabChanging(sender As Object, e As SelectedTabChangingEventArgs)
        Public Event SelectedTabChanged(sender As Object, e As SelectedTabChangedEventArgs)
        Public Event ActiveTabChanged(sender As Object, e As ActiveTabChangedEventArgs)

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
            Controls.Add(_strip)
            AddHandler _strip.Selecting, AddressOf StripSelecting
            AddHandler _strip.SelectedIndexChanged, Sub() Sync()
            AddHandler _strip.PreviewKeyDown, Sub(s, e) OnPreviewKeyDown(e)
        End Sub

        Private Function TabOf(page As TabPage) As UltraTab
            Return Tabs.List.FirstOrDefault(Function(t) t.Header Is page)
        End Function
        Public Property SelectedTab As UltraTab
            Get
                Return TabOf(_strip.SelectedTab)
            End Get
            Set(value As UltraTab)
                If value Is Nothing OrElse value Is SelectedTab OrElse Not _strip.TabPages.Contains(value.Header) Then Return
                Dim args As New SelectedTabChangingEventArgs(value)
                RaiseEvent SelectedTabChanging(Me, args)
                If args.Cancel Then Return
                _selecting = True
                _strip.SelectedTab = value.Header
                _selecting = False
                Sync()
            End Set
        End Property
        ''' <summary>
        ''' ActiveTab only forwards to SelectedTab in this stub, so the active and selected tabs are
        ''' always the same. In Infragistics the active tab, the one with keyboard focus, can differ
        ''' from the selected tab.
        ''' </summary>
        Public Property ActiveTab As UltraTab
            Get
                Return SelectedTab
            End Get
            Set(value As UltraTab)
                SelectedTab = value
            End Set
        End Property

        ''' <summary>Selects the next, previous, first or last visible tab; False when there is none to select.</summary>
        Public Function PerformAction(action As UltraTabControlAction) As Boolean
            Dim count = _strip.TabPages.Count
            If count = 0 Then Return False
            Dim i = _strip.SelectedIndex
            Select Case action
                Case UltraTabControlAction.SelectNextTab : i += 1
                Case UltraTabControlAction.SelectPreviousTab : i -= 1
                Case UltraTabControlAction.SelectFirstTab : i = 0
                Case UltraTabControlAction.SelectLastTab : i = count - 1
            End Select
            If i < 0 OrElse i >= count OrElse i = _strip.SelectedIndex Then Return False
            SelectedTab = TabOf(_strip.TabPages(i))
            Return True
        End Function

        ''' <summary>Shows the tab's header at its place among the visible tabs, or removes it.</summary>
        Friend Sub ShowState(tab As UltraTab)
            Dim shown = _strip.TabPages.Contains(tab.Header)
            If tab.Visible AndAlso Not shown Then
                _strip.TabPages.Insert(Tabs.List.TakeWhile(Function(t) t IsNot tab).Count(Function(t) t.Visible), tab.Header)
            ElseIf Not tab.Visible AndAlso shown Then
                _strip.TabPages.Remove(tab.Header)
            End If
            Sync()
        End Sub

        Private Sub StripSelecting(sender As Object, e As TabControlCancelEventArgs)
            Dim tab = TabOf(e.TabPage)
            If _selecting OrElse tab Is Nothing OrElse tab Is _last Then Return
            Dim args As New SelectedTabChangingEventArgs(tab)
            RaiseEvent SelectedTabChanging(Me, args)
            e.Cancel = args.Cancel
        End Sub
        Private Sub Sync()
            Dim current = SelectedTab
            If current Is _last OrElse current Is Nothing Then Return
            Dim previous = _last
            _last = current
            RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(current, previous))
            RaiseEvent ActiveTabChanged(Me, New ActiveTabChangedEventArgs(current, previous))
        End Sub

        ''' <summary>Page controls added directly go into their tab; pages of no tab (and the shared page) stay hidden.</summary>
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Dim page = TryCast(e.Control, UltraTabPageControl)
            If page Is Nothing Then Return
            Dim tab = Tabs.List.FirstOrDefault(Function(t) t.TabPage Is page)
            If tab IsNot Nothing Then tab.PlacePage() Else page.Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

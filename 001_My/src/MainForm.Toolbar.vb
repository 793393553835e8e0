' Routes toolbar tool clicks and explorer-bar item clicks on the main form to actions: it matches
' each tool or item key against strings resolved through StringResolver, then shows tabs and
' navigation groups, opens dialogs, or calls other MainForm methods. When the active navigation
' group changes, the matching content tab is selected, but only while the overflow button area is
' enabled. The print command fills _captureBitmap through CaptureWindow before the preview opens,
' and HandlePrintPage draws that same bitmap, so the capture must come before printing. Every
' handler catches any exception and writes it to Logger under the same resolved tag instead of
' letting it propagate.
#Region "Imports"
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTree
#End Region

Partial Public NotInheritable Class MainForm
    Inherits Form


#Region "Method"

#Region "Navigation"

    ''' <summary>
    ''' Select Case tests e.Tool.Key against each resolved string from the top down, and only the
    ''' first match runs. If two cases resolve to the same string, the later one can never run. A
    ''' key that matches no case does nothing.
    ''' </summary>
    Private Sub HandleToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs)
        Try
            Dim k As String = e.Tool.Key
            Select Case k
                ' For this key the only action is scrolling its own navigation group into view.
                Case StringResolver.ResolveString(-1776969708)
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776969708)).EnsureGroupInView()
                Case StringResolver.ResolveString(-1776958615)
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776958615)).EnsureGroupInView()
                    ' This key also expands every node of the configuration tree after its group
                    ' is brought into view.
                    GetTreeConfiguration().ExpandAll(ExpandAllType.Always)
                Case StringResolver.ResolveString(-1776958618)
                    ' Three cases share this sequence and differ only in which main tab gets
                    ' selected. Each one makes the shared content tab and navigation group
                    ' visible, selects and reveals them, selects its own main tab, and then resets
                    ' the gauges and clears the status panel.
                    GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Visible = True
                    GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776958470)).Visible = True
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776958470)).EnsureGroupInView()
                    GetMainTabControl().Tabs(StringResolver.ResolveString(-1776958618)).Selected = True
                    ResetGauges()
                    ClearStatusPanel()
                Case StringResolver.ResolveString(-1776958712)
                    GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Visible = True
                    GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776958470)).Visible = True
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776958470)).EnsureGroupInView()
                    GetMainTabControl().Tabs(StringResolver.ResolveString(-1776958712)).Selected = True
                    ResetGauges()
                    ClearStatusPanel()
                Case StringResolver.ResolveString(-1776958714)
                    GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Visible = True
                    GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776958470)).Visible = True
                    GetNavigationBar().Groups(StringResolver.ResolveString(-1776958470)).EnsureGroupInView()
                    GetMainTabControl().Tabs(StringResolver.ResolveString(-1776958714)).Selected = True
                    ResetGauges()
                    ClearStatusPanel()
                Case StringResolver.ResolveString(-1776958678)
                    OpenPromptDialog()
                Case StringResolver.ResolveString(-1776959269)
                    ResetPanel()
                Case StringResolver.ResolveString(-1776958575)
                    ResetSelection()
                Case StringResolver.ResolveString(-1776959283)
                    ' The tab is made visible and selected only when it is not already active;
                    ' otherwise the click changes nothing.
                    If Not GetContentTabControl().Tabs(StringResolver.ResolveString(-1776959283)).Active Then
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1776959283)).Visible = True
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1776959283)).Selected = True
                    End If
                Case StringResolver.ResolveString(-1776959333)
                    ExpandSelectedUserNode()
                Case StringResolver.ResolveString(-1776959338)
                    ' EditRequested and SelectedDataKey are both set before the modal edit dialog
                    ' opens, so they already hold the admin tree's active node when the dialog
                    ' runs. If there is no active node, or its DataKey cannot convert to Integer,
                    ' the exception goes to the Catch and the dialog never opens.
                    EditRequested = True
                    SelectedDataKey = CInt(GetTreeAdmin().ActiveNode.DataKey)
                    AppContext.GetForms().GetEditDialog().ShowDialog()
                Case StringResolver.ResolveString(-1776959357)
                    DeleteSelectedUser()
                Case StringResolver.ResolveString(-1776959453)
                    ExportReport()
                Case StringResolver.ResolveString(-1776959428)

                Case StringResolver.ResolveString(-1776992586)
                    ' The tab number passed here, 1 for this key and 2 for the next, is the only
                    ' difference between the two load commands.
                    LoadWorkoutForTab(1)
                Case StringResolver.ResolveString(-1776992604)
                    LoadWorkoutForTab(2)
                Case StringResolver.ResolveString(-1776959204)
                    ExportResultToFile()
                Case StringResolver.ResolveString(-1776959465)
                    RunWorkoutAnalysis()
                Case StringResolver.ResolveString(-1776959031)
                    DeleteSelectedNode()
                Case StringResolver.ResolveString(-1776992528)
                    ' The serial-port and creep commands pass the original sender and event args
                    ' through unchanged.
                    ScanSerialPorts(sender, e)
                Case StringResolver.ResolveString(-1776992619)
                    SendForwardCreep(sender, e)
                Case StringResolver.ResolveString(-1776992541)
                    ValidatePortSelection(sender, e)
                Case StringResolver.ResolveString(-1776992561)
                    SendReverseCreep(sender, e)
                Case StringResolver.ResolveString(-1776992635)
                    ' A creep nudge is a single command (TMComm.SendForwardCreepAdj); there is nothing to stop.
                Case StringResolver.ResolveString(-1776958979)
                    ' Plot, select, rename and delete exist once for the configuration tree and
                    ' again for the admin tree; only the tree passed in differs.
                    PlotWorkoutChart(GetTreeConfiguration())
                Case StringResolver.ResolveString(-1776958993)
                    ' After the node is selected, its result tab and navigation group are revealed
                    ' only if that tab is not already active, the same pattern as the admin-tree
                    ' variant below.
                    SelectWorkoutNode(GetTreeConfiguration())
                    If Not GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Active Then
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Visible = True
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Selected = True
                        GetNavigationBar().Groups(StringResolver.ResolveString(-1777000467)).Visible = True
                        GetNavigationBar().Groups(StringResolver.ResolveString(-1777000467)).EnsureGroupInView()
                    End If
                Case StringResolver.ResolveString(-1776959088)
                    AppContext.GetForms().GetNewDialog().ShowDialog()
                Case StringResolver.ResolveString(-1776959099)
                    DeleteTreeItem(GetTreeConfiguration())
                Case StringResolver.ResolveString(-1776959298)
                    PlotWorkoutChart(GetTreeAdmin())
                Case StringResolver.ResolveString(-1776959322)
                    SelectWorkoutNode(GetTreeAdmin())
                    If Not GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Active Then
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Visible = True
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Selected = True
                        GetNavigationBar().Groups(StringResolver.ResolveString(-1777000467)).Visible = True
                        GetNavigationBar().Groups(StringResolver.ResolveString(-1777000467)).EnsureGroupInView()
                    End If
                Case StringResolver.ResolveString(-1776959423)
                    DeleteActiveTreeNode()
                Case StringResolver.ResolveString(-1776959382)
                    DeleteTreeItem(GetTreeAdmin())
                Case StringResolver.ResolveString(-1776959064)
                    ' All help commands use the HelpNamespace of the form's help provider. Find
                    ' with an empty parameter opens the search page with no search term.
                    Help.ShowHelp(Me, GetHelpProvider().HelpNamespace, HelpNavigator.Find, String.Empty)
                Case StringResolver.ResolveString(-1776959065)
                    Help.ShowHelp(Me, GetHelpProvider().HelpNamespace)
                Case StringResolver.ResolveString(-1776959148)
                    Help.ShowHelpIndex(Me, GetHelpProvider().HelpNamespace)
                Case StringResolver.ResolveString(-1776959168)
                    Help.ShowHelp(Me, GetHelpProvider().HelpNamespace, HelpNavigator.TableOfContents)
                    ' This opens the table of contents first, then the keyword index, looking up
                    ' the tool's own key string as the keyword.
                    Help.ShowHelp(Me, GetHelpProvider().HelpNamespace, HelpNavigator.KeywordIndex, StringResolver.ResolveString(-1776959168))
                Case StringResolver.ResolveString(-1776959106)
                    AppContext.GetForms().GetSettingsDialog().ShowDialog()
                Case StringResolver.ResolveString(-1776959195)
                    BeginEditActiveNode(GetTreeConfiguration())
                Case StringResolver.ResolveString(-1776959221)
                    BeginEditActiveNode(GetTreeAdmin())
                Case StringResolver.ResolveString(-1776959237)
                    DeleteUnusedWorkouts()
            End Select
        Catch ex As Exception
            ' Any failure in a branch ends the click here: the exception is logged and nothing is
            ' rethrown.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

#Region "Property"

#End Region
#Region "BeginEditActiveNode"
    ''' <summary>
    ''' The tree argument is used only for a reference comparison. A Nothing argument returns at
    ''' once, and any tree that is not the configuration tree makes the admin tree's active node
    ''' enter edit mode. Without an active node the call throws and the exception is logged.
    ''' </summary>
    Public Sub BeginEditActiveNode(ByVal tree As Infragistics.Win.UltraWinTree.UltraTree)
        Try
            If tree Is Nothing Then
                Exit Sub
            End If

            If tree Is GetTreeConfiguration() Then
                GetTreeConfiguration.ActiveNode.BeginEdit()
            Else
                GetTreeAdmin.ActiveNode.BeginEdit()
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region
#Region "Navigation Event"
    ''' <summary>
    ''' Stores the current enabled state of the navigation bar's overflow button area in
    ''' _overflowAreaEnabled, so other code can read it without querying the UI element.
    ''' </summary>
    Private Sub UpdateOverflowState(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            _overflowAreaEnabled = GetNavigationBar().NavigationOverflowButtonAreaUIElement.Enabled
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
    ''' <summary>
    ''' The body does nothing, so the group change is never cancelled here.
    ''' </summary>
    Private Sub HandleGroupChanging(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.CancelableGroupEventArgs)
        Try

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
    ''' <summary>
    ''' Reacts only while the overflow button area is enabled; otherwise a group change selects no
    ''' tab.
    ''' </summary>
    Private Sub HandleActiveGroupChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.GroupEventArgs)
        Try
            If GetNavigationBar().NavigationOverflowButtonAreaUIElement.Enabled Then

                Dim key As String = GetNavigationBar().ActiveGroup.Key

                ' For most groups, the content tab with the same key as the active group is
                ' selected, so the tab and group keys must stay equal.
                Select Case key
                    Case StringResolver.ResolveString(-1776958615)
                        ' This group has no matching tab selection; instead the configuration tree
                        ' is fully expanded.
                        GetTreeConfiguration().ExpandAll(ExpandAllType.Always)
                    Case StringResolver.ResolveString(-1776958470)
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1776958470)).Selected = True
                    Case StringResolver.ResolveString(-1777000467)
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Selected = True
                    Case StringResolver.ResolveString(-1777001176)
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777001176)).Selected = True
                    Case StringResolver.ResolveString(-1776961930)
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1776961930)).Selected = True
                    Case StringResolver.ResolveString(-1776959283)

                End Select
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Handles explorer-bar item clicks. The keys are resolved independently of the toolbar keys,
    ''' although several lead to the same actions, such as plotting or deleting on the configuration
    ''' tree.
    ''' </summary>
    Private Sub HandleExplorerItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
        Try
            Dim key As String = e.Item.Key
            Select Case key
                Case StringResolver.ResolveString(-1776997423)
                    ResetPanel()
                Case StringResolver.ResolveString(-1776997100)
                    PlotWorkoutChart(GetTreeConfiguration())
                Case StringResolver.ResolveString(-1776997084)
                    SelectWorkoutNode(GetTreeConfiguration())
                    ' The result tab and group are revealed only when the tab is not already
                    ' active, as in the toolbar handler.
                    If Not GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Active Then
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Visible = True
                        GetContentTabControl().Tabs(StringResolver.ResolveString(-1777000467)).Selected = True
                        GetNavigationBar().Groups(StringResolver.ResolveString(-1777000467)).Visible = True
                        GetNavigationBar().Groups(StringResolver.ResolveString(-1777000467)).EnsureGroupInView()
                    End If
                Case StringResolver.ResolveString(-1776997451)
                    AppContext.GetForms().GetNewDialog().ShowDialog()
                Case StringResolver.ResolveString(-1776997529)
                    DeleteTreeItem(GetTreeConfiguration())

            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
    ''' <summary>
    ''' Handles explorer-bar item commands. Three keys here, for reset panel, new dialog and delete,
    ''' also appear in HandleExplorerItemClick with identical actions.
    ''' </summary>
    Private Sub HandleExplorerItemCommand(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
        Try
            Dim key As String = e.Item.Key
            Select Case key
                Case StringResolver.ResolveString(-1776997287)
                    OpenPromptDialog()
                Case StringResolver.ResolveString(-1776958575)
                    ResetSelection()
                Case StringResolver.ResolveString(-1776997423)
                    ResetPanel()
                Case StringResolver.ResolveString(-1776998538)
                    UndoChartZoom()
                Case StringResolver.ResolveString(-1776998652)
                    ' The print sequence runs in this order: attach the print document, set
                    ' landscape, capture the window into _captureBitmap, then show the preview
                    ' owned by the capture area. The document prints only when the preview returns
                    ' OK.
                    GetPrintPreviewDialog().Document = GetPrintDocument()
                    GetPrintPreviewDialog().Document.DefaultPageSettings.Landscape = True
                    CaptureWindow()
                    If GetPrintPreviewDialog().ShowDialog(GetCaptureArea()) = DialogResult.OK Then
                        GetPrintDocument().Print()
                    End If
                Case StringResolver.ResolveString(-1776997451)
                    AppContext.GetForms().GetNewDialog().ShowDialog()
                Case StringResolver.ResolveString(-1776997529)
                    DeleteTreeItem(GetTreeConfiguration())
            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region

#Region "Screen Capture"
    ''' <summary>
    ''' Takes a snapshot of the capture area's client rectangle by copying screen pixels from its
    ''' device context into a memory bitmap with BitBlt. HandlePrintPage later draws the result.
    ''' </summary>
    Private Sub CaptureWindow()
        Try
            Dim myGraphics As Graphics = GetCaptureArea().CreateGraphics()
            ' The previous bitmap is disposed only after the new one is assigned, so
            ' _captureBitmap never points at a disposed image. If the client area is 0 wide or
            ' tall, New Bitmap throws before the assignment, the old snapshot stays, and the error
            ' is logged.
            Dim previousBitmap As Bitmap = _captureBitmap
            _captureBitmap = New Bitmap(GetCaptureArea().ClientRectangle.Width, GetCaptureArea().ClientRectangle.Height, myGraphics)
            If previousBitmap IsNot Nothing Then previousBitmap.Dispose()
            Dim memoryGraphics As Graphics = Graphics.FromImage(_captureBitmap)
            ' Both Graphics objects are locked while their HDCs are held. The HDCs are released
            ' before each Graphics is disposed, because GDI+ does not allow a Graphics to be used
            ' or disposed while its HDC is still out.
            Dim myIntPtr As IntPtr = myGraphics.GetHdc()
            Dim memoryIntPtr As IntPtr = memoryGraphics.GetHdc()
            ' Copies the region from source origin 0,0 to destination 0,0, with width and height
            ' taken again from the current client rectangle.
            BitBlt(memoryIntPtr, 0, 0, GetCaptureArea().ClientRectangle.Width, GetCaptureArea().ClientRectangle.Height, myIntPtr, 0, 0, 13369376)
            myGraphics.ReleaseHdc(myIntPtr)
            memoryGraphics.ReleaseHdc(memoryIntPtr)
            myGraphics.Dispose()
            memoryGraphics.Dispose()

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region
#Region "Printing"
    ''' <summary>
    ''' Draws the captured bitmap at its own pixel size on one page, offset by the page's hard
    ''' margins. HasMorePages is never set, so printing stops after this page. If no capture has
    ''' happened, _captureBitmap is Nothing and the resulting exception is logged.
    ''' </summary>
    Private Sub HandlePrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Try
            e.Graphics.DrawImage(_captureBitmap, GetPrintPreviewDialog().Document.DefaultPageSettings.HardMarginX, GetPrintPreviewDialog().Document.DefaultPageSettings.HardMarginY)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region


#End Region
End Class

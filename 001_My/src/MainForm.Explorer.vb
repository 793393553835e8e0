' Routes explorer-bar item clicks and selections, key presses on the two trees, and right-clicks
' on them to the form's chart, user and workout actions. Each handler reads an item key or the
' active node and picks one action with Select Case. Any exception raised inside a handler's Try
' is logged through Logger rather than escaping the event. Chart export shows or hides seven
' series from check boxes, saves a PNG under the application directory, then refreshes the report
' viewer. Right-click handlers turn label editing off for one tree level before activating the
' node under the pointer, and a paired handler per tree turns it back on.
Imports System.Runtime.InteropServices
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Class Variables"
#End Region
#Region "API"

#End Region
#Region "Chart Tab Related Items"

    ''' <summary>
    ''' Dispatches on the clicked item's key, and a key matching none of the four cases does
    ''' nothing. Two of these keys also appear in OnExplorerItemSelected, so those items run the
    ''' same action whether they are clicked or selected.
    ''' </summary>
    Private Sub OnExplorerItemClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
        Try
            Dim key As String
            key = e.Item.Key
            Select Case key
                ' Case expressions are evaluated top to bottom and the first resolved string equal
                ' to the key wins.
                Case StringResolver.ResolveString(-1776997287)
                    OpenPromptDialog()
                Case StringResolver.ResolveString(-1776958575)
                    ResetSelection()
                Case StringResolver.ResolveString(-1776997423)
                    ResetPanel()
                Case StringResolver.ResolveString(-1776998947)
                    ExportChartImage()
            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Calls PrepareReport, then makes the series visibility match the check boxes. It redraws the
    ''' chart before exporting so the image is drawn with the new visibility, writes the PNG, and
    ''' refreshes the report viewer after the file is written.
    ''' </summary>
    Private Sub ExportChartImage()
        Try
            PrepareReport()

            ' Series indices 0 to 6 map one-to-one to the seven check boxes in this order. With
            ' fewer than seven series, the first missing index throws, the exception is logged,
            ' and no image is saved.
            If ShowDistanceCheck.Checked = False Then
                Me.GetChart.Series(0).Visible = False
            Else
                Me.GetChart.Series(0).Visible = True
            End If

            If ShowSpeedCheck.Checked = False Then
                Me.GetChart.Series(1).Visible = False
            Else
                Me.GetChart.Series(1).Visible = True
            End If

            If ShowElevationCheck.Checked = False Then
                Me.GetChart.Series(2).Visible = False
            Else
                Me.GetChart.Series(2).Visible = True
            End If

            If ShowHeartRateCheck.Checked = False Then
                Me.GetChart.Series(3).Visible = False
            Else
                Me.GetChart.Series(3).Visible = True
            End If

            If ShowPaceCheck.Checked = False Then
                Me.GetChart.Series(4).Visible = False
            Else
                Me.GetChart.Series(4).Visible = True
            End If

            If ShowMetsCheck.Checked = False Then
                Me.GetChart.Series(5).Visible = False
            Else
                Me.GetChart.Series(5).Visible = True
            End If

            If ShowWorkCheck.Checked = False Then
                Me.GetChart.Series(6).Visible = False
            Else
                Me.GetChart.Series(6).Visible = True
            End If
            Me.GetChart.Refresh()
            Me.GetChart.Export.Image.PNG.GrayScale = False
            ' The export size is fixed at 785 by 314 pixels, whatever size the chart has on
            ' screen. GrayScale is cleared so the series keep their colours.
            Me.GetChart.Export.Image.PNG.Width = 785
            Me.GetChart.Export.Image.PNG.Height = 314
            ' The path is plain concatenation with no Path.Combine, so any separator between
            ' directory and file name has to come from the resolved string.
            Me.GetChart.Export.Image.PNG.Save(My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1776976871))
            Me.ReportViewer.RefreshReport()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Undoes one zoom step on each chart, the secondary chart first, and redraws each after its
    ''' undo. If the secondary undo throws, the primary chart keeps its zoom.
    ''' </summary>
    Private Sub UndoChartZoom()
        Try

            Me.GetSecondaryChart.Page.Chart.Zoom.Undo()
            Me.GetSecondaryChart.Refresh()
            Me.GetPrimaryChart.Page.Chart.Zoom.Undo()
            Me.GetPrimaryChart.Refresh()

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Dispatches selected explorer items by key. Besides calling helper actions, the edit case
    ''' writes the form fields EditRequested and SelectedDataKey before opening the modal
    ''' UserEditForm, so both are set while the dialog runs.
    ''' </summary>
    Private Sub OnExplorerItemSelected(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinExplorerBar.ItemEventArgs)
        Try
            Dim key As String

            key = e.Item.Key
            Select Case key
                Case StringResolver.ResolveString(-1776997287)
                    OpenPromptDialog()
                Case StringResolver.ResolveString(-1776997258)
                    Me.UsersTree.CollapseAll()
                Case StringResolver.ResolveString(-1776958575)
                    ResetSelection()
                Case StringResolver.ResolveString(-1776997331)
                    ExpandSelectedUserNode()
                Case StringResolver.ResolveString(-1776996867)
                    ' The flag is set before the DataKey read, so if that read throws,
                    ' EditRequested stays True even though the dialog never opens.
                    EditRequested = True
                    ' Needs an active node in UsersTree; with none, this throws, the exception is
                    ' logged and the dialog does not open.
                    SelectedDataKey = CInt(Me.UsersTree.ActiveNode.DataKey)
                    ' ShowDialog blocks this handler until the default UserEditForm instance is
                    ' closed.
                    My.Forms.UserEditForm.ShowDialog()
                Case StringResolver.ResolveString(-1776996981)
                    DeleteSelectedUser()
                Case StringResolver.ResolveString(-1776959465)
                    RunWorkoutAnalysis()
                Case StringResolver.ResolveString(-1776959428)
                    ' Always loads into tab index 0.
                    LoadWorkoutForTab(0)
                Case StringResolver.ResolveString(-1776959453)
                    ExportReport()
                Case StringResolver.ResolveString(-1776997100)
                    PlotWorkoutChart(Me.UsersTree)
                Case StringResolver.ResolveString(-1776997084)
                    SelectWorkoutNode(Me.UsersTree)
                    ' One resolved key names both a tab and a navigation group. Only when that tab
                    ' is not already active is it shown and selected and the group shown and
                    ' scrolled into view; otherwise only SelectWorkoutNode runs.
                    If Not Me.MainTabs.Tabs(StringResolver.ResolveString(-1777000467)).Active Then
                        Me.MainTabs.Tabs(StringResolver.ResolveString(-1777000467)).Visible = True
                        Me.MainTabs.Tabs(StringResolver.ResolveString(-1777000467)).Selected = True
                        Me.NavigationBar.Groups(StringResolver.ResolveString(-1777000467)).Visible = True
                        Me.NavigationBar.Groups(StringResolver.ResolveString(-1777000467)).EnsureGroupInView()
                    End If
                Case StringResolver.ResolveString(-1776997641)
                    DeleteActiveTreeNode()
            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try



    End Sub

#Region "Tree Events/Methods"
    ''' <summary>
    ''' Delete and Enter on UsersTree share one dispatch by node level. Level 0 is a user node,
    ''' except one with a reserved caption that is skipped. Level 2 is chosen by its parent's key.
    ''' Level 1 and deeper levels are ignored, and F5 refreshes the tree with or without an active
    ''' node.
    ''' </summary>
    Private Sub HandleExplorerKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' Uses And rather than AndAlso, so both sides are evaluated; that is harmless here
            ' because the right side only tests for Nothing.
            If e.KeyCode = Keys.Delete And Not Me.UsersTree.ActiveNode Is Nothing Then
                Select Case Me.UsersTree.ActiveNode.Level
                    Case 0
                        If Me.UsersTree.ActiveNode.Text = StringResolver.ResolveString(-1776976226) Then Exit Sub Else DeleteSelectedUser()
                    Case 2
                        ' A parent key is a resolved prefix joined to the parent's DataKey. For
                        ' example, with prefix P and DataKey 7, the parent must have key P7 to
                        ' match. Nodes in label edit are skipped so Delete or Enter typed into a
                        ' label does not act on the node.
                        Dim historyKey As String = StringResolver.ResolveString(-1776976889) & Me.UsersTree.ActiveNode.Parent.DataKey.ToString()
                        Dim workoutsKey As String = StringResolver.ResolveString(-1776976844) & Me.UsersTree.ActiveNode.Parent.DataKey.ToString()
                        Select Case Me.UsersTree.ActiveNode.Parent.Key
                            Case historyKey
                                If Not Me.UsersTree.ActiveNode.IsEditing Then DeleteSelectedNode()
                            Case workoutsKey
                                If Not Me.UsersTree.ActiveNode.IsEditing Then DeleteActiveTreeNode()
                        End Select
                End Select
            End If
            ' Enter follows the same level and parent-key split as Delete, but expands, analyses
            ' or plots instead of deleting.
            If e.KeyCode = Keys.Enter And Not Me.UsersTree.ActiveNode Is Nothing Then
                Select Case Me.UsersTree.ActiveNode.Level
                    Case 0
                        If Me.UsersTree.ActiveNode.Text = StringResolver.ResolveString(-1776976226) Then Exit Sub Else ExpandSelectedUserNode()
                    Case 2
                        Dim historyKey As String = StringResolver.ResolveString(-1776976889) & Me.UsersTree.ActiveNode.Parent.DataKey.ToString()
                        Dim workoutsKey As String = StringResolver.ResolveString(-1776976844) & Me.UsersTree.ActiveNode.Parent.DataKey.ToString()
                        Select Case Me.UsersTree.ActiveNode.Parent.Key
                            Case historyKey
                                If Not Me.UsersTree.ActiveNode.IsEditing Then RunWorkoutAnalysis()
                            Case workoutsKey
                                If Not Me.UsersTree.ActiveNode.IsEditing Then PlotWorkoutChart(Me.UsersTree)
                        End Select
                End Select
            End If
            If e.KeyCode = Keys.F5 Then RefreshTreeView()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region 'Tree Events/Methods
#End Region 'Chart Tab Related Items
#Region "Tree Label Editing"

    ''' <summary>
    ''' Keyboard handler for WorkoutsTree. Delete removes a level 1 node, and Enter expands the
    ''' whole tree from level 0 or plots a level 1 node. Nodes in label edit are left alone, and F5
    ''' reloads the tree.
    ''' </summary>
    Private Sub HandleTreeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.Delete Then
                ' Unlike UsersTree's handler, this does not test ActiveNode for Nothing before
                ' reading its level.
                Select Case Me.WorkoutsTree.ActiveNode.Level()
                    Case 1
                        If Not Me.WorkoutsTree.ActiveNode.IsEditing Then DeleteTreeItem(Me.WorkoutsTree)
                End Select
            End If
            If e.KeyCode = Keys.Enter Then
                Select Case Me.WorkoutsTree.ActiveNode.Level
                    Case 0
                        Me.WorkoutsTree.ExpandAll()
                    Case 1
                        If Not Me.WorkoutsTree.ActiveNode.IsEditing Then PlotWorkoutChart(Me.WorkoutsTree)
                End Select
            End If
            ' F5 reaches ReloadWorkoutTree without reading ActiveNode.
            If e.KeyCode = Keys.F5 Then ReloadWorkoutTree()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub


    ''' <summary>
    ''' Re-enables label editing for UsersTree level 2 after HandleLevel2MouseDown disabled it for a
    ''' right press.
    ''' </summary>
    Private Sub EnableLevel2LabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs)
        Try
            Me.UsersTree.NodeLevelOverrides(2).LabelEdit = Infragistics.Win.DefaultableBoolean.True
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try


    End Sub


    ''' <summary>
    ''' The If() operator keeps the current active node when no node lies under the pointer, so a
    ''' right-click on empty space changes nothing but the label-edit setting.
    ''' </summary>
    Private Sub HandleLevel2MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' Right-clicks while a node with this caption is active keep label editing on and
            ' activate no other node.
            If Me.UsersTree.ActiveNode.Text = StringResolver.ResolveString(-1776976226) Then Exit Sub
            ' The caption test above reads ActiveNode.Text for every button, so a press with that
            ' node active exits before this button test.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Label editing is turned off before the node is activated, so that press cannot
                ' start an edit; EnableLevel2LabelEdit turns it back on.
                Me.UsersTree.NodeLevelOverrides(2).LabelEdit = Infragistics.Win.DefaultableBoolean.False
                ' The node under the pointer becomes the active node before its menu acts.
                Me.UsersTree.ActiveNode = If(Me.UsersTree.GetNodeAt(e.Location), Me.UsersTree.ActiveNode)
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub


    ''' <summary>
    ''' Counterpart of EnableLevel2LabelEdit for WorkoutsTree level 1, undoing the switch made in
    ''' HandleLevel1MouseDown.
    ''' </summary>
    Private Sub EnableLevel1LabelEdit(ByVal sender As Object, ByVal e As Infragistics.Win.UIElementEventArgs)
        Try
            Me.WorkoutsTree.NodeLevelOverrides(1).LabelEdit = Infragistics.Win.DefaultableBoolean.True

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub


    Private Sub HandleLevel1MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' Same sequence as the UsersTree handler, without the caption check: disable
                ' editing, then activate the node under the pointer.
                Me.WorkoutsTree.NodeLevelOverrides(1).LabelEdit = Infragistics.Win.DefaultableBoolean.False
                ' As in the UsersTree handler, a right-click away from any node keeps the current
                ' active node.
                Me.WorkoutsTree.ActiveNode = If(Me.WorkoutsTree.GetNodeAt(e.Location), Me.WorkoutsTree.ActiveNode)
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace(), StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region 'Tree Label Editing
End Class

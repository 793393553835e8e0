' Updates the main form's explorer bars, toolbar tools, context menus and detail labels when nodes
' are chosen in two tree views. The two detail handlers read the tree's active node and branch on
' its depth. The program-tree handler also branches on the root node's text and on the parent
' node's key. Each branch then toggles group items and tools and fills labels from dataset rows
' and repository calls. Two other handlers pass a node about to be selected or expanded to loader
' methods, and a last one selects a fixed tab. Every handler catches any exception and logs it
' rather than letting it reach the event source.
Option Strict Off
Imports System.Runtime.InteropServices

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Class Member Declarations"

#End Region
#Region "ShowSelectedNodeDetails"
    ''' <summary>
    ''' Reads the tree's ActiveNode rather than anything in the event args. Depth 0 splits on the
    ''' node's text, depth 1 shows details for a child of a user node, and depth 2 splits on the
    ''' parent's key. Any deeper node matches no Case and changes nothing.
    ''' </summary>
    Friend Sub ShowSelectedNodeDetails(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs)
        Try
            Dim Node As Infragistics.Win.UltraWinTree.UltraTreeNode = GetProgramTree().ActiveNode
            ' With no active node, the panels, menus and items keep whatever the previous
            ' selection left in them.
            If Node Is Nothing Then Exit Sub
            Select Case Node.Level
                Case 0
                    ' A root node whose text equals this one resolved string gets the restricted
                    ' setup. All nine group items are disabled, but their visibility and the
                    ' toolbar tools are left as they were. The type and athlete labels are
                    ' blanked.
                    If Node.Text = StringResolver.ResolveString(-1776976226) Then
                        GetToolbarsManager().SetContextMenuUltra(GetProgramTree(), StringResolver.ResolveString(-1776976860))
                        ' The same nine item keys of this group are toggled in the branches below,
                        ' so an item added to the group must be handled in each branch to stay in
                        ' step.
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959453)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959428)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959465)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997331)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996867)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996981)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                        ' Rows.Find looks up the users table by its primary key using the node's
                        ' DataKey. It returns Nothing when no row matches. It throws if the table
                        ' defines no primary key, and the Catch below logs that.
                        Dim NodeInfo As PerformanceTrainerProDBDataSet.UsersRow = CType(GetDatasetSource().GetUsersTable().Rows.Find(Node.DataKey), PerformanceTrainerProDBDataSet.UsersRow)
                        ' Exiting here leaves the labels from the previous selection on screen,
                        ' although the menu and item states above have already changed.
                        If NodeInfo Is Nothing Then Exit Sub
                        ' The status and sets labels are cleared because only the workouts branch
                        ' further down gives them text.
                        GetLiveStatusLabel().Text = String.Empty
                        GetSetsLabel().Text = String.Empty
                        GetLiveValueLabel().Text = StringResolver.ResolveString(-1776957202)
                        ' A generated typed dataset normally throws when a column holding DBNull
                        ' is read through its property. That would jump to the Catch and leave the
                        ' remaining labels unchanged.
                        GetNotesLabel().Text = NodeInfo.OtherInfo
                        GetRepsLabel().Text = StringResolver.ResolveString(-1776957930)
                        GetDataKeyLabel().Text = Node.Text
                        GetProgramTypeLabel().Text = String.Empty
                        GetAthleteIdLabel().Text = String.Empty
                        ' The details group is 220 high for root and level 1 nodes and 260 high
                        ' for level 2 nodes.
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Settings.ContainerHeight = 220
                    Else

                        ' Any other root node gets the user setup. The context menu switches to
                        ' the key the level 2 branches use. Of the nine items, only the middle
                        ' three are enabled and shown, and the other six are hidden. The six
                        ' hidden items keep whatever Enabled flag an earlier selection gave them.
                        GetToolbarsManager().SetContextMenuUltra(GetProgramTree(), StringResolver.ResolveString(-1776959126))
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997331)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996867)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996981)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997331)).Visible = True
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996867)).Visible = True
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996981)).Visible = True
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959453)).Visible = False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959428)).Visible = False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959465)).Visible = False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Visible = False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Visible = False
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Visible = False
                        ' Three tools are shown and nine hidden. These twelve tool keys are the
                        ' same twelve that each level 2 branch sets explicitly, so switching
                        ' between these three cases always leaves a defined set of tools visible.
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959333)).SharedProps.Visible = True
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959338)).SharedProps.Visible = True
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959357)).SharedProps.Visible = True
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959453)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959428)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959204)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959465)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959031)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959298)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959322)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959423)).SharedProps.Visible = False
                        GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959221)).SharedProps.Visible = False
                        ' Same lookup as the restricted case. The variable is redeclared because
                        ' each If block has its own scope.
                        Dim NodeInfo As PerformanceTrainerProDBDataSet.UsersRow = CType(GetDatasetSource().GetUsersTable().Rows.Find(Node.DataKey), PerformanceTrainerProDBDataSet.UsersRow)
                        If NodeInfo Is Nothing Then Exit Sub
                        GetLiveStatusLabel().Text = String.Empty
                        GetSetsLabel().Text = String.Empty
                        GetLiveValueLabel().Text = StringResolver.ResolveString(-1776957202)
                        GetNotesLabel().Text = NodeInfo.OtherInfo
                        GetRepsLabel().Text = StringResolver.ResolveString(-1776957930)
                        GetDataKeyLabel().Text = Node.Text
                        ' CInt converts the Object DataKey to an Integer and throws if the value
                        ' cannot be converted, for example a non-numeric string. The Catch then
                        ' logs it, and the labels after this line keep their old text.
                        GetProgramTypeLabel().Text = Me.GetLastLoggedIn(CInt(Node.DataKey))
                        GetAthleteIdLabel().Text = StringResolver.ResolveString(-1776957950)
                        GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Settings.ContainerHeight = 220
                    End If


                ' A child of a root node. The menu and the nine disabled items match the
                ' restricted root case, and tools are not touched. The notes come from the users
                ' row found by this node's own DataKey, while the name and last-login text come
                ' from the parent node.
                Case 1
                    GetToolbarsManager().SetContextMenuUltra(GetProgramTree(), StringResolver.ResolveString(-1776976860))
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959453)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959428)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959465)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997331)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996867)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996981)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    Dim NodeInfo As PerformanceTrainerProDBDataSet.UsersRow = CType(GetDatasetSource().GetUsersTable().Rows.Find(Node.DataKey), PerformanceTrainerProDBDataSet.UsersRow)
                    GetLiveStatusLabel().Text = String.Empty
                    GetSetsLabel().Text = String.Empty
                    GetLiveValueLabel().Text = StringResolver.ResolveString(-1776957202)
                    GetNotesLabel().Text = NodeInfo.OtherInfo
                    GetRepsLabel().Text = StringResolver.ResolveString(-1776957930)
                    GetDataKeyLabel().Text = Node.Parent.ToString
                    ' Passing the parent's DataKey means every child of one root shows the same
                    ' last-login text.
                    GetProgramTypeLabel().Text = Me.GetLastLoggedIn(CInt(Node.Parent.DataKey))
                    GetAthleteIdLabel().Text = StringResolver.ResolveString(-1776957950)
                    GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Settings.ContainerHeight = 220
                Case 2
                    ' Level 2 nodes are classified by their parent's Key, which is expected to be
                    ' a resolved prefix followed by the parent's DataKey. For example, a parent
                    ' with DataKey 7 matches historyKey only if its Key is that prefix followed by
                    ' "7". A parent key matching neither prefix changes nothing.
                    Dim historyKey As String = StringResolver.ResolveString(-1776976889) & Node.Parent.DataKey.ToString
                    Dim workoutsKey As String = StringResolver.ResolveString(-1776976844) & Node.Parent.DataKey.ToString
                    ' Cases are tried in order, so if both built keys were equal, the history
                    ' branch would always win.
                    Select Case Node.Parent.Key
                        ' History branch: enables and shows the first three group items, hides
                        ' the remaining six, and swaps the toolbar tools to the matching set.
                        Case historyKey
                            ' Level 2 nodes use the same context menu key as the user root case.
                            GetToolbarsManager().SetContextMenuUltra(GetProgramTree(), StringResolver.ResolveString(-1776959126))
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959453)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959428)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959465)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959453)).Visible = True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959428)).Visible = True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959465)).Visible = True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997331)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996867)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996981)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Visible = False
                            ' Six tools are shown and six hidden, using the same twelve keys as
                            ' the user root branch.
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959453)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959428)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959204)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959465)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959031)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959221)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959333)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959338)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959357)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959298)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959322)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959423)).SharedProps.Visible = False
                            GetLiveStatusLabel().Text = String.Empty
                            GetSetsLabel().Text = String.Empty
                            ' These two label texts are set only in this branch. The workouts
                            ' branch resets the reps label to the text used by the root and level
                            ' 1 cases.
                            GetLiveValueLabel().Text = StringResolver.ResolveString(-1776976429)
                            GetRepsLabel().Text = StringResolver.ResolveString(-1776976434)
                            ' The history node's Key, not its display text, drives the details. It
                            ' is shown as is, passed to ResolveName, and used to fetch program
                            ' notes from the repository.
                            GetDataKeyLabel().Text = Node.Key.ToString
                            GetProgramTypeLabel().Text = ResolveName(Node.Key.ToString)
                            GetNotesLabel().Text = GetProgramRepository().GetProgramNotes(Node.Key.ToString)
                            GetAthleteIdLabel().Text = StringResolver.ResolveString(-1776992773)
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Settings.ContainerHeight = 260
                        ' Workouts branch: the mirror of the history branch. It enables and shows
                        ' the last three group items and hides the rest. Only the item enabled
                        ' flags set here are changed; the others keep their previous state.
                        Case workoutsKey
                            ' The context menu is the same one the history branch and user root
                            ' set.
                            GetToolbarsManager().SetContextMenuUltra(GetProgramTree(), StringResolver.ResolveString(-1776959126))
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959453)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959428)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776959465)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997331)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996867)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776996981)).Visible = False
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997100)).Visible = True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997084)).Visible = True
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997704)).Items(StringResolver.ResolveString(-1776997641)).Visible = True
                            ' Four tools are shown and eight hidden. The one tool visible in both
                            ' level 2 branches is hidden only in the user root branch.
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959298)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959322)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959423)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959221)).SharedProps.Visible = True
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959453)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959428)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959204)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959465)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959031)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959333)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959338)).SharedProps.Visible = False
                            GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959357)).SharedProps.Visible = False
                            ' The workout row is fetched from the settings table by the node's own
                            ' DataKey and cast to WorkoutsRow. Comparing its ProgramType with one
                            ' resolved string picks the sets-label text. If Find returns Nothing,
                            ' reading ProgramType raises an exception, the Catch logs it, and the
                            ' labels below stay unchanged.
                            If CType(GetDatasetSource().GetSettingsTable().Rows.Find(Node.DataKey), PerformanceTrainerProDBDataSet.WorkoutsRow).ProgramType = StringResolver.ResolveString(-1777005687) Then
                                ' Both outcomes set the same status text; only the sets label
                                ' differs.
                                GetLiveStatusLabel().Text = StringResolver.ResolveString(-1776993225)
                                GetSetsLabel().Text = StringResolver.ResolveString(-1776976404)
                            Else
                                GetLiveStatusLabel().Text = StringResolver.ResolveString(-1776993225)
                                GetSetsLabel().Text = StringResolver.ResolveString(-1776976493)
                            End If
                            GetLiveValueLabel().Text = StringResolver.ResolveString(-1776992896)
                            ' Workouts are looked up by their display text (ToString), not by Key.
                            ' Workouts with identical text therefore pass identical arguments to
                            ' the notes and label lookups.
                            GetNotesLabel().Text = GetWorkoutRepository().GetWorkoutNotes(Node.ToString)
                            GetRepsLabel().Text = StringResolver.ResolveString(-1776957930)
                            GetDataKeyLabel().Text = Node.ToString
                            GetProgramTypeLabel().Text = ResolveLabel(Node.ToString)
                            GetAthleteIdLabel().Text = StringResolver.ResolveString(-1776992773)
                            GetProgramExplorerBar().Groups(StringResolver.ResolveString(-1776997788)).Settings.ContainerHeight = 260
                    End Select
            End Select
        Catch ex As Exception
            ' Every failure in this method lands here. The message, stack trace and a resolved
            ' category string are logged, and the handler returns normally. Settings applied
            ' before the failing line stay in effect, and later ones are skipped.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region
#Region "HandleBeforeNodeSelect"
    ''' <summary>
    ''' Hands the node about to be selected to LoadTreeNodes. e.Cancel is never set, so the
    ''' selection goes ahead even when loading throws and the error is only logged.
    ''' </summary>
    Private Sub HandleBeforeNodeSelect(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs)
        Try
            LoadTreeNodes(e.TreeNode)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region
#Region "HandleBeforeNodeExpand"
    ''' <summary>
    ''' Hands the node about to expand to LoadWorkoutNodes. The expansion is never cancelled, so a
    ''' node may open with whatever children it already had if loading fails.
    ''' </summary>
    Private Sub HandleBeforeNodeExpand(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.CancelableNodeEventArgs)
        Try
            LoadWorkoutNodes(e.TreeNode)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region
#Region "ShowWorkoutNodeDetails"
    ''' <summary>
    ''' Works like ShowSelectedNodeDetails but for the workout tree and the primary explorer bar's
    ''' group. A root node disables four items and clears four labels. A level 1 node enables those
    ''' items, shows five tools and fills the labels. Any other depth matches no Case and changes
    ''' nothing.
    ''' </summary>
    Private Sub ShowWorkoutNodeDetails(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTree.SelectEventArgs)
        Try
            Dim Node As Infragistics.Win.UltraWinTree.UltraTreeNode = GetWorkoutTree().ActiveNode
            Select Case Node.Level
                Case 0
                    ' The root case uses the same context menu key as the restricted root case in
                    ' the program tree, and it blanks every workout label.
                    GetToolbarsManager().SetContextMenuUltra(GetWorkoutTree(), StringResolver.ResolveString(-1776976860))
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997100)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997084)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997529)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997451)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.False
                    GetWorkoutTitleLabel().Text = String.Empty
                    GetLiveTimeLabel().Text = String.Empty
                    GetWorkoutNotesLabel().Text = String.Empty
                    GetLiveUnitLabel().Text = String.Empty
                Case 1
                    ' Five tools are made visible here. Nothing in this method hides them again,
                    ' so they stay visible after a later root selection in this tree.
                    GetToolbarsManager().SetContextMenuUltra(GetWorkoutTree(), StringResolver.ResolveString(-1776959184))
                    GetToolbarsManager().Tools(StringResolver.ResolveString(-1776958979)).SharedProps.Visible = True
                    GetToolbarsManager().Tools(StringResolver.ResolveString(-1776958993)).SharedProps.Visible = True
                    GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959099)).SharedProps.Visible = True
                    GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959088)).SharedProps.Visible = True
                    GetToolbarsManager().Tools(StringResolver.ResolveString(-1776959195)).SharedProps.Visible = True
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997100)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997084)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997529)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                    GetPrimaryExplorerBar().Groups(StringResolver.ResolveString(-1776997592)).Items(StringResolver.ResolveString(-1776997451)).Settings.Enabled = Infragistics.Win.DefaultableBoolean.True
                    GetWorkoutTitleLabel().Text = Node.ToString
                    ' Duration and notes are both fetched by the node's display text, the same key
                    ' ShowSelectedNodeDetails uses for workout notes.
                    GetLiveTimeLabel().Text = GetWorkoutRepository().GetWorkoutDuration(Node.ToString)
                    GetWorkoutNotesLabel().Text = GetWorkoutRepository().GetWorkoutNotes(Node.ToString)
                    ' This is the same ProgramType test as the workouts branch above and picks
                    ' between the same two resolved texts. A workout's unit therefore reads the
                    ' same in both trees. A missing row raises an exception that the Catch logs.
                    If CType(GetDatasetSource().GetSettingsTable().Rows.Find(Node.DataKey), PerformanceTrainerProDBDataSet.WorkoutsRow).ProgramType = StringResolver.ResolveString(-1777005687) Then
                        GetLiveUnitLabel().Text = StringResolver.ResolveString(-1776976404)
                    Else
                        GetLiveUnitLabel().Text = StringResolver.ResolveString(-1776976493)
                    End If
            End Select
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region
#Region "SelectDefaultTab"
    ''' <summary>
    ''' Selects one tab, looked up by a resolved key, whenever the attached event fires. Any failure
    ''' is logged and the current tab stays selected.
    ''' </summary>
    Private Sub SelectDefaultTab(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            GetMainTabControl().Tabs(StringResolver.ResolveString(-1776958618)).Selected = True
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub
#End Region
End Class

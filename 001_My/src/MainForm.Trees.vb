' Builds and refreshes the form's user and workout trees, and sets gauge scales, pointer values
' and decimal places from settings and the selected unit. RefreshTreeView clears the user tree and
' calls LoadTreeNodes with Nothing to add one root per user with its child nodes; expanding a
' child calls LoadTreeNodes again to fill it from result or workout rows. AddUserNode and
' UpdateUserNode change one root in place. _lastUserNode, set while loading roots, marks the
' special user's node, and each path that changes the tree re-sorts and then reapplies descending
' sort to it. Most methods catch errors and log them.
Imports System.Runtime.InteropServices
Imports Infragistics.Win.UltraWinTree

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Picks one of five fixed ranges by comparing Settings.GaugeRange with resolved strings. Each
    ''' branch sets the scale bounds and the sign display, then places both the numeric indicator
    ''' and the pointer at the new minimum, so the display starts at the bottom of the range. For
    ''' example, the second branch gives a scale of -3 to 22 with both values at -3. The two ranges
    ''' with a negative minimum show the sign only for negatives; the three starting at 0 show no
    ''' sign. If no string matches, the gauge keeps its earlier settings.
    ''' </summary>
    Private Sub ApplyAgeGaugeSettings()
        Try
            If Settings.GaugeRange = StringResolver.ResolveString(-1777003127) Then
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).ShowSign = Dundas.Gauges.WinControl.ShowSign.NegativeOnly
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 35
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = -5
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = -5
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = -5
            ElseIf Settings.GaugeRange = StringResolver.ResolveString(-1777003130) Then
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).ShowSign = Dundas.Gauges.WinControl.ShowSign.NegativeOnly
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 22
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = -3
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = -3
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = -3
            ElseIf Settings.GaugeRange = StringResolver.ResolveString(-1777003174) Then
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).ShowSign = Dundas.Gauges.WinControl.ShowSign.None
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 15
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = 0
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = 0
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = 0
            ElseIf Settings.GaugeRange = StringResolver.ResolveString(-1777003137) Then
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).ShowSign = Dundas.Gauges.WinControl.ShowSign.None
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 25
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = 0
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = 0
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = 0
            ElseIf Settings.GaugeRange = StringResolver.ResolveString(-1777003248) Then
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).ShowSign = Dundas.Gauges.WinControl.ShowSign.None
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 35
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = 0
                Me.GetGaugeContainer().NumericIndicators.Item(StringResolver.ResolveString(-1776999653)).Value = 0
                Me.GetGaugeContainer().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Pointers.Item(StringResolver.ResolveString(-1776996160)).Value = 0
            End If
        Catch ex As Exception
            ' An exception stops the rest of the branch and is only logged, so earlier assignments
            ' in that branch stay applied.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Sets the level gauge's scale maximum from the unit selector text and the series count editor
    ''' value. Each of the three units has a threshold: a value at or below it gets the smaller
    ''' maximum, and a larger value gets the bigger one. For example, with the second unit, 5.6
    ''' gives 6 and 5.7 gives 15.
    ''' </summary>
    Private Sub UpdateScaleMaximum()
        Try
            If Me.GetUnitSelector().Text = StringResolver.ResolveString(-1777005050) Then
                ' The comparison is inclusive, so a value of exactly 12.5 still gets the maximum
                ' of 15; anything above it gets 30.
                If Me.GetSeriesCountEditor().Value <= 12.5 Then
                    Me.GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 15
                Else
                    Me.GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 30
                End If
            ElseIf Me.GetUnitSelector().Text = StringResolver.ResolveString(-1777005015) Then
                If Me.GetSeriesCountEditor().Value <= 5.6 Then
                    Me.GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 6
                Else
                    Me.GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 15
                End If
            ElseIf Me.GetUnitSelector().Text = StringResolver.ResolveString(-1777004584) Then
                If Me.GetSeriesCountEditor().Value <= 20.1 Then
                    Me.GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 25
                Else
                    Me.GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 50
                End If
            End If
            ' This runs for any selector text, including one that matches no unit. In that case
            ' the maximum keeps its old value, but the minimum is still reset to 0.
            Me.GetLevelGauge().CircularGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = 0
            ' Called only after both scale bounds have their final values.
            ResetIndicatorRanges()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Sets the decimal places of three numeric indicators and the deviation gauge's linear scale
    ''' and range from Settings.DistanceUnit. The four units form two pairs with identical settings.
    ''' The first and third get 3 decimals everywhere and bounds of -0.05 to 0.05. The second and
    ''' fourth get 2 decimals on the temp gauge, 1 on the backup and deviation gauges, and bounds of
    ''' -5 to 5. An unmatched unit leaves every setting unchanged.
    ''' </summary>
    Private Sub ApplyDecimalSettings()
        Try
            If Settings.DistanceUnit = StringResolver.ResolveString(-1777004555) Then
                Me.GetTempGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 3
                Me.GetBackupGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 3
                Me.GetDeviationGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776996225)).Decimals = 3
                ' The scale bounds and the named range's start and end take the same values, so
                ' the range always covers the whole scale. Change them together.
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 0.05
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = -0.05
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).StartValue = -0.05
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).EndValue = 0.05
            ElseIf Settings.DistanceUnit = StringResolver.ResolveString(-1777004803) Then
                Me.GetTempGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 2
                Me.GetBackupGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 1
                Me.GetDeviationGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776996225)).Decimals = 1
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 5
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = -5
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).StartValue = -5
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).EndValue = 5
            ElseIf Settings.DistanceUnit = StringResolver.ResolveString(-1777004575) Then
                Me.GetTempGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 3
                Me.GetBackupGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 3
                Me.GetDeviationGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776996225)).Decimals = 3
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 0.05
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = -0.05
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).StartValue = -0.05
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).EndValue = 0.05
            ElseIf Settings.DistanceUnit = StringResolver.ResolveString(-1776979354) Then
                Me.GetTempGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 2
                Me.GetBackupGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776995547)).Decimals = 1
                Me.GetDeviationGauge().NumericIndicators.Item(StringResolver.ResolveString(-1776996225)).Decimals = 1
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Maximum = 5
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Scales.Item(StringResolver.ResolveString(-1776996160)).Minimum = -5
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).StartValue = -5
                Me.GetDeviationGauge().LinearGauges.Item(StringResolver.ResolveString(-1776996160)).Ranges.Item(StringResolver.ResolveString(-1776996169)).EndValue = 5
            End If
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the user tree from the data set and selects the first node. Because LoadTreeNodes
    ''' runs inside this Try, exceptions from it are logged here rather than passed up.
    ''' </summary>
    Private Sub RefreshTreeView()
        Try
            'First Save the active group
            Dim lActiveNode = Me.GetUsersTree().ActiveNode

            ' Result tables are cleared before the nodes are rebuilt, so no results from the
            ' previously selected node remain shown.
            Me.ClearResultTables()

            'Clear the existing treeview
            Me.GetUsersTree().Nodes.Clear()

            'Repopulate
            Me.LoadTreeNodes(Nothing)

            ' The special user's root is keyed by the same resolved string that LoadTreeNodes
            ' gives it, so this check box shows or hides that node. The node stays in the tree
            ' either way.
            If Me.GetShowTrainerCheck().Checked = True Then
                Me.GetUsersTree().Nodes.Item(StringResolver.ResolveString(-1776976226)).Visible = True
            Else
                Me.GetUsersTree().Nodes.Item(StringResolver.ResolveString(-1776976226)).Visible = False
            End If

            ' With an empty users table there is no top node. Returning here avoids setting a null
            ' active node.
            If Me.GetUsersTree().TopNode Is Nothing Then
                Exit Sub
            End If

            ' The top node becomes active and is selected; the previously active node is not
            ' restored.
            Me.GetUsersTree().ActiveNode = Me.GetUsersTree().TopNode
            Me.GetUsersTree().ActiveNode.Selected = True

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub


    ''' <summary>
    ''' Works in two modes. With Nothing, it rebuilds all root user nodes. With a node, it fills
    ''' that history or workouts child on demand. Unlike most methods here it has no Try, so
    ''' failures go to the caller.
    ''' </summary>
    Friend Sub LoadTreeNodes(ByVal e As UltraTreeNode)
        If e Is Nothing Then
            'Get all the users
            Dim lUsers As DataTable
            lUsers = GetDatasetSource().GetUsersTable()

            'Clear current treeview
            Me.GetUsersTree().Nodes.Clear()

            ' Each users row becomes one root. Key and text are built from last name, separator
            ' and first name, so keys are unique only as long as those name pairs are.
            For q As Integer = 0 To lUsers.Rows.Count - 1
                Dim lUserRow As PerformanceTrainerProDBDataSet.UsersRow
                lUserRow = lUsers.Rows(q)

                'Build the nodeKey and nodeText
                Dim lNodeKey As String
                Dim lNodeText As String
                Dim lUserId As Integer

                'Build the display text
                If lUserRow.LastName = StringResolver.ResolveString(-1776960261) And _
                    lUserRow.FirstName = StringResolver.ResolveString(-1776965726) Then
                    ' The special user's key and text are the root-node text the other pieces look
                    ' it up by (its last name, separator and first name).
                    lNodeText = StringResolver.ResolveString(-1776976226)
                    lNodeKey = StringResolver.ResolveString(-1776976226)
                Else
                    lNodeText = lUserRow.LastName & StringResolver.ResolveString(-1776957921) & lUserRow.FirstName
                    lNodeKey = lUserRow.LastName & StringResolver.ResolveString(-1776957921) & lUserRow.FirstName
                End If

                ' The user id goes into DataKey on the root and on both children; the node-filling
                ' branch below reads it back to rebuild child keys and query rows.
                lUserId = lUserRow.UsersID

                'Add the user as a root node.
                Dim MENode As UltraTreeNode
                MENode = Me.GetUsersTree().Nodes.Add(lNodeKey, lNodeText)
                MENode.DataKey = lUserId

                If lUserRow.LastName = StringResolver.ResolveString(-1776960261) And _
                    lUserRow.FirstName = StringResolver.ResolveString(-1776965726) Then

                    ' The special node alone gets descending sort, bold text and its own image. It
                    ' is remembered in _lastUserNode so every later re-sort can reapply its sort
                    ' order.
                    MENode.Override.Sort = SortType.Descending
                    MENode.Override.NodeAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                    MENode.Override.NodeAppearance.Image = AppResources.GetBitmapResource6()

                    ' If more than one row carries the special name pair, the last one read is the
                    ' one kept.
                    Me._lastUserNode = MENode

                End If

                'Add a history node
                MENode.Nodes.Add(StringResolver.ResolveString(-1776976889) & lUserId.ToString, StringResolver.ResolveString(-1776965726)).DataKey = lUserId

                'Add the workouts node
                If Not (lUserRow.LastName = StringResolver.ResolveString(-1776960261) And _
                    lUserRow.FirstName = StringResolver.ResolveString(-1776965726)) Then
                    Dim wNode As UltraTreeNode
                    ' Only non-special users get a workouts child. Its key is a fixed prefix plus
                    ' the user id, just as the history child's key uses another prefix plus the
                    ' id.
                    wNode = MENode.Nodes.Add(StringResolver.ResolveString(-1776976844) & lUserId.ToString, StringResolver.ResolveString(-1776958615))
                    wNode.DataKey = lUserId
                End If

            Next

        Else
            'Check for a cached entry
            If e.Nodes.Count > 0 Then Exit Sub

            ' Both children carry their parent's user id in DataKey, so rebuilding the two keys
            ' from e.DataKey and comparing them with e.Key tells which child this is. For example,
            ' with DataKey 7, only a node keyed with the history prefix followed by 7 takes the
            ' history case. A node whose key matches neither gets no children. Because of the
            ' Nodes.Count check above, a node is filled only once until the tree is rebuilt.
            Dim lHistoryNodeKey As String = StringResolver.ResolveString(-1776976889) & e.DataKey.ToString
            Dim lWorkoutsNodeKey As String = StringResolver.ResolveString(-1776976844) & e.DataKey.ToString

            Select Case e.Key
                Case lHistoryNodeKey

                    ''''''''''''''''''''''''''''''''''''''''''''''
                    'Retrieve the user's history from the database
                    ''''''''''''''''''''''''''''''''''''''''''''''
                    Dim lResultsRows() As DataRow
                    ' Nothing from the lookup means there is no history. The node is then left
                    ' empty, and the method returns before the re-sort at the end.
                    lResultsRows = GetUserResultRows(CInt(e.DataKey))

                    e.Nodes.Clear()

                    'Test that they have history
                    If lResultsRows Is Nothing Then
                        Exit Sub
                    End If

                    Dim lResultsRow As PerformanceTrainerProDBDataSet.ResultsRow
                    ' The loop runs from LBound to UBound, so an array that is not Nothing but
                    ' empty adds no nodes.
                    Dim l2 As Integer = LBound(lResultsRows)
                    For q As Integer = l2 To UBound(lResultsRows)
                        lResultsRow = lResultsRows(q)
                        Dim lTextKey As String
                        Dim lNodeText As String
                        Dim lResultTables As Integer

                        'Build the display text
                        lNodeText = lResultsRow.CustomName
                        ' Each result leaf is keyed by its completion date-time, shows the custom
                        ' name and stores the ResultTables value in DataKey. Two results completed
                        ' at the same date-time therefore get the same key.
                        lTextKey = lResultsRow.DateTimeCompleted
                        lResultTables = lResultsRow.ResultTables
                        Dim MENode As UltraTreeNode
                        MENode = e.Nodes.Add(lTextKey, lNodeText)
                        MENode.DataKey = lResultTables
                    Next

                Case lWorkoutsNodeKey
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    'Retrieve the user's workouts from the database
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Dim lUserWorkoutRows() As DataRow
                    lUserWorkoutRows = GetUserWorkoutRows(CInt(e.DataKey))

                    e.Nodes.Clear()

                    'Test that they have workouts
                    If lUserWorkoutRows Is Nothing Then
                        Exit Sub
                    End If

                    Dim lUserWorkoutRow As PerformanceTrainerProDBDataSet.RefUsersProgramsRow
                    Dim l3 As Integer = LBound(lUserWorkoutRows)
                    For i As Integer = l3 To UBound(lUserWorkoutRows)
                        lUserWorkoutRow = lUserWorkoutRows(i)
                        'Get the name of the workout
                        Dim lWorkoutRow As PerformanceTrainerProDBDataSet.WorkoutsRow
                        ' If a linked workout id has no row, the whole method returns at once.
                        ' Workouts already added stay, the rest are not added, and the final
                        ' re-sort is skipped.
                        lWorkoutRow = GetDatasetSource().GetSettingsTable().FindByWorkoutsID(lUserWorkoutRow.WorkoutsID)
                        If lWorkoutRow Is Nothing Then
                            Exit Sub
                        End If

                        Dim lTextKey As String
                        Dim lNodeText As String
                        Dim lWorkoutsID As Integer

                        'Build the display text
                        lNodeText = lWorkoutRow.WorkoutName
                        ' Appending the user id keeps keys apart when users share a workout. For
                        ' example, one workout under users 3 and 12 gets keys ending in 3 and 12.
                        lTextKey = lWorkoutRow.WorkoutName & e.DataKey.ToString
                        lWorkoutsID = lWorkoutRow.WorkoutsID
                        Dim MENode As UltraTreeNode
                        MENode = e.Nodes.Add(lTextKey, lNodeText)
                        MENode.DataKey = lWorkoutsID
                        ' The program type picks the node image: a bitmap resource when it matches
                        ' the resolved string, otherwise image 4 of the tree's image list.
                        If lWorkoutRow.ProgramType = StringResolver.ResolveString(-1777005687) Then
                            MENode.Override.NodeAppearance.Image = AppResources.GetBitmapResource4()
                        Else
                            MENode.Override.NodeAppearance.Image = Me.GetTreeImageList().Images.Item( _
                                4)
                        End If
                    Next


            End Select
        End If

        ' Reached after either mode, but not after the early returns above. RefreshSort re-sorts
        ' the whole tree, and the special node's descending sort is then set again.
        If Not Me._lastUserNode Is Nothing Then
            Me.GetUsersTree().RefreshSort()
            Me._lastUserNode.Override.Sort = SortType.Descending
        End If


    End Sub

    ''' <summary>
    ''' Add a single user without re-populating the entire treeview
    ''' </summary>
    ''' <param name="e">User Row passed</param>
    Friend Sub AddUserNode(ByVal e As PerformanceTrainerProDBDataSet.UsersRow)

        ' Adds one root the same way LoadTreeNodes adds a regular user, with both history and
        ' workouts children. It does not test for the special name pair, and it has no Try, so
        ' errors reach the caller.
        Dim lNodeText As String
        Dim lNodeKey As String
        Dim lUserId As Integer

        lNodeText = e.LastName & StringResolver.ResolveString(-1776957921) & e.FirstName
        lNodeKey = e.LastName & StringResolver.ResolveString(-1776957921) & e.FirstName
        lUserId = e.UsersID

        Dim MENode As UltraTreeNode
        MENode = Me.GetUsersTree().Nodes.Add(lNodeKey, lNodeText)
        MENode.DataKey = lUserId

        Dim lNewNode As UltraTreeNode = MENode

        'Add a history node
        MENode.Nodes.Add(StringResolver.ResolveString(-1776976889) & lUserId.ToString, StringResolver.ResolveString(-1776965726)).DataKey = lUserId

        'Add the workouts node
        MENode.Nodes.Add(StringResolver.ResolveString(-1776976844) & lUserId.ToString, StringResolver.ResolveString(-1776958615)).DataKey = lUserId

        ' The new node is activated and selected before the re-sort, so it stays active wherever
        ' the sort moves it.
        Me.GetUsersTree().ActiveNode = lNewNode
        lNewNode.Selected = True

        If Not Me._lastUserNode Is Nothing Then
            Me.GetUsersTree().RefreshSort()
            Me._lastUserNode.Override.Sort = SortType.Descending
        End If

    End Sub

    ''' <summary>
    ''' Sort of an UPDATE method for the TreeView
    ''' </summary>
    ''' <param name="e">User Row to be updated</param>
    Friend Sub UpdateUserNode(ByVal e As PerformanceTrainerProDBDataSet.UsersRow)
        ' Rewrites whatever node is active rather than searching by id, so the caller must make
        ' the user's root active first. If nothing is active, the first assignment throws and the
        ' error is only logged. The child nodes' keys and DataKeys are left unchanged, so they
        ' keep the id they were built with.
        Try
            Dim lUserNode As UltraTreeNode = Me.GetUsersTree().ActiveNode
            lUserNode.Text = e.LastName & StringResolver.ResolveString(-1776957921) & e.FirstName
            lUserNode.Key = e.LastName & StringResolver.ResolveString(-1776957921) & e.FirstName
            lUserNode.DataKey = e.UsersID

            Me.GetUsersTree().ActiveNode = lUserNode
            lUserNode.Selected = True

            If Not Me._lastUserNode Is Nothing Then
                Me.GetUsersTree().RefreshSort()
                Me._lastUserNode.Override.Sort = SortType.Descending
                ' After the re-sort, the special node is moved to the first position among its
                ' siblings.
                Me._lastUserNode.Reposition(Me._lastUserNode, Infragistics.Win.UltraWinTree.NodePosition.First)
            End If


        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the workouts under the first root of the workout tree, then expands and selects.
    ''' That tree must already have at least one root, because its children are cleared by index
    ''' before TopNode is checked.
    ''' </summary>
    Private Sub ReloadWorkoutTree()
        Try
            Dim lActiveNode = Me.GetWorkoutsTree().ActiveNode

            'Clear the exisiting TreeView
            Me.GetWorkoutsTree().Nodes.Item(0).Nodes.Clear()

            Me.ClearResultTables()

            'Repopulate
            Me.LoadWorkoutNodes(Me.GetWorkoutsTree().TopNode)

            If Me.GetWorkoutsTree().TopNode Is Nothing Then
                Exit Sub
            End If

            ' Expanding all nodes makes the rebuilt workouts visible without the user having to
            ' expand them.
            Me.GetWorkoutsTree().ExpandAll()

            Me.GetWorkoutsTree().ActiveNode = Me.GetWorkoutsTree().TopNode
            Me.GetWorkoutsTree().ActiveNode.Selected = True

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Populates the workouts under the root node
    ''' </summary>
    ''' <param name="e">Node</param>
    Private Sub LoadWorkoutNodes(ByVal e As UltraTreeNode)
        ' Acts only when given a root (level 0); any other node is ignored. Passing Nothing throws
        ' inside the Try and is logged.
        Try
            If e.Level = 0 Then
                'Populate the workouts
                Dim lWorkoutDataTable = GetDatasetSource().GetTableCollection().Item(StringResolver.ResolveString(-1776970779))

                e.Nodes.Clear()
                For l As Integer = 0 To lWorkoutDataTable.Rows.Count - 1

                    Dim lWorkoutRow As PerformanceTrainerProDBDataSet.WorkoutsRow
                    lWorkoutRow = lWorkoutDataTable.Rows(l)
                    Dim lText As String
                    Dim lKey As String
                    Dim lWorkoutsID As Integer
                    'Build the text and the key (lKey,lText)
                    lText = lWorkoutRow.WorkoutName
                    ' The key is the workout id as text. DeleteUnusedWorkouts finds nodes with
                    ' this key when it removes them.
                    lKey = CStr(lWorkoutRow.WorkoutsID)
                    lWorkoutsID = lWorkoutRow.WorkoutsID

                    Dim mNode As UltraTreeNode
                    mNode = e.Nodes.Add(lKey, lText)
                    mNode.DataKey = lWorkoutsID
                    If lWorkoutRow.ProgramType = StringResolver.ResolveString(-1777005687) Then
                        mNode.Override.NodeAppearance.Image = AppResources.GetBitmapResource4()
                        ' The tree is re-sorted after each row whose program type matches, not
                        ' once after the loop.
                        Me.GetWorkoutsTree().RefreshSort()
                    End If

                Next
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the user row by id and returns String.Empty when the column is null. Any failure,
    ''' including a missing row, is logged, and a resolved fallback string is returned instead.
    ''' </summary>
    Private Function GetLastLoggedIn(ByVal key As Integer) As String
        Try
            Dim lUserRow As PerformanceTrainerProDBDataSet.UsersRow
            lUserRow = GetDatasetSource().GetUsersTable().FindByUserID(key)

            If lUserRow.IsLastLoggedInNull() Then
                GetLastLoggedIn = String.Empty
            Else
                GetLastLoggedIn = lUserRow.LastLoggedIn
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            GetLastLoggedIn = StringResolver.ResolveString(-1776956206)
        End Try
    End Function

    ''' <summary>
    ''' A Nothing or empty lookup result is turned into String.Empty, so a successful call never
    ''' returns Nothing. Exceptions give the same fallback string as GetLastLoggedIn.
    ''' </summary>
    Private Function ResolveName(ByVal dateTimeCompleted As String) As String
        Try
            Dim lName As String
            lName = GetNameLookup().FindName(dateTimeCompleted)

            If String.IsNullOrEmpty(lName) Then
                ResolveName = String.Empty
            Else
                ResolveName = lName
            End If


        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            ResolveName = StringResolver.ResolveString(-1776956206)
        End Try

    End Function

    ''' <summary>
    ''' Follows the same pattern as ResolveName, using the workouts adapter's label lookup.
    ''' </summary>
    Private Function ResolveLabel(ByVal workoutName As String) As String
        Try
            Dim lLabel As String
            lLabel = GetWorkoutsAdapter().FindLabel(workoutName)

            If String.IsNullOrEmpty(lLabel) Then
                ResolveLabel = String.Empty
            Else
                ResolveLabel = lLabel
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            ResolveLabel = StringResolver.ResolveString(-1776956206)
        End Try

    End Function

    ''' <summary>
    ''' Returns whatever the id lookup returns. Nothing is returned only when the lookup throws,
    ''' which is logged first.
    ''' </summary>
    Private Function GetUserRow(ByVal key As Integer) As DataRow

        Try
            Dim lDataRow As DataRow
            lDataRow = GetDatasetSource().GetUsersTable().FindByUserID(key)
            GetUserRow = lDataRow

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            GetUserRow = Nothing
        End Try
    End Function

    ''' <summary>
    ''' After confirmation, deletes each workout whose user-program array is empty, removing both
    ''' its tree node and its table row, and then writes the changes through two adapters.
    ''' </summary>
    Public Sub DeleteUnusedWorkouts()
        Try

            ' Answering No leaves everything unchanged; with a YesNo box, the only other answer is
            ' Yes.
            If MsgBox(StringResolver.ResolveString(-1776979438), MsgBoxStyle.YesNo) _
                = MsgBoxResult.No Then
                Exit Sub
            End If

            Dim lUserPrograms() As PerformanceTrainerProDBDataSet.RefUsersProgramsRow
            lUserPrograms = Nothing

            Dim lWorkoutRow As PerformanceTrainerProDBDataSet.WorkoutsRow
            Dim lMatch As Infragistics.Win.UltraWinTree.UltraTreeNode = Nothing

            For Each lWorkoutRow In GetDatasetSource().GetSettingsTable().Rows

                lUserPrograms = Me.GetWorkoutUserRows(lWorkoutRow.WorkoutsID)

                ' Only a non-Nothing, zero-length array counts as unused. A Nothing result keeps
                ' the workout.
                If Not lUserPrograms Is Nothing Then
                    If lUserPrograms.Length = 0 Then
                        ' The integer id is passed to match the text key LoadWorkoutNodes gave the
                        ' node; for example, workout 12 is found under key "12". The row is
                        ' deleted even when no node is found.
                        lMatch = Me.GetWorkoutsTree().GetNodeByKey(lWorkoutRow.WorkoutsID)
                        If Not lMatch Is Nothing Then
                            lMatch.Remove()
                            lMatch = Nothing
                        End If
                        ' Delete marks an existing row as deleted, so the adapter Update below can
                        ' remove it from the database.
                        GetDatasetSource().GetSettingsTable().FindByWorkoutsID(lWorkoutRow.WorkoutsID).Delete()
                    End If
                End If

                lUserPrograms = Nothing
            Next

            ' The top node is reselected after the removals. If the tree has no node here, this
            ' throws, and the updates below are not run.
            Me.GetWorkoutsTree().ActiveNode = Me.GetWorkoutsTree().TopNode
            Me.GetWorkoutsTree().TopNode.Selected = True

            ' EndEdit commits any pending binding-source edit, so it is included in the updates.
            Me.GetWorkoutsBindingSource().EndEdit()

            ' The results details table is written first, then the settings table that holds the
            ' deleted workout rows.
            GetAlarmSource().Update(GetDatasetSource().GetResultsDetailsTable())

            GetWorkoutsAdapter().Update(GetDatasetSource().GetSettingsTable())

            ' AcceptChanges runs on the whole data set, so pending changes in every table are
            ' marked as saved, including tables not written above.
            GetDatasetSource().AcceptChanges()

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

End Class

' Saves the form's unit captions, display options, durations and database file name to one
' registry key under the current user, and restores the controls from that key. SaveSettings
' writes each control and copies the caption texts into the Settings unit properties. It also
' edits the first row of a dataset table, and when the database file name has changed it stores a
' new connection string and closes the form. LoadSettings reads the same value names back, but
' only when the key exists. Both methods end with the same five apply calls. ApplyRangeLimits
' reads Settings.DefaultDuration and the series count, so those two must be set first.
Option Explicit On
Option Infer Off
Imports NGSRegistry

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Every value goes under the same key, each under a value name that LoadSettings reads with
    ''' the same resolved id, so a new setting needs a matching pair in both methods. An exception
    ''' anywhere is only logged and stops the writes that remain, but values already written stay in
    ''' the registry.
    ''' </summary>
    Private Sub SaveSettings()
        Try

            ' Text is written as is. An empty caption is stored as an empty string, which
            ' LoadSettings cannot tell from a missing value because String.Empty is also its
            ' default.
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978525), GetCaption1Editor().Text)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978608), GetCaption2Editor().Text)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978619), GetCaption3Editor().Text)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978571), GetCaption4Editor().Text)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978590), GetCaption5Editor().Text)


            ' The same Text becomes Settings.Metricsystem below, and that value decides the
            ' default applied at the _userId check.
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978665), GetModeCombo().Text)

            ' Settings is updated in memory alongside the registry. DefaultDuration takes the
            ' preset combo's display text, which ApplyRangeLimits compares later in this method,
            ' while the registry keeps the combo's Value instead.
            Settings.DistanceUnits = GetCaption1Editor().Text
            Settings.PaceUnits = GetCaption2Editor().Text
            Settings.VertDistUnits = GetCaption3Editor().Text
            Settings.SpeedUnits = GetCaption4Editor().Text
            Settings.WorkUnits = GetCaption5Editor().Text
            Settings.SampPerSecUnit = GetNumericEditor3().Text
            Settings.Metricsystem = GetModeCombo().Text
            Settings.DefaultDuration = GetPresetCombo().Text

            ' Stores the editor's Value, while Settings.SampPerSecUnit above took its Text.
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978637), GetNumericEditor3().Value)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977573), GetHeaderEditor().Text)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977578), GetTextEditor1().Text)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977595), GetCounterCombo().Text)
            ' Stores SelectedItem rather than Text, and LoadSettings assigns the string it reads
            ' back to SelectedItem.
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977567), GetMailCounterCombo().SelectedItem)

            ' Booleans are stored in their ToString form, True or False, and CBool in LoadSettings
            ' turns each back into the same value.
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977655), GetHRTickerOption().Checked.ToString)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977615), GetRRTickerOption().Checked.ToString)


            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978215), GetShowSpeedOption().Checked.ToString)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978225), GetAverageHROption().Checked.ToString)


            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978187), GetAutoPauseOption().Checked.ToString)


            ' With the option off, the reverse-chart box is unchecked before it is hidden, so no
            ' hidden box is left checked.
            If GetShowSpeedOption().Checked = True Then
                GetNavigationTree().Nodes(StringResolver.ResolveString(-1776976226)).Visible = True
                GetReverseChartCheck().Visible = True
            Else
                GetNavigationTree().Nodes(StringResolver.ResolveString(-1776976226)).Visible = False
                GetReverseChartCheck().Checked = False
                GetReverseChartCheck().Visible = False

            End If

            ' The dataset update has its own handler. A failure here, such as an empty table with
            ' no row 0, is logged, and the registry writes below still run.
            Try
                Dim specificRow As PerformanceTrainerProDBDataSet.ReportsRow
                ' Only the first row is edited. All three paths start with the same resolved
                ' prefix, and Graph is built from the application directory plus a resolved
                ' suffix.
                specificRow = GetDatasetSource().GetExercisesTable().Item(0)
                specificRow.HeaderPath = StringResolver.ResolveString(-1776979241) & GetHeaderEditor().Text
                specificRow.FooterPath = StringResolver.ResolveString(-1776979241) & GetTextEditor1().Text
                specificRow.Graph = StringResolver.ResolveString(-1776979241) & My.Application.Info.DirectoryPath & StringResolver.ResolveString(-1776976871)
                ' EndEdit commits pending binding edits before Update writes the table.
                ' AcceptChanges comes last because it marks every row unchanged; run earlier, it
                ' would leave no changed rows for Update.
                Me.GetSettingsSource().EndEdit()
                Me.GetChannelSettingsSource().Update(Me.GetDatasetSource().GetExercisesTable())
                Me.GetDatasetSource().AcceptChanges()

            Catch ex As Exception
                Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
            End Try


            ' MaxValue is stored next to Value so that LoadSettings can restore the limit before
            ' the value.
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978742), GetSeriesCountEditor().Value.ToString)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978691), GetSeriesCountEditor().MaxValue.ToString)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978791), GetPresetCombo().Value.ToString)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978804), GetProfileDurationEditor().Value.ToString)

            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978765), GetHRDurationEditor().Value.ToString)

            ' A missing stored name compares as String.Empty, so the first save with any non-empty
            ' file name also takes this branch. For example, with nothing stored and a path in the
            ' editor, the two differ and the form closes.
            If _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978275), String.Empty) <> GetFileNameEditor().Text Then
                ' The adapters' own form of connection string, under the root the start reads it from.
                DatabaseConnection = (New Mono.Data.Sqlite.SqliteConnectionStringBuilder With {.DataSource = GetFileNameEditor().Text}).ConnectionString
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978275), GetFileNameEditor().Text)
                ' This is the only write to the local-machine root; every other value here goes
                ' under the current user.
                _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_LOCAL_MACHINE, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1777008282), DatabaseConnection)
                MsgBox(StringResolver.ResolveString(-1776979261), MsgBoxStyle.Exclamation)
                ' The flag is raised before Close. Close does not leave this method, so the writes
                ' and apply calls below still run after it.
                SkipExitPrompt = True
                Me.Close()
            End If

            ' Runs on every save and rewrites the file name even when the branch above already
            ' stored it. It also stores, under the current user, a value with the same name as the
            ' local-machine connection string, built from a different resolved prefix.
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978275), GetFileNameEditor().Text)
            _registry.CreateValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1777008282), StringResolver.ResolveString(-1777008377) & GetFileNameEditor().Text)
            RefreshStatLabels()
            ' Only when _userId is 0, the editor gets a fixed default chosen by the Metricsystem
            ' text set above: 70 when it matches the resolved string, otherwise 150.
            If _userId = 0 Then
                If Settings.Metricsystem = StringResolver.ResolveString(-1776957731) Then
                    GetNumericEditor4().Value = 70
                Else
                    GetNumericEditor4().Value = 150
                End If
            End If

            ' These run last, once Settings and the series count editor hold the new values;
            ' ApplyRangeLimits reads both.
            ApplyAgeGaugeSettings()
            UpdateScaleMaximum()
            ApplyDecimalSettings()
            ApplyRangeLimits()
            UpdateChartAxisMinimum()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub




    ''' <summary>
    ''' Restores the controls from the key that SaveSettings writes. When the key is absent, the
    ''' controls and Settings keep their current values, but the five apply calls after the If still
    ''' run against them.
    ''' </summary>
    Private Sub LoadSettings()

        Try

            If _registry.DoesKeyExist(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181)) = True Then
                GetCaption1Editor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978525), String.Empty)
                GetCaption2Editor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978608), String.Empty)
                GetCaption3Editor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978619), String.Empty)
                GetCaption4Editor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978571), String.Empty)
                GetCaption5Editor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978590), String.Empty)
                GetModeCombo().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978665), String.Empty)
                ' Registry text is assigned straight to Value. Any conversion failure raises an
                ' exception that skips every later assignment and the apply calls, and control
                ' lands in the catch below.
                GetNumericEditor3().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978637), String.Empty)
                ' Settings is filled from the controls after they are set, so it carries the text
                ' each control ended up with rather than the raw registry value.
                Settings.DistanceUnits = GetCaption1Editor().Text
                Settings.PaceUnits = GetCaption2Editor().Text
                Settings.VertDistUnits = GetCaption3Editor().Text
                Settings.SpeedUnits = GetCaption4Editor().Text
                Settings.WorkUnits = GetCaption5Editor().Text
                Settings.SampPerSecUnit = GetNumericEditor3().Text
                Settings.Metricsystem = GetModeCombo().Text
                GetHeaderEditor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977573), String.Empty)
                GetTextEditor1().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977578), String.Empty)
                ' Setting the text selects the item with that display text.
                GetCounterCombo().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977595), String.Empty)
                GetMailCounterCombo().SelectedItem = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977567), String.Empty)
                ' A missing value comes up True, as the layout load reads these names.
                GetHRTickerOption().Checked = CBool(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977655), Boolean.TrueString))
                GetRRTickerOption().Checked = CBool(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776977615), Boolean.TrueString))
                GetShowSpeedOption().Checked = CBool(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978215), Boolean.TrueString))
                GetAverageHROption().Checked = CBool(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978225), Boolean.TrueString))
                GetAutoPauseOption().Checked = CBool(_registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978187), Boolean.TrueString))
                ' This is the text SaveSettings later compares with the stored name. Unchanged
                ' text means no new connection string and no close.
                GetFileNameEditor().Text = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978275), String.Empty)

                ' MaxValue is restored before Value, so the stored value is applied against the
                ' stored maximum rather than the editor's current one.
                GetSeriesCountEditor().MaxValue = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978691), String.Empty)
                GetSeriesCountEditor().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978742), String.Empty)
                GetPresetCombo().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978791), String.Empty)
                ' DefaultDuration is taken from the combo's Text after its Value is restored and
                ' before ApplyRangeLimits reads it; the registry holds only the Value.
                Settings.DefaultDuration = GetPresetCombo().Text
                GetProfileDurationEditor().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978804), String.Empty)
                GetHRDurationEditor().Value = _registry.QueryValue(clsNGSRegistry.ERegistryPossibleRoots.HKEY_CURRENT_USER, StringResolver.ResolveString(-1776976181), StringResolver.ResolveString(-1776978765), String.Empty)


            End If

            ApplyAgeGaugeSettings()
            UpdateScaleMaximum()
            ApplyDecimalSettings()
            ApplyRangeLimits()
            UpdateChartAxisMinimum()
        Catch ex As Exception
            ' On failure, pending dataset changes are rejected before logging, and the controls
            ' keep whatever was assigned before the exception.
            GetDatasetSource().RejectChanges()
            ' Logged with a different resolved id from the one SaveSettings uses.
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1776979342))
        End Try
    End Sub



    ''' <summary>
    ''' Clears state, gauges and indicator ranges, and ties five editors' maximum to the series
    ''' count. For the five known DefaultDuration texts, it also resets five more editors to 0
    ''' within a fixed range. For example, a series count of 40 gives MaxValue 40 to the sample
    ''' interval editor, the three range editors and the lower limit editor.
    ''' </summary>
    Private Sub ApplyRangeLimits()
        ResetState()
        ResetGauges()
        ResetIndicatorRanges()
        ' Only the maximum of the sample interval editor moves; its Value is not reset like the
        ' four editors below.
        GetSampleIntervalEditor().MaxValue = GetSeriesCountEditor().Value
        ' Each Value is set to 0 before its MaxValue changes, so with a series count of 0 or more
        ' the value already lies inside the new limit.
        GetRangeEditor1().Value = 0
        GetRangeEditor1().MaxValue = GetSeriesCountEditor().Value
        GetRangeEditor2().Value = 0
        GetRangeEditor2().MaxValue = GetSeriesCountEditor().Value
        GetLowerLimitEditor().Value = 0
        GetRangeEditor3().Value = 0
        GetLowerLimitEditor().MaxValue = GetSeriesCountEditor().Value
        GetRangeEditor3().MaxValue = GetSeriesCountEditor().Value

        ' Each branch gives the same five editors one range; in branch order these are -5 to 35,
        ' -3 to 22, 0 to 15, 0 to 25 and 0 to 35. Value goes to 0 first, then MinValue, then
        ' MaxValue, and 0 lies inside every range. When DefaultDuration matches none of the five
        ' texts, for instance when it is empty, these editors keep their previous values and
        ' limits.
        If Settings.DefaultDuration = StringResolver.ResolveString(-1777003127) Then
            GetNumericEditor1().Value = 0
            GetNumericEditor1().MinValue = -5
            GetNumericEditor1().MaxValue = 35
            GetSampleCountEditor().Value = 0.0
            GetSampleCountEditor().MinValue = -5.0
            GetSampleCountEditor().MaxValue = 35.0
            GetOffsetEditor1().Value = 0
            GetOffsetEditor1().MinValue = -5
            GetOffsetEditor1().MaxValue = 35
            GetUpperLimitEditor().Value = 0
            GetUpperLimitEditor().MinValue = -5
            GetUpperLimitEditor().MaxValue = 35
            GetOffsetEditor2().Value = 0
            GetOffsetEditor2().MinValue = -5
            GetOffsetEditor2().MaxValue = 35
        ElseIf Settings.DefaultDuration = StringResolver.ResolveString(-1777003130) Then
            GetNumericEditor1().Value = 0
            GetNumericEditor1().MinValue = -3
            GetNumericEditor1().MaxValue = 22
            GetSampleCountEditor().Value = 0.0
            GetSampleCountEditor().MinValue = -3.0
            GetSampleCountEditor().MaxValue = 22.0
            GetOffsetEditor1().Value = 0
            GetOffsetEditor1().MinValue = -3
            GetOffsetEditor1().MaxValue = 22
            GetUpperLimitEditor().Value = 0
            GetUpperLimitEditor().MinValue = -3
            GetUpperLimitEditor().MaxValue = 22
            GetOffsetEditor2().Value = 0
            GetOffsetEditor2().MinValue = -3
            GetOffsetEditor2().MaxValue = 22
        ElseIf Settings.DefaultDuration = StringResolver.ResolveString(-1777003174) Then
            GetNumericEditor1().Value = 0
            GetNumericEditor1().MinValue = 0
            GetNumericEditor1().MaxValue = 15
            GetSampleCountEditor().Value = 0.0
            GetSampleCountEditor().MinValue = 0.0
            GetSampleCountEditor().MaxValue = 15.0
            GetOffsetEditor1().Value = 0
            GetOffsetEditor1().MinValue = 0
            GetOffsetEditor1().MaxValue = 15
            GetUpperLimitEditor().Value = 0
            GetUpperLimitEditor().MinValue = 0
            GetUpperLimitEditor().MaxValue = 15
            GetOffsetEditor2().Value = 0
            GetOffsetEditor2().MinValue = 0
            GetOffsetEditor2().MaxValue = 15
        ElseIf Settings.DefaultDuration = StringResolver.ResolveString(-1777003137) Then
            GetNumericEditor1().Value = 0
            GetNumericEditor1().MinValue = 0
            GetNumericEditor1().MaxValue = 25
            GetSampleCountEditor().Value = 0.0
            GetSampleCountEditor().MinValue = 0.0
            GetSampleCountEditor().MaxValue = 25.0
            GetOffsetEditor1().Value = 0
            GetOffsetEditor1().MinValue = 0
            GetOffsetEditor1().MaxValue = 25
            GetUpperLimitEditor().Value = 0
            GetUpperLimitEditor().MinValue = 0
            GetUpperLimitEditor().MaxValue = 25
            GetOffsetEditor2().Value = 0
            GetOffsetEditor2().MinValue = 0
            GetOffsetEditor2().MaxValue = 25
        ElseIf Settings.DefaultDuration = StringResolver.ResolveString(-1777003248) Then
            GetNumericEditor1().Value = 0
            GetNumericEditor1().MinValue = 0
            GetNumericEditor1().MaxValue = 35
            GetSampleCountEditor().Value = 0.0
            GetSampleCountEditor().MinValue = 0.0
            GetSampleCountEditor().MaxValue = 35.0
            GetOffsetEditor1().Value = 0
            GetOffsetEditor1().MinValue = 0
            GetOffsetEditor1().MaxValue = 35
            GetUpperLimitEditor().Value = 0
            GetUpperLimitEditor().MinValue = 0
            GetUpperLimitEditor().MaxValue = 35
            GetOffsetEditor2().Value = 0
            GetOffsetEditor2().MinValue = 0
            GetOffsetEditor2().MaxValue = 35
        End If
    End Sub

End Class

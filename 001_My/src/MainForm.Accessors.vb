''' <summary>
''' The main form's control accessors. Each name returns the control or component that the
''' designer part creates; several names that the pieces use for one control return the same
''' instance.
''' </summary>
Partial Public NotInheritable Class MainForm

    ''' <summary>
    ''' Each accessor reads its field when called, so a call made before the designer fields are
    ''' assigned returns Nothing. GetToolbarsManager and GetContextMenuManager both return
    ''' ToolbarsManager, so tools and menus added or removed through either name show up under the
    ''' other.
    ''' </summary>
    Friend Function GetToolbarsManager() As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
        Return ToolbarsManager
    End Function
    ''' <summary>
    ''' This is the same object as GetToolbarsManager's. A popup set up through this name lives in
    ''' that one manager's collections.
    ''' </summary>
    Friend Function GetContextMenuManager() As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
        Return ToolbarsManager
    End Function
    ''' <summary>
    ''' The status bar has this single accessor. Panels read or set through it are the ones the form
    ''' itself holds.
    ''' </summary>
    Friend Function GetStatusBar() As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Return StatusBar
    End Function
    ''' <summary>
    ''' GetCaptureArea hands back ContentPanel itself, so whatever is drawn from it reflects the
    ''' panel's contents and size at the moment of the call.
    ''' </summary>
    Friend Function GetCaptureArea() As System.Windows.Forms.Panel
        Return ContentPanel
    End Function
    ''' <summary>
    ''' Five names return NavigationBar: GetNavigationBar, GetExplorerBar, GetNavigationExplorerBar,
    ''' GetMenuExplorerBar and GetShortcutBar. Groups and items added under one name appear under
    ''' every other, and clearing the bar through one name clears it for all five.
    ''' </summary>
    Friend Function GetNavigationBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return NavigationBar
    End Function
    Friend Function GetExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return NavigationBar
    End Function
    Friend Function GetNavigationExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return NavigationBar
    End Function
    Friend Function GetMenuExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return NavigationBar
    End Function
    Friend Function GetShortcutBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return NavigationBar
    End Function
    ''' <summary>
    ''' Five names return MainTabs: GetContentTabControl, GetDetailTabControl,
    ''' GetExplorerTabControl, GetNavigationTabControl and GetResultsTabControl. Selecting a tab
    ''' through one of them changes the selected tab the others report. GetMainTabControl, despite
    ''' its name, returns SecondaryTabs instead.
    ''' </summary>
    Friend Function GetContentTabControl() As Infragistics.Win.UltraWinTabControl.UltraTabControl
        Return MainTabs
    End Function
    Friend Function GetDetailTabControl() As Infragistics.Win.UltraWinTabControl.UltraTabControl
        Return MainTabs
    End Function
    Friend Function GetExplorerTabControl() As Infragistics.Win.UltraWinTabControl.UltraTabControl
        Return MainTabs
    End Function
    Friend Function GetNavigationTabControl() As Infragistics.Win.UltraWinTabControl.UltraTabControl
        Return MainTabs
    End Function
    Friend Function GetResultsTabControl() As Infragistics.Win.UltraWinTabControl.UltraTabControl
        Return MainTabs
    End Function
    ''' <summary>
    ''' The help provider, print document and print preview dialog each have one accessor. The
    ''' preview dialog and the print document are separate objects, and nothing here links one to
    ''' the other.
    ''' </summary>
    Friend Function GetHelpProvider() As System.Windows.Forms.HelpProvider
        Return HelpProvider
    End Function
    Friend Function GetPrintDocument() As System.Drawing.Printing.PrintDocument
        Return PrintDocument
    End Function
    Friend Function GetPrintPreviewDialog() As System.Windows.Forms.PrintPreviewDialog
        Return PrintPreviewDialog
    End Function
    ''' <summary>
    ''' GetMoreTabsButton returns CloseButton, so enabling or hiding the "more tabs" button through
    ''' this name changes CloseButton.
    ''' </summary>
    Friend Function GetMoreTabsButton() As Infragistics.Win.Misc.UltraButton
        Return CloseButton
    End Function
    ''' <summary>
    ''' IconList is a single shared image list. Removing or reordering its images changes which
    ''' image an existing image index names.
    ''' </summary>
    Friend Function GetTreeImageList() As System.Windows.Forms.ImageList
        Return IconList
    End Function
    ''' <summary>
    ''' These are two different open dialogs: GetOpenFileDialog gives OpenDialog and
    ''' GetOpenFileDialog2 gives ImportDialog. A Filter or InitialDirectory set on one does not
    ''' carry over to the other.
    ''' </summary>
    Friend Function GetOpenFileDialog() As System.Windows.Forms.OpenFileDialog
        Return OpenDialog
    End Function
    Friend Function GetOpenFileDialog2() As System.Windows.Forms.OpenFileDialog
        Return ImportDialog
    End Function
    ''' <summary>
    ''' GetSaveFileDialog and GetExportDialog share SaveDialog. A Filter, FileName or
    ''' InitialDirectory that one caller leaves on it is what the other caller sees next, unless
    ''' that caller sets them again.
    ''' </summary>
    Friend Function GetSaveFileDialog() As System.Windows.Forms.SaveFileDialog
        Return SaveDialog
    End Function
    Friend Function GetExportDialog() As System.Windows.Forms.SaveFileDialog
        Return SaveDialog
    End Function
    ''' <summary>
    ''' Seven names return UsersTree: GetUsersTree, GetNavigationTree, GetUserTree, GetProgramTree,
    ''' GetTreeAdmin, GetToolboxTree and GetResultsTree. Nodes, selection and expansion state are
    ''' therefore one set, and clearing the tree under one name empties it for every other name.
    ''' </summary>
    Friend Function GetUsersTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return UsersTree
    End Function
    Friend Function GetNavigationTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return UsersTree
    End Function
    Friend Function GetUserTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return UsersTree
    End Function
    Friend Function GetProgramTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return UsersTree
    End Function
    Friend Function GetTreeAdmin() As Infragistics.Win.UltraWinTree.UltraTree
        Return UsersTree
    End Function
    Friend Function GetToolboxTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return UsersTree
    End Function
    Friend Function GetResultsTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return UsersTree
    End Function
    ''' <summary>
    ''' GetSecondaryExplorerBar, GetProgramExplorerBar and GetContextExplorerBar are one control,
    ''' SecondaryExplorerBar. It is separate from NavigationBar and from the primary and tertiary
    ''' bars.
    ''' </summary>
    Friend Function GetSecondaryExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return SecondaryExplorerBar
    End Function
    Friend Function GetProgramExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return SecondaryExplorerBar
    End Function
    Friend Function GetContextExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return SecondaryExplorerBar
    End Function
    ''' <summary>
    ''' GetWorkoutsTree, GetWorkoutTree and GetTreeConfiguration return WorkoutsTree, a tree apart
    ''' from UsersTree. Its nodes and selection are its own.
    ''' </summary>
    Friend Function GetWorkoutsTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return WorkoutsTree
    End Function
    Friend Function GetWorkoutTree() As Infragistics.Win.UltraWinTree.UltraTree
        Return WorkoutsTree
    End Function
    Friend Function GetTreeConfiguration() As Infragistics.Win.UltraWinTree.UltraTree
        Return WorkoutsTree
    End Function
    ''' <summary>
    ''' PrimaryExplorerBar and TertiaryExplorerBar each have one accessor and share no instance with
    ''' the other bars.
    ''' </summary>
    Friend Function GetPrimaryExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return PrimaryExplorerBar
    End Function
    Friend Function GetTertiaryExplorerBar() As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Return TertiaryExplorerBar
    End Function
    ''' <summary>
    ''' The live status, sets, value, reps, time and unit labels each map to a Label of their own,
    ''' so any one of them can be changed without touching the others.
    ''' </summary>
    Friend Function GetLiveStatusLabel() As System.Windows.Forms.Label
        Return LiveStatusLabel
    End Function
    Friend Function GetSetsLabel() As System.Windows.Forms.Label
        Return SetsLabel
    End Function
    Friend Function GetLiveValueLabel() As System.Windows.Forms.Label
        Return LiveValueLabel
    End Function
    Friend Function GetRepsLabel() As System.Windows.Forms.Label
        Return RepsLabel
    End Function
    ''' <summary>
    ''' DataKeyLabel is also reached as GetUserWorkoutNameLabel, so text set through either name
    ''' replaces what the other shows.
    ''' </summary>
    Friend Function GetDataKeyLabel() As System.Windows.Forms.Label
        Return DataKeyLabel
    End Function
    ''' <summary>
    ''' GetProgramTypeLabel and GetLastLoginLabel both return ProgramTypeLabel. Setting a last-login
    ''' text overwrites the program type shown, and the other way round, so the last writer wins.
    ''' </summary>
    Friend Function GetProgramTypeLabel() As System.Windows.Forms.Label
        Return ProgramTypeLabel
    End Function
    Friend Function GetLastLoginLabel() As System.Windows.Forms.Label
        Return ProgramTypeLabel
    End Function
    Friend Function GetAthleteIdLabel() As System.Windows.Forms.Label
        Return AthleteIdLabel
    End Function
    ''' <summary>
    ''' NotesLabel is shared with GetUserWorkoutDescriptionLabel, so a workout description written
    ''' there replaces any notes text, and the reverse.
    ''' </summary>
    Friend Function GetNotesLabel() As System.Windows.Forms.Label
        Return NotesLabel
    End Function
    ''' <summary>
    ''' WorkoutTitleLabel and WorkoutNotesLabel are separate from DataKeyLabel and NotesLabel.
    ''' Writing a title or notes here leaves the user-workout name and description labels as they
    ''' were.
    ''' </summary>
    Friend Function GetWorkoutTitleLabel() As System.Windows.Forms.Label
        Return WorkoutTitleLabel
    End Function
    Friend Function GetLiveTimeLabel() As System.Windows.Forms.Label
        Return LiveTimeLabel
    End Function
    Friend Function GetWorkoutNotesLabel() As System.Windows.Forms.Label
        Return WorkoutNotesLabel
    End Function
    Friend Function GetLiveUnitLabel() As System.Windows.Forms.Label
        Return LiveUnitLabel
    End Function
    ''' <summary>
    ''' GetMainTabControl returns SecondaryTabs, not MainTabs, so the tab accessors of this class
    ''' reach two different tab controls.
    ''' </summary>
    Friend Function GetMainTabControl() As Infragistics.Win.UltraWinTabControl.UltraTabControl
        Return SecondaryTabs
    End Function
    ''' <summary>
    ''' LevelGauge is also the gauge demo's gaugeTarget1. Pointer values the demo sets appear on the
    ''' same gauge that GetLevelGauge returns.
    ''' </summary>
    Friend Function GetLevelGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return LevelGauge
    End Function
    ''' <summary>
    ''' GetGaugeContainer returns NeedleGauge, which is also gaugeTarget2.
    ''' </summary>
    Friend Function GetGaugeContainer() As Dundas.Gauges.WinControl.GaugeContainer
        Return NeedleGauge
    End Function
    ''' <summary>
    ''' GetSecondaryGauge returns PressureDial, a different gauge from the PressureGauge that
    ''' GetPressureGauge returns.
    ''' </summary>
    Friend Function GetSecondaryGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return PressureDial
    End Function
    Friend Function GetDialGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return DialGauge
    End Function
    ''' <summary>
    ''' GetDistanceGauge, GetDeviationGauge, GetLinearGauge, GetAlertGauge and the private
    ''' ComparisonGauge all return BarGauge. Scales, ranges and pointer values set for one use are
    ''' what the others show, so the last value written decides what the gauge displays.
    ''' </summary>
    Friend Function GetDistanceGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return BarGauge
    End Function
    Friend Function GetDeviationGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return BarGauge
    End Function
    Friend Function GetLinearGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return BarGauge
    End Function
    Friend Function GetAlertGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return BarGauge
    End Function
    ''' <summary>
    ''' Each gauge accessor from here on reaches a gauge of its own, but several names differ from
    ''' their fields. GetTimeGauge gives ClockGauge, GetBackupGauge gives GaugeSmall,
    ''' GetVoltageGauge gives SpeedGauge and GetCalorieGauge gives CompassGauge. GetFactorGauge
    ''' gives gaugeOne, GetOutputGauge gives gaugeTwo and GetKilojoulesGauge gives tertiaryGauge.
    ''' </summary>
    Friend Function GetTimeGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return ClockGauge
    End Function
    Friend Function GetTempGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return TempGauge
    End Function
    Friend Function GetPressureGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return PressureGauge
    End Function
    Friend Function GetBackupGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return GaugeSmall
    End Function
    Friend Function GetVoltageGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return SpeedGauge
    End Function
    Friend Function GetCalorieGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return CompassGauge
    End Function
    Friend Function GetFactorGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return gaugeOne
    End Function
    Friend Function GetOutputGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return gaugeTwo
    End Function
    Friend Function GetKilojoulesGauge() As Dundas.Gauges.WinControl.GaugeContainer
        Return tertiaryGauge
    End Function
    ''' <summary>
    ''' The three extra gauges are separate containers with one accessor each.
    ''' </summary>
    Friend Function GetExtraGauge1() As Dundas.Gauges.WinControl.GaugeContainer
        Return ExtraGauge1
    End Function
    Friend Function GetExtraGauge2() As Dundas.Gauges.WinControl.GaugeContainer
        Return ExtraGauge2
    End Function
    Friend Function GetExtraGauge3() As Dundas.Gauges.WinControl.GaugeContainer
        Return ExtraGauge3
    End Function
    ''' <summary>
    ''' LiveChart is distinct from MainChart, SecondaryChart, TertiaryChart, OverviewChart and
    ''' PreviewChart. Each chart accessor in this class returns a different TChart.
    ''' </summary>
    Friend Function GetLiveChart() As Steema.TeeChart.TChart
        Return LiveChart
    End Function
    ''' <summary>
    ''' SampleIntervalEditor is also the demo's numTarget1, so a value the demo writes there is the
    ''' value GetSampleIntervalEditor then reports.
    ''' </summary>
    Friend Function GetSampleIntervalEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SampleIntervalEditor
    End Function
    ''' <summary>
    ''' SampleCountEditor is also numTarget2 and is shared with the demo in the same way.
    ''' </summary>
    Friend Function GetSampleCountEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SampleCountEditor
    End Function
    ''' <summary>
    ''' GetPrimaryStepEditor, GetContinuousStepEditor and GetMaxSpeedPercentEditor share
    ''' PrimaryStepEditor. A value, range or format set for one of these uses applies to all three.
    ''' </summary>
    Friend Function GetPrimaryStepEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return PrimaryStepEditor
    End Function
    Friend Function GetContinuousStepEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return PrimaryStepEditor
    End Function
    Friend Function GetMaxSpeedPercentEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return PrimaryStepEditor
    End Function
    ''' <summary>
    ''' GetSecondaryStepEditor, GetQuickStepEditor and GetMinimumSpeedPercentEditor share
    ''' SecondaryStepEditor. A minimum speed percent and a quick step therefore cannot hold
    ''' different values at the same time.
    ''' </summary>
    Friend Function GetSecondaryStepEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SecondaryStepEditor
    End Function
    Friend Function GetQuickStepEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SecondaryStepEditor
    End Function
    Friend Function GetMinimumSpeedPercentEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SecondaryStepEditor
    End Function
    ''' <summary>
    ''' GetCancelButton gives CancelDialogButton and GetApplyButton gives OkButton. These are
    ''' standard Windows Forms buttons, unlike the UltraButton controls that GetStartButton,
    ''' GetButton1 and GetButton2 return.
    ''' </summary>
    Friend Function GetCancelButton() As System.Windows.Forms.Button
        Return CancelDialogButton
    End Function
    Friend Function GetApplyButton() As System.Windows.Forms.Button
        Return OkButton
    End Function
    ''' <summary>
    ''' GetResetButton returns a CheckBox, PauseCheck, and not a button. It is the same control as
    ''' GetPauseCheck and GetRunToggle, so reset, pause and run all read and set one Checked state.
    ''' </summary>
    Friend Function GetResetButton() As System.Windows.Forms.CheckBox
        Return PauseCheck
    End Function
    Friend Function GetPauseCheck() As System.Windows.Forms.CheckBox
        Return PauseCheck
    End Function
    Friend Function GetRunToggle() As System.Windows.Forms.CheckBox
        Return PauseCheck
    End Function
    Friend Function GetLogoPicture() As System.Windows.Forms.PictureBox
        Return LogoBox
    End Function
    ''' <summary>
    ''' GetAutoStartCheckBox and GetAutoStartToggle are one check box, AutoStartCheck.
    ''' </summary>
    Friend Function GetAutoStartCheckBox() As System.Windows.Forms.CheckBox
        Return AutoStartCheck
    End Function
    Friend Function GetAutoStartToggle() As System.Windows.Forms.CheckBox
        Return AutoStartCheck
    End Function
    ''' <summary>
    ''' GetManualCheckBox, a CheckBox, and GetManualModeToggle, an UltraCheckEditor, are two
    ''' distinct controls whose checked states are independent.
    ''' </summary>
    Friend Function GetManualCheckBox() As System.Windows.Forms.CheckBox
        Return ManualCheckBox
    End Function
    Friend Function GetManualModeToggle() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return ManualModeToggle
    End Function
    ''' <summary>
    ''' ModeToggle, MetricSpeedToggle and HoldCheck each have one accessor. ModeToggle is also a
    ''' different control from ModeCheck and ModeCombo.
    ''' </summary>
    Friend Function GetModeToggle() As System.Windows.Forms.CheckBox
        Return ModeToggle
    End Function
    Friend Function GetMetricSpeedToggle() As System.Windows.Forms.CheckBox
        Return MetricSpeedToggle
    End Function
    Friend Function GetHoldCheck() As System.Windows.Forms.CheckBox
        Return HoldCheck
    End Function
    ''' <summary>
    ''' GetSoundCheck returns EnableAlarmCheck, an UltraCheckEditor rather than a standard CheckBox.
    ''' </summary>
    Friend Function GetSoundCheck() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return EnableAlarmCheck
    End Function
    ''' <summary>
    ''' PreStartDialogCheckBox and AutoSaveCheckBox are separate check boxes with one accessor each.
    ''' </summary>
    Friend Function GetPreStartDialogCheckBox() As System.Windows.Forms.CheckBox
        Return PreStartDialogCheckBox
    End Function
    Friend Function GetAutoSaveCheckBox() As System.Windows.Forms.CheckBox
        Return AutoSaveCheckBox
    End Function
    ''' <summary>
    ''' Six Friend names return InvertCheck: GetIntervalCheck, GetReverseChartCheck,
    ''' GetExternalSessionsCheckBox, GetAllUsersCheckBox, GetShowTrackDataCheck and GetTmCheckBox,
    ''' and so does the private enableSpeedChange. They share one checked state, so ticking "all
    ''' users" through one name also reads as a reversed chart through another.
    ''' </summary>
    Friend Function GetIntervalCheck() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return InvertCheck
    End Function
    Friend Function GetReverseChartCheck() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return InvertCheck
    End Function
    Friend Function GetExternalSessionsCheckBox() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return InvertCheck
    End Function
    Friend Function GetAllUsersCheckBox() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return InvertCheck
    End Function
    Friend Function GetShowTrackDataCheck() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return InvertCheck
    End Function
    ''' <summary>
    ''' GetTmCheckBox returns InvertCheck, while GetTmCheck returns the separate TmCheck. The two
    ''' similar names reach different controls of different types.
    ''' </summary>
    Friend Function GetTmCheckBox() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return InvertCheck
    End Function
    ''' <summary>
    ''' OptionsGroup is reached only through GetOptionsPanel, and it is a GroupBox rather than a
    ''' Panel.
    ''' </summary>
    Friend Function GetOptionsPanel() As System.Windows.Forms.GroupBox
        Return OptionsGroup
    End Function
    Friend Function GetModeCheck() As System.Windows.Forms.CheckBox
        Return ModeCheck
    End Function
    ''' <summary>
    ''' GetTmCheck, GetDynamicModeCheckBox, GetManualInclineToggle and GetFeedbackToggle all return
    ''' TmCheck, so these four options are one Checked value.
    ''' </summary>
    Friend Function GetTmCheck() As System.Windows.Forms.CheckBox
        Return TmCheck
    End Function
    Friend Function GetDynamicModeCheckBox() As System.Windows.Forms.CheckBox
        Return TmCheck
    End Function
    Friend Function GetManualInclineToggle() As System.Windows.Forms.CheckBox
        Return TmCheck
    End Function
    Friend Function GetFeedbackToggle() As System.Windows.Forms.CheckBox
        Return TmCheck
    End Function
    ''' <summary>
    ''' The first and second option check boxes and the two tab option check boxes are four separate
    ''' controls.
    ''' </summary>
    Friend Function GetFirstOptionCheckBox() As System.Windows.Forms.CheckBox
        Return FirstOptionCheckBox
    End Function
    Friend Function GetSecondOptionCheckBox() As System.Windows.Forms.CheckBox
        Return SecondOptionCheckBox
    End Function
    Friend Function GetTabOptionCheckBox1() As System.Windows.Forms.CheckBox
        Return TabOptionCheckBox1
    End Function
    Friend Function GetTabOptionCheckBox2() As System.Windows.Forms.CheckBox
        Return TabOptionCheckBox2
    End Function
    ''' <summary>
    ''' WeightEditor answers to GetWeightEditor, GetUserWeightEditor, GetNumericEditor4,
    ''' GetPositionEditor and the private txtBodyWeight. A position written through
    ''' GetPositionEditor replaces the weight shown, and range limits set for one use bound the
    ''' others.
    ''' </summary>
    Friend Function GetWeightEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return WeightEditor
    End Function
    Friend Function GetUserWeightEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return WeightEditor
    End Function
    Friend Function GetNumericEditor4() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return WeightEditor
    End Function
    Friend Function GetPositionEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return WeightEditor
    End Function
    ''' <summary>
    ''' GetUnitsGroup and GetOptionSet return the same group box, UnitsGroup.
    ''' </summary>
    Friend Function GetUnitsGroup() As System.Windows.Forms.GroupBox
        Return UnitsGroup
    End Function
    Friend Function GetOptionSet() As System.Windows.Forms.GroupBox
        Return UnitsGroup
    End Function
    Friend Function GetEnglishUnitsOption() As System.Windows.Forms.RadioButton
        Return EnglishUnitsOption
    End Function
    ''' <summary>
    ''' SpeedStringEditor is a text editor, so its value comes back as text and must be parsed
    ''' before it is used as a number.
    ''' </summary>
    Friend Function GetSpeedStringEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return SpeedStringEditor
    End Function
    Friend Function GetUserSearchPicture() As System.Windows.Forms.PictureBox
        Return UserSearchPicture
    End Function
    ''' <summary>
    ''' GetUserSearchEditor and GetUserSearchTextBox return two different text editors,
    ''' UserSearchEditor and UserSearchTextBox.
    ''' </summary>
    Friend Function GetUserSearchEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return UserSearchEditor
    End Function
    Friend Function GetUserSearchTextBox() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return UserSearchTextBox
    End Function
    ''' <summary>
    ''' KeyboardInputBox is a standard TextBox, unlike the Ultra text editors around it.
    ''' </summary>
    Friend Function GetKeyboardInputBox() As System.Windows.Forms.TextBox
        Return KeyboardInputBox
    End Function
    ''' <summary>
    ''' Several label accessors differ from their field names: GetTotalDistanceLabel gives
    ''' TotalLabel, GetAuxFooterLabel gives FooterLabel, GetAxisLabel gives AxisUnitLabel,
    ''' GetSecondLabel gives TimeLabel, GetGaugeLabel gives DialLabel and GetPeakForceLabel gives
    ''' PeakLabel.
    ''' </summary>
    Friend Function GetStatusLabel() As System.Windows.Forms.Label
        Return StatusLabel
    End Function
    Friend Function GetDistanceLabel() As System.Windows.Forms.Label
        Return DistanceLabel
    End Function
    Friend Function GetPowerLabel() As System.Windows.Forms.Label
        Return PowerLabel
    End Function
    Friend Function GetTempLabel() As System.Windows.Forms.Label
        Return TempLabel
    End Function
    Friend Function GetTotalDistanceLabel() As System.Windows.Forms.Label
        Return TotalLabel
    End Function
    Friend Function GetAuxFooterLabel() As System.Windows.Forms.Label
        Return FooterLabel
    End Function
    Friend Function GetAxisLabel() As System.Windows.Forms.Label
        Return AxisUnitLabel
    End Function
    Friend Function GetSecondLabel() As System.Windows.Forms.Label
        Return TimeLabel
    End Function
    Friend Function GetGaugeLabel() As System.Windows.Forms.Label
        Return DialLabel
    End Function
    Friend Function GetPeakForceLabel() As System.Windows.Forms.Label
        Return PeakLabel
    End Function
    ''' <summary>
    ''' GetFirstCheckBox and GetJogCheckBox both return checkMinutes.
    ''' </summary>
    Friend Function GetFirstCheckBox() As System.Windows.Forms.CheckBox
        Return checkMinutes
    End Function
    Friend Function GetJogCheckBox() As System.Windows.Forms.CheckBox
        Return checkMinutes
    End Function
    ''' <summary>
    ''' FromPicker is reached as GetDatePicker, GetJogEditor and the private TimeMinutes. It is a
    ''' DateTimePicker, so its value is a DateTime and not a number.
    ''' </summary>
    Friend Function GetDatePicker() As System.Windows.Forms.DateTimePicker
        Return FromPicker
    End Function
    Friend Function GetJogEditor() As System.Windows.Forms.DateTimePicker
        Return FromPicker
    End Function
    ''' <summary>
    ''' checkWatts answers to GetSecondCheckBox and GetThresholdCheckBox. ThresholdEditor answers to
    ''' GetThresholdEditor and GetOutputLevelEditor.
    ''' </summary>
    Friend Function GetSecondCheckBox() As System.Windows.Forms.CheckBox
        Return checkWatts
    End Function
    Friend Function GetThresholdCheckBox() As System.Windows.Forms.CheckBox
        Return checkWatts
    End Function
    Friend Function GetThresholdEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return ThresholdEditor
    End Function
    Friend Function GetOutputLevelEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return ThresholdEditor
    End Function
    ''' <summary>
    ''' checkHR is reached as GetThirdCheckBox and GetTargetCheckBox, while TargetEditor has a
    ''' single accessor.
    ''' </summary>
    Friend Function GetThirdCheckBox() As System.Windows.Forms.CheckBox
        Return checkHR
    End Function
    Friend Function GetTargetCheckBox() As System.Windows.Forms.CheckBox
        Return checkHR
    End Function
    Friend Function GetTargetEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return TargetEditor
    End Function
    ''' <summary>
    ''' checkPulses answers to GetFourthCheckBox and GetPrevSpeedsCheckBox. HeartRateEditor answers
    ''' to GetOtherEditor and GetPrevSpeedEditor, so a previous speed written there replaces the
    ''' heart-rate value.
    ''' </summary>
    Friend Function GetFourthCheckBox() As System.Windows.Forms.CheckBox
        Return checkPulses
    End Function
    Friend Function GetPrevSpeedsCheckBox() As System.Windows.Forms.CheckBox
        Return checkPulses
    End Function
    Friend Function GetOtherEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return HeartRateEditor
    End Function
    Friend Function GetPrevSpeedEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return HeartRateEditor
    End Function
    ''' <summary>
    ''' The four entry editors are separate text editors with one accessor each.
    ''' </summary>
    Friend Function GetFirstEntryEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return FirstEntryEditor
    End Function
    Friend Function GetSecondEntryEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return SecondEntryEditor
    End Function
    Friend Function GetThirdEntryEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return ThirdEntryEditor
    End Function
    Friend Function GetFourthEntryEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return FourthEntryEditor
    End Function
    ''' <summary>
    ''' TargetHeartRateEditor is also the demo's numSampleSize. A sample size written there changes
    ''' the value GetTargetHeartRateEditor returns.
    ''' </summary>
    Friend Function GetTargetHeartRateEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return TargetHeartRateEditor
    End Function
    Friend Function GetWorkEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return WorkEditor
    End Function
    ''' <summary>
    ''' The speed, incline and work graph options are three separate radio buttons. If they sit in
    ''' one container, Windows Forms keeps at most one of them checked.
    ''' </summary>
    Friend Function GetSpeedGraphOption() As System.Windows.Forms.RadioButton
        Return SpeedGraphOption
    End Function
    Friend Function GetInclineGraphOption() As System.Windows.Forms.RadioButton
        Return InclineGraphOption
    End Function
    Friend Function GetWorkGraphOption() As System.Windows.Forms.RadioButton
        Return WorkGraphOption
    End Function
    ''' <summary>
    ''' The both, first and second pointer options are three more radio buttons, apart from the
    ''' graph options.
    ''' </summary>
    Friend Function GetBothPointersOption() As System.Windows.Forms.RadioButton
        Return BothPointersOption
    End Function
    Friend Function GetFirstPointerOption() As System.Windows.Forms.RadioButton
        Return FirstPointerOption
    End Function
    Friend Function GetSecondPointerOption() As System.Windows.Forms.RadioButton
        Return SecondPointerOption
    End Function
    ''' <summary>
    ''' GetStartButton returns RunButton, an UltraButton.
    ''' </summary>
    Friend Function GetStartButton() As Infragistics.Win.Misc.UltraButton
        Return RunButton
    End Function
    ''' <summary>
    ''' MinEditor and MaxEditor form one lower and upper pair, and MinScaleEditor and MaxScaleEditor
    ''' form a second, independent pair. Nothing here ties the limits of one pair to the other.
    ''' </summary>
    Friend Function GetLowerLimitEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return MinEditor
    End Function
    Friend Function GetUpperLimitEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return MaxEditor
    End Function
    Friend Function GetAltLowerLimitEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return MinScaleEditor
    End Function
    Friend Function GetAltUpperLimitEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return MaxScaleEditor
    End Function
    ''' <summary>
    ''' GetPrimaryChart2 returns OverviewChart and GetSecondaryChart2 returns PreviewChart. These
    ''' are not the MainChart and SecondaryChart that GetPrimaryChart and GetSecondaryChart return.
    ''' </summary>
    Friend Function GetPrimaryChart2() As Steema.TeeChart.TChart
        Return OverviewChart
    End Function
    ''' <summary>
    ''' AuxCaptionLabel has its own field. GetCaptionLabel, GetAuxValueLabel and GetTestLengthLabel,
    ''' however, all return partialWorkDone, so a test length written through one of them replaces a
    ''' caption or value written through another.
    ''' </summary>
    Friend Function GetAuxCaptionLabel() As System.Windows.Forms.Label
        Return AuxCaptionLabel
    End Function
    Friend Function GetCaptionLabel() As System.Windows.Forms.Label
        Return partialWorkDone
    End Function
    Friend Function GetAuxValueLabel() As System.Windows.Forms.Label
        Return partialWorkDone
    End Function
    Friend Function GetTestLengthLabel() As System.Windows.Forms.Label
        Return partialWorkDone
    End Function
    ''' <summary>
    ''' GetRepetitionLabel returns counterIndex.
    ''' </summary>
    Friend Function GetRepetitionLabel() As System.Windows.Forms.Label
        Return counterIndex
    End Function
    Friend Function GetHintLabel() As System.Windows.Forms.Label
        Return HintLabel
    End Function
    ''' <summary>
    ''' The two offset editors are XOffsetEditor and YOffsetEditor, each with its own value.
    ''' </summary>
    Friend Function GetOffsetEditor1() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return XOffsetEditor
    End Function
    Friend Function GetOffsetEditor2() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return YOffsetEditor
    End Function
    Friend Function GetSecondaryChart2() As Steema.TeeChart.TChart
        Return PreviewChart
    End Function
    ''' <summary>
    ''' NumericEditor1 has one accessor. GetButton1 returns AddButton and GetButton2 returns
    ''' SaveButton.
    ''' </summary>
    Friend Function GetNumericEditor1() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return NumericEditor1
    End Function
    Friend Function GetButton1() As Infragistics.Win.Misc.UltraButton
        Return AddButton
    End Function
    Friend Function GetButton2() As Infragistics.Win.Misc.UltraButton
        Return SaveButton
    End Function
    Friend Function GetFilterSpeedYes() As System.Windows.Forms.CheckBox
        Return FilterSpeedYes
    End Function
    ' The designer's time/distance option and its two editors: the distance-based program type
    ' (ProgramType), the chart axis (UpdateChartAxis) and the stage fields (chkToday, txtDesc,
    ' txtDate) all read the one check box and the same time and distance editors.
    Friend Function GetAverageSpeedCheckBox() As System.Windows.Forms.CheckBox
        Return CbxIntensHR
    End Function
    ''' <summary>
    ''' IntensityBase is also the private txtDate. StageTimeEditor is also FirstMaskedEditor and
    ''' txtDesc, and IntensityHR is reached only through the private SecondMaskedEditor and
    ''' nmbHours.
    ''' </summary>
    Friend Function GetAverageSpeedEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return IntensityBase
    End Function
    Friend Function GetMinimumTargetTimeEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return StageTimeEditor
    End Function
    Friend Function GetProgramTypeCheckBox() As System.Windows.Forms.CheckBox
        Return CbxIntensHR
    End Function
    ''' <summary>
    ''' GetWorkoutNameEditor and GetRouteWorkoutNameEditor return WorkoutNameEditor, so a route
    ''' workout name and a workout name share one text.
    ''' </summary>
    Friend Function GetWorkoutNameEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return WorkoutNameEditor
    End Function
    Friend Function GetRouteWorkoutNameEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return WorkoutNameEditor
    End Function
    ''' <summary>
    ''' TimeEditor and NumericEditor2 each have one accessor.
    ''' </summary>
    Friend Function GetTimeEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return TimeEditor
    End Function
    Friend Function GetNumericEditor2() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return NumericEditor2
    End Function
    ''' <summary>
    ''' DescriptionLabel and WorkoutNameLabel are also the private txtTechnique and txtComments.
    ''' Clearing either one through its private name empties what GetDescriptionLabel or
    ''' GetWorkoutNameLabel shows.
    ''' </summary>
    Friend Function GetDescriptionLabel() As System.Windows.Forms.Label
        Return DescriptionLabel
    End Function
    Friend Function GetWorkoutNameLabel() As System.Windows.Forms.Label
        Return WorkoutNameLabel
    End Function
    ''' <summary>
    ''' TotalTimeLabel, DurationLabel, IntervalLabel and ThresholdLabel are four separate labels.
    ''' </summary>
    Friend Function GetTotalTimeLabel() As System.Windows.Forms.Label
        Return TotalTimeLabel
    End Function
    ''' <summary>
    ''' GetUserWorkoutNameLabel and GetUserWorkoutDescriptionLabel reuse DataKeyLabel and NotesLabel
    ''' rather than having labels of their own.
    ''' </summary>
    Friend Function GetUserWorkoutNameLabel() As System.Windows.Forms.Label
        Return DataKeyLabel
    End Function
    Friend Function GetUserWorkoutDescriptionLabel() As System.Windows.Forms.Label
        Return NotesLabel
    End Function
    Friend Function GetDurationLabel() As System.Windows.Forms.Label
        Return DurationLabel
    End Function
    Friend Function GetIntervalLabel() As System.Windows.Forms.Label
        Return IntervalLabel
    End Function
    Friend Function GetThresholdLabel() As System.Windows.Forms.Label
        Return ThresholdLabel
    End Function
    ''' <summary>
    ''' GetPrimaryChart and GetSecondaryChart return MainChart and SecondaryChart, and GetChart
    ''' returns TertiaryChart.
    ''' </summary>
    Friend Function GetPrimaryChart() As Steema.TeeChart.TChart
        Return MainChart
    End Function
    Friend Function GetSecondaryChart() As Steema.TeeChart.TChart
        Return SecondaryChart
    End Function
    ''' <summary>
    ''' CheckBox1 to CheckBox9 are nine distinct check boxes with one accessor each.
    ''' </summary>
    Friend Function GetCheckBox1() As System.Windows.Forms.CheckBox
        Return CheckBox1
    End Function
    Friend Function GetCheckBox2() As System.Windows.Forms.CheckBox
        Return CheckBox2
    End Function
    Friend Function GetCheckBox3() As System.Windows.Forms.CheckBox
        Return CheckBox3
    End Function
    Friend Function GetCheckBox4() As System.Windows.Forms.CheckBox
        Return CheckBox4
    End Function
    Friend Function GetCheckBox5() As System.Windows.Forms.CheckBox
        Return CheckBox5
    End Function
    Friend Function GetCheckBox6() As System.Windows.Forms.CheckBox
        Return CheckBox6
    End Function
    Friend Function GetCheckBox7() As System.Windows.Forms.CheckBox
        Return CheckBox7
    End Function
    Friend Function GetCheckBox8() As System.Windows.Forms.CheckBox
        Return CheckBox8
    End Function
    Friend Function GetCheckBox9() As System.Windows.Forms.CheckBox
        Return CheckBox9
    End Function
    ''' <summary>
    ''' Label11, Label12, Label15 and Label16 each have one accessor.
    ''' </summary>
    Friend Function GetLabel11() As System.Windows.Forms.Label
        Return Label11
    End Function
    Friend Function GetLabel12() As System.Windows.Forms.Label
        Return Label12
    End Function
    Friend Function GetLabel15() As System.Windows.Forms.Label
        Return Label15
    End Function
    Friend Function GetLabel16() As System.Windows.Forms.Label
        Return Label16
    End Function
    Friend Function GetChart() As Steema.TeeChart.TChart
        Return TertiaryChart
    End Function
    Friend Function GetReportViewer() As Microsoft.Reporting.WinForms.ReportViewer
        Return ReportViewer
    End Function
    ''' <summary>
    ''' The seven Show…Check accessors return seven different check boxes, so each one can be ticked
    ''' independently of the rest.
    ''' </summary>
    Friend Function GetShowDistanceCheck() As System.Windows.Forms.CheckBox
        Return ShowDistanceCheck
    End Function
    Friend Function GetShowSpeedCheck() As System.Windows.Forms.CheckBox
        Return ShowSpeedCheck
    End Function
    Friend Function GetShowElevationCheck() As System.Windows.Forms.CheckBox
        Return ShowElevationCheck
    End Function
    Friend Function GetShowHeartRateCheck() As System.Windows.Forms.CheckBox
        Return ShowHeartRateCheck
    End Function
    Friend Function GetShowPaceCheck() As System.Windows.Forms.CheckBox
        Return ShowPaceCheck
    End Function
    Friend Function GetShowMetsCheck() As System.Windows.Forms.CheckBox
        Return ShowMetsCheck
    End Function
    Friend Function GetShowWorkCheck() As System.Windows.Forms.CheckBox
        Return ShowWorkCheck
    End Function
    ''' <summary>
    ''' GetSplitsCheckEditor returns a standard CheckBox, and GetSplitIntervalEditor returns
    ''' IntervalEditor.
    ''' </summary>
    Friend Function GetSplitsCheckEditor() As System.Windows.Forms.CheckBox
        Return SplitsCheckEditor
    End Function
    Friend Function GetSplitIntervalEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return IntervalEditor
    End Function
    ''' <summary>
    ''' GetTitleLabel2 returns TitleLabel.
    ''' </summary>
    Friend Function GetTitleLabel2() As System.Windows.Forms.Label
        Return TitleLabel
    End Function
    ''' <summary>
    ''' DisplayCheckBox1 answers to GetDisplayCheckBox1, GetAutoConnectCheck and GetHRTickerOption.
    ''' Turning on auto-connect therefore also reads as the heart-rate ticker being on.
    ''' </summary>
    Friend Function GetDisplayCheckBox1() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox1
    End Function
    Friend Function GetAutoConnectCheck() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox1
    End Function
    Friend Function GetHRTickerOption() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox1
    End Function
    ''' <summary>
    ''' DisplayCheckBox2 is shared in the same way by GetDisplayCheckBox2, GetAutoCloseCheck and
    ''' GetRRTickerOption.
    ''' </summary>
    Friend Function GetDisplayCheckBox2() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox2
    End Function
    Friend Function GetAutoCloseCheck() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox2
    End Function
    Friend Function GetRRTickerOption() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox2
    End Function
    ''' <summary>
    ''' GetDisplayCheckBox3 returns ShowNodeCheck, as do GetShowNodeCheck, GetCorrectIdRefCheck,
    ''' GetShowSpeedOption and GetShowTrainerCheck. These five options hold one Checked value.
    ''' </summary>
    Friend Function GetShowNodeCheck() As System.Windows.Forms.CheckBox
        Return ShowNodeCheck
    End Function
    Friend Function GetDisplayCheckBox3() As System.Windows.Forms.CheckBox
        Return ShowNodeCheck
    End Function
    Friend Function GetCorrectIdRefCheck() As System.Windows.Forms.CheckBox
        Return ShowNodeCheck
    End Function
    Friend Function GetShowSpeedOption() As System.Windows.Forms.CheckBox
        Return ShowNodeCheck
    End Function
    Friend Function GetShowTrainerCheck() As System.Windows.Forms.CheckBox
        Return ShowNodeCheck
    End Function
    ''' <summary>
    ''' DisplayCheckBox4 serves GetDisplayCheckBox4, GetCorrectStatusCheck and GetAverageHROption.
    ''' </summary>
    Friend Function GetDisplayCheckBox4() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox4
    End Function
    Friend Function GetCorrectStatusCheck() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox4
    End Function
    Friend Function GetAverageHROption() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox4
    End Function
    ''' <summary>
    ''' DisplayCheckBox5 serves GetDisplayCheckBox5, GetMarkReviewsCheck and GetAutoPauseOption.
    ''' </summary>
    Friend Function GetDisplayCheckBox5() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox5
    End Function
    Friend Function GetMarkReviewsCheck() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox5
    End Function
    Friend Function GetAutoPauseOption() As System.Windows.Forms.CheckBox
        Return DisplayCheckBox5
    End Function
    ''' <summary>
    ''' Each of SeriesCheckBox1 to SeriesCheckBox8 has three names with the same number:
    ''' GetSeriesCheckBoxN, GetOptionCheckN and GetOutputCheckN. For example, GetOptionCheck3 and
    ''' GetOutputCheck3 both return SeriesCheckBox3, but GetOptionCheck3 and GetOptionCheck4 are
    ''' different controls.
    ''' </summary>
    Friend Function GetSeriesCheckBox1() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox1
    End Function
    Friend Function GetOptionCheck1() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox1
    End Function
    Friend Function GetOutputCheck1() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox1
    End Function
    Friend Function GetSeriesCheckBox2() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox2
    End Function
    Friend Function GetOptionCheck2() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox2
    End Function
    Friend Function GetOutputCheck2() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox2
    End Function
    Friend Function GetSeriesCheckBox3() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox3
    End Function
    Friend Function GetOptionCheck3() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox3
    End Function
    Friend Function GetOutputCheck3() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox3
    End Function
    Friend Function GetSeriesCheckBox4() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox4
    End Function
    Friend Function GetOptionCheck4() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox4
    End Function
    Friend Function GetOutputCheck4() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox4
    End Function
    Friend Function GetSeriesCheckBox5() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox5
    End Function
    Friend Function GetOptionCheck5() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox5
    End Function
    Friend Function GetOutputCheck5() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox5
    End Function
    Friend Function GetSeriesCheckBox6() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox6
    End Function
    Friend Function GetOptionCheck6() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox6
    End Function
    Friend Function GetOutputCheck6() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox6
    End Function
    Friend Function GetSeriesCheckBox7() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox7
    End Function
    Friend Function GetOptionCheck7() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox7
    End Function
    Friend Function GetOutputCheck7() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox7
    End Function
    Friend Function GetSeriesCheckBox8() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox8
    End Function
    Friend Function GetOptionCheck8() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox8
    End Function
    Friend Function GetOutputCheck8() As System.Windows.Forms.CheckBox
        Return SeriesCheckBox8
    End Function
    ''' <summary>
    ''' HeaderEditor is returned by GetHeaderEditor, GetTaskGeneratorLogEditor, GetTitleEditor,
    ''' GetCaptionEditor and the private DistanceFileName. Text written for any one of these uses
    ''' replaces the text of the others.
    ''' </summary>
    Friend Function GetHeaderEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return HeaderEditor
    End Function
    Friend Function GetTaskGeneratorLogEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return HeaderEditor
    End Function
    Friend Function GetTitleEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return HeaderEditor
    End Function
    Friend Function GetCaptionEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return HeaderEditor
    End Function
    ''' <summary>
    ''' TextEditor1 and FileNameEditor are separate editors, and the private DistanceFileName
    ''' returns HeaderEditor, not FileNameEditor.
    ''' </summary>
    Friend Function GetTextEditor1() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return TextEditor1
    End Function
    Friend Function GetFileNameEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return FileNameEditor
    End Function
    ''' <summary>
    ''' FormatCombo answers to GetLogModeCombo, GetStyleCombo, GetStyleComboEditor and
    ''' GetCounterCombo. It has one item list and one selection, so items added for one use appear
    ''' for the others too.
    ''' </summary>
    Friend Function GetLogModeCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return FormatCombo
    End Function
    Friend Function GetStyleCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return FormatCombo
    End Function
    Friend Function GetStyleComboEditor() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return FormatCombo
    End Function
    Friend Function GetCounterCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return FormatCombo
    End Function
    ''' <summary>
    ''' UnitCombo is shared in the same way by GetUnitCombo, GetLogCountCombo, GetUnitsComboBox and
    ''' GetMailCounterCombo.
    ''' </summary>
    Friend Function GetUnitCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitCombo
    End Function
    Friend Function GetLogCountCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitCombo
    End Function
    Friend Function GetUnitsComboBox() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitCombo
    End Function
    Friend Function GetMailCounterCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitCombo
    End Function
    ''' <summary>
    ''' ProfileDurationEditor is also GetAddUpToEditor, and HRDurationEditor is also
    ''' GetComputerDelayEditor. Each of these pairs holds one value.
    ''' </summary>
    Friend Function GetProfileDurationEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return ProfileDurationEditor
    End Function
    Friend Function GetAddUpToEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return ProfileDurationEditor
    End Function
    Friend Function GetHRDurationEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return HRDurationEditor
    End Function
    Friend Function GetComputerDelayEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return HRDurationEditor
    End Function
    ''' <summary>
    ''' LayoutCheckEditor, a standard CheckBox, answers to GetLayoutCheckEditor,
    ''' GetCreateManualEntryCheck and GetUserPreferencesCheckBox.
    ''' </summary>
    Friend Function GetLayoutCheckEditor() As System.Windows.Forms.CheckBox
        Return LayoutCheckEditor
    End Function
    Friend Function GetCreateManualEntryCheck() As System.Windows.Forms.CheckBox
        Return LayoutCheckEditor
    End Function
    Friend Function GetUserPreferencesCheckBox() As System.Windows.Forms.CheckBox
        Return LayoutCheckEditor
    End Function
    ''' <summary>
    ''' SeriesCountEditor has one accessor. GetPresetCombo returns ProfileCombo, and GetModeCombo
    ''' returns ModeCombo.
    ''' </summary>
    Friend Function GetSeriesCountEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SeriesCountEditor
    End Function
    Friend Function GetPresetCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ProfileCombo
    End Function
    Friend Function GetModeCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ModeCombo
    End Function
    ''' <summary>
    ''' UnitSelector is returned by GetUnitSelector, GetWorkoutColorEditor, GetSpeedUnitsCombo and
    ''' GetCaption4Editor. A speed unit chosen there is the same selection the workout-colour and
    ''' caption names see.
    ''' </summary>
    Friend Function GetUnitSelector() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitSelector
    End Function
    Friend Function GetWorkoutColorEditor() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitSelector
    End Function
    ''' <summary>
    ''' The unit combos and caption editors pair up by slot. ComboFirst serves distance and
    ''' Caption1, ComboSecond serves pace and Caption2, and ComboThird serves vertical distance and
    ''' Caption3. UnitSelector fills the fourth slot for speed and Caption4, and ComboFifth serves
    ''' work and Caption5.
    ''' </summary>
    Friend Function GetDistanceUnitsCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboFirst
    End Function
    Friend Function GetPaceUnitsCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboSecond
    End Function
    Friend Function GetVertDistUnitsCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboThird
    End Function
    Friend Function GetSpeedUnitsCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitSelector
    End Function
    Friend Function GetWorkUnitsCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboFifth
    End Function
    Friend Function GetCaption1Editor() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboFirst
    End Function
    Friend Function GetCaption2Editor() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboSecond
    End Function
    Friend Function GetCaption3Editor() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboThird
    End Function
    Friend Function GetCaption4Editor() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return UnitSelector
    End Function
    Friend Function GetCaption5Editor() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComboFifth
    End Function
    ''' <summary>
    ''' NumericEditor3 has one accessor. The three range editors are separate, and GetRangeEditor1
    ''' returns RangeEditor, whose field name has no number.
    ''' </summary>
    Friend Function GetNumericEditor3() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return NumericEditor3
    End Function
    Friend Function GetRangeEditor1() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return RangeEditor
    End Function
    Friend Function GetRangeEditor2() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return RangeEditor2
    End Function
    Friend Function GetRangeEditor3() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return RangeEditor3
    End Function
    ''' <summary>
    ''' ShowGaugeCheck and ShowTmCheck are separate check boxes.
    ''' </summary>
    Friend Function GetShowGaugeCheck() As System.Windows.Forms.CheckBox
        Return ShowGaugeCheck
    End Function
    Friend Function GetShowTmCheck() As System.Windows.Forms.CheckBox
        Return ShowTmCheck
    End Function
    ''' <summary>
    ''' GetComPortCombo and GetPortCombo return ComPortCombo, an UltraComboEditor.
    ''' GetDeviceComPortCombo returns DeviceCombo, a standard ComboBox, so the two port lists are
    ''' separate controls with separate selections.
    ''' </summary>
    Friend Function GetComPortCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComPortCombo
    End Function
    Friend Function GetPortCombo() As Infragistics.Win.UltraWinEditors.UltraComboEditor
        Return ComPortCombo
    End Function
    Friend Function GetDeviceComPortCombo() As System.Windows.Forms.ComboBox
        Return DeviceCombo
    End Function
    ''' <summary>
    ''' GetDatasetSource returns the TrainerDataSet instance, typed as
    ''' PerformanceTrainerProDBDataSet.
    ''' </summary>
    Friend Function GetDatasetSource() As PerformanceTrainerProDBDataSet
        Return TrainerDataSet
    End Function
    ''' <summary>
    ''' GetDeviceProfile returns UsersAdapter, typed as OleDbTableAdapter.
    ''' </summary>
    Friend Function GetDeviceProfile() As OleDbTableAdapter
        Return UsersAdapter
    End Function
    ''' <summary>
    ''' Seven names give ResultsAdapter: GetSessionsSource, GetSessionsAdapter,
    ''' GetResultsTableAdapter, GetRouteList, GetNameLookup, GetProgramRepository and the private
    ''' ResultsTableAdapter. It is one adapter object, so any property changed through one name
    ''' applies to all of them.
    ''' </summary>
    Friend Function GetSessionsSource() As RecordTableAdapter3
        Return ResultsAdapter
    End Function
    Friend Function GetSessionsAdapter() As RecordTableAdapter3
        Return ResultsAdapter
    End Function
    Friend Function GetResultsTableAdapter() As RecordTableAdapter3
        Return ResultsAdapter
    End Function
    Friend Function GetRouteList() As RecordTableAdapter3
        Return ResultsAdapter
    End Function
    Friend Function GetNameLookup() As RecordTableAdapter3
        Return ResultsAdapter
    End Function
    Friend Function GetProgramRepository() As RecordTableAdapter3
        Return ResultsAdapter
    End Function
    ''' <summary>
    ''' GetReadingSource returns UserWorkoutsAdapter, an ItemsTableAdapter, and GetThresholdSource
    ''' returns ReadingsAdapter, a RecordTableAdapter2.
    ''' </summary>
    Friend Function GetReadingSource() As ItemsTableAdapter
        Return UserWorkoutsAdapter
    End Function
    Friend Function GetThresholdSource() As RecordTableAdapter2
        Return ReadingsAdapter
    End Function
    ''' <summary>
    ''' WorkoutsAdapter is returned by GetWorkoutsAdapter, GetWorkoutList, GetSettingsAdapter,
    ''' GetWorkoutRepository and the private SettingsTableAdapter.
    ''' </summary>
    Friend Function GetWorkoutsAdapter() As RecordTableAdapter4
        Return WorkoutsAdapter
    End Function
    Friend Function GetWorkoutList() As RecordTableAdapter4
        Return WorkoutsAdapter
    End Function
    Friend Function GetSettingsAdapter() As RecordTableAdapter4
        Return WorkoutsAdapter
    End Function
    Friend Function GetWorkoutRepository() As RecordTableAdapter4
        Return WorkoutsAdapter
    End Function
    ''' <summary>
    ''' GetChannelSettingsSource returns ReportsAdapter and GetAlarmSource returns StagesAdapter.
    ''' RecordTableAdapter and RecordTableAdapter2 to 5 are five different types, so none of these
    ''' accessors can stand in for another.
    ''' </summary>
    Friend Function GetChannelSettingsSource() As RecordTableAdapter5
        Return ReportsAdapter
    End Function
    Friend Function GetAlarmSource() As RecordTableAdapter
        Return StagesAdapter
    End Function
    ''' <summary>
    ''' UsersSource, SessionSource, ResultsSource, ReportsSource and EntriesSource each have one
    ''' accessor. WorkoutsSource and UserWorkoutsSource each have two.
    ''' </summary>
    Friend Function GetUsersBindingSource() As System.Windows.Forms.BindingSource
        Return UsersSource
    End Function
    Friend Function GetScanSource() As System.Windows.Forms.BindingSource
        Return SessionSource
    End Function
    ''' <summary>
    ''' A BindingSource keeps one Position, so GetWorkoutsBindingSource and
    ''' GetWorkoutPropertiesGroup always agree on the current workout row.
    ''' </summary>
    Friend Function GetWorkoutsBindingSource() As System.Windows.Forms.BindingSource
        Return WorkoutsSource
    End Function
    Friend Function GetWorkoutPropertiesGroup() As System.Windows.Forms.BindingSource
        Return WorkoutsSource
    End Function
    ''' <summary>
    ''' GetProgramBindingSource and GetUsersProgramsBindingSource share UserWorkoutsSource, and with
    ''' it its current row and Filter.
    ''' </summary>
    Friend Function GetProgramBindingSource() As System.Windows.Forms.BindingSource
        Return UserWorkoutsSource
    End Function
    Friend Function GetUsersProgramsBindingSource() As System.Windows.Forms.BindingSource
        Return UserWorkoutsSource
    End Function
    Friend Function GetChannelSource() As System.Windows.Forms.BindingSource
        Return ResultsSource
    End Function
    Friend Function GetSettingsSource() As System.Windows.Forms.BindingSource
        Return ReportsSource
    End Function
    Friend Function GetRecordSource() As System.Windows.Forms.BindingSource
        Return EntriesSource
    End Function
    ''' <summary>
    ''' GetBackgroundWorker returns PollWorker.
    ''' </summary>
    Friend Function GetBackgroundWorker() As System.ComponentModel.BackgroundWorker
        Return PollWorker
    End Function
    ''' <summary>
    ''' GetControlWorker and GetSecondBackgroundWorker both return WatchdogWorker. A
    ''' BackgroundWorker throws InvalidOperationException from RunWorkerAsync while IsBusy, so
    ''' starting it through one name while it runs under the other fails.
    ''' </summary>
    Friend Function GetControlWorker() As System.ComponentModel.BackgroundWorker
        Return WatchdogWorker
    End Function
    Friend Function GetSecondBackgroundWorker() As System.ComponentModel.BackgroundWorker
        Return WatchdogWorker
    End Function
    ''' <summary>
    ''' GetDeleteWorker returns CleanupWorker, while the private DeleteWorker returns RedrawWorker.
    ''' The two "Delete" names reach different workers.
    ''' </summary>
    Friend Function GetDeleteWorker() As System.ComponentModel.BackgroundWorker
        Return CleanupWorker
    End Function
    ''' <summary>
    ''' SaveWorker and ExportWorker each have one accessor.
    ''' </summary>
    Friend Function GetSaveWorker() As System.ComponentModel.BackgroundWorker
        Return SaveWorker
    End Function
    Friend Function GetExportWorker() As System.ComponentModel.BackgroundWorker
        Return ExportWorker
    End Function
    ''' <summary>
    ''' GetKeyboardInputWorker returns ImportWorker, GetAnalysisWorker returns CalcWorker and
    ''' GetReportWorker returns ResultsWorker.
    ''' </summary>
    Friend Function GetKeyboardInputWorker() As System.ComponentModel.BackgroundWorker
        Return ImportWorker
    End Function
    Friend Function GetAnalysisWorker() As System.ComponentModel.BackgroundWorker
        Return CalcWorker
    End Function
    Friend Function GetReportWorker() As System.ComponentModel.BackgroundWorker
        Return ResultsWorker
    End Function
    ''' <summary>
    ''' These are System.Timers.Timer objects. Their Elapsed event runs on a thread-pool thread
    ''' unless SynchronizingObject is set, so a handler that touches controls has to marshal the
    ''' work to the UI thread.
    ''' </summary>
    Friend Function GetPollTimer() As System.Timers.Timer
        Return PollTimer
    End Function
    ''' <summary>
    ''' GetExportTimer returns WatchdogTimer.
    ''' </summary>
    Friend Function GetExportTimer() As System.Timers.Timer
        Return WatchdogTimer
    End Function
    ''' <summary>
    ''' refreshTimer is also the demo's TimerAutoChange, so an Enabled or Interval value the demo
    ''' changes applies to what GetRefreshTimer returns. GetRefreshTimer2 returns the separate
    ''' SampleTimer.
    ''' </summary>
    Friend Function GetRefreshTimer() As System.Timers.Timer
        Return refreshTimer
    End Function
    Friend Function GetRefreshTimer2() As System.Timers.Timer
        Return SampleTimer
    End Function

    ' Names the older pieces use for the same controls.
    Private Function ComparisonGauge() As Dundas.Gauges.WinControl.GaugeContainer
        ' These private names are callable only inside MainForm's partial parts. Because Visual
        ' Basic lets a parameterless function be called without parentheses, a use such as
        ' txtDesc.Text reads like a field access, but it calls the function and returns the
        ' control it names.
        Return BarGauge
    End Function
    Private Function enableSpeedChange() As Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Return InvertCheck
    End Function
    ''' <summary>
    ''' TimeMinutes is FromPicker, so it yields a DateTime and not a count of minutes.
    ''' </summary>
    Private Function TimeMinutes() As System.Windows.Forms.DateTimePicker
        Return FromPicker
    End Function
    ''' <summary>
    ''' DistanceFileName returns HeaderEditor, so a file name written here overwrites a header,
    ''' title or caption set through the Friend names.
    ''' </summary>
    Private Function DistanceFileName() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return HeaderEditor
    End Function
    Private Function FirstMaskedEditor() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return StageTimeEditor
    End Function
    ''' <summary>
    ''' SecondMaskedEditor and nmbHours are the only routes to IntensityHR.
    ''' </summary>
    Private Function SecondMaskedEditor() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return IntensityHR
    End Function
    Private Function txtDesc() As Infragistics.Win.UltraWinEditors.UltraTextEditor
        Return StageTimeEditor
    End Function
    Private Function nmbHours() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return IntensityHR
    End Function
    ''' <summary>
    ''' txtDate returns IntensityBase, a numeric editor, so its value is a number and not a date.
    ''' </summary>
    Private Function txtDate() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return IntensityBase
    End Function
    ''' <summary>
    ''' chkToday is CbxIntensHR, the same check box that GetAverageSpeedCheckBox and
    ''' GetProgramTypeCheckBox return.
    ''' </summary>
    Private Function chkToday() As System.Windows.Forms.CheckBox
        Return CbxIntensHR
    End Function
    ' The designer's loaded workout name and description, which New clears.
    Private Function txtComments() As System.Windows.Forms.Label
        Return WorkoutNameLabel
    End Function
    Private Function txtTechnique() As System.Windows.Forms.Label
        Return DescriptionLabel
    End Function
    Private Function txtBodyWeight() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return WeightEditor
    End Function
    ''' <summary>
    ''' LoadResultsWorker is the only accessor for LoadWorker.
    ''' </summary>
    Private Function LoadResultsWorker() As System.ComponentModel.BackgroundWorker
        Return LoadWorker
    End Function
    ''' <summary>
    ''' DeleteWorker returns RedrawWorker, not the CleanupWorker that GetDeleteWorker gives.
    ''' </summary>
    Private Function DeleteWorker() As System.ComponentModel.BackgroundWorker
        Return RedrawWorker
    End Function
    ''' <summary>
    ''' ResultsTableAdapter and SettingsTableAdapter return the same adapter objects as
    ''' GetResultsTableAdapter and GetSettingsAdapter.
    ''' </summary>
    Private Function ResultsTableAdapter() As RecordTableAdapter3
        Return ResultsAdapter
    End Function
    Private Function SettingsTableAdapter() As RecordTableAdapter4
        Return WorkoutsAdapter
    End Function

    ' Names the gauge demo uses for the main form's controls.
    Friend Function TimerAutoChange() As System.Timers.Timer
        Return refreshTimer
    End Function
    Friend Function numTarget1() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SampleIntervalEditor
    End Function
    Friend Function numTarget2() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return SampleCountEditor
    End Function
    Friend Function numSampleSize() As Infragistics.Win.UltraWinEditors.UltraNumericEditor
        Return TargetHeartRateEditor
    End Function
    Friend Function gaugeTarget1() As Dundas.Gauges.WinControl.GaugeContainer
        Return LevelGauge
    End Function
    Friend Function gaugeTarget2() As Dundas.Gauges.WinControl.GaugeContainer
        Return NeedleGauge
    End Function
    ''' <summary>
    ''' gaugeScanCount is the only accessor for HeartRateGauge.
    ''' </summary>
    Friend Function gaugeScanCount() As Dundas.Gauges.WinControl.GaugeContainer
        Return HeartRateGauge
    End Function

    ''' <summary>
    ''' DragListView is the only Public accessor here, so it is reachable from outside the assembly.
    ''' It returns DragList, typed as DragNDrop.DragAndDropListView.
    ''' </summary>
    Public Function DragListView() As DragNDrop.DragAndDropListView
        Return DragList
    End Function
End Class

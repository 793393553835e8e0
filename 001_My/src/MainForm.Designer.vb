Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents gaugeOne As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents gaugeTwo As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents dateLabelStart As System.Windows.Forms.Label
    Friend WithEvents dateLabelEnd As System.Windows.Forms.Label
    Friend WithEvents refreshEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents refreshTimer As System.Timers.Timer
    Public WithEvents tertiaryGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents actionButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents NavigationBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TertiaryExplorerBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents LiveStatusLabel As System.Windows.Forms.Label
    Friend WithEvents SetsLabel As System.Windows.Forms.Label
    Friend WithEvents LiveValueLabel As System.Windows.Forms.Label
    Friend WithEvents RepsLabel As System.Windows.Forms.Label
    Friend WithEvents DataKeyLabel As System.Windows.Forms.Label
    Friend WithEvents ProgramTypeLabel As System.Windows.Forms.Label
    Friend WithEvents AthleteIdLabel As System.Windows.Forms.Label
    Friend WithEvents WorkoutNameLabel As System.Windows.Forms.Label
    Friend WithEvents LiveTimeLabel As System.Windows.Forms.Label
    Friend WithEvents WorkoutNotesLabel As System.Windows.Forms.Label
    Friend WithEvents LiveUnitLabel As System.Windows.Forms.Label
    Friend WithEvents ExtraGauge1 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents ExtraGauge2 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents ExtraGauge3 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents HeartRateGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents SampleIntervalEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents SampleCountEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents PrimaryStepEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents SecondaryStepEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents PauseCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ManualCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ManualModeToggle As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ModeToggle As System.Windows.Forms.CheckBox
    Friend WithEvents MetricSpeedToggle As System.Windows.Forms.CheckBox
    Friend WithEvents HoldCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PreStartDialogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoSaveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ModeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TmCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FirstOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecondOptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TabOptionCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabOptionCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents WeightEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents UnitsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents EnglishUnitsOption As System.Windows.Forms.RadioButton
    Friend WithEvents SpeedStringEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UserSearchPicture As System.Windows.Forms.PictureBox
    Friend WithEvents UserSearchEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents UserSearchTextBox As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents KeyboardInputBox As System.Windows.Forms.TextBox
    Friend WithEvents DistanceLabel As System.Windows.Forms.Label
    Friend WithEvents PowerLabel As System.Windows.Forms.Label
    Friend WithEvents TempLabel As System.Windows.Forms.Label
    Friend WithEvents checkMinutes As System.Windows.Forms.CheckBox
    Friend WithEvents checkWatts As System.Windows.Forms.CheckBox
    Friend WithEvents checkHR As System.Windows.Forms.CheckBox
    Friend WithEvents TargetEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents checkPulses As System.Windows.Forms.CheckBox
    Friend WithEvents HeartRateEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents FirstEntryEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents SecondEntryEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ThirdEntryEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents FourthEntryEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TargetHeartRateEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents numMaxTarget1 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents numMaxTarget2 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents WorkEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents SpeedGraphOption As System.Windows.Forms.RadioButton
    Friend WithEvents InclineGraphOption As System.Windows.Forms.RadioButton
    Friend WithEvents WorkGraphOption As System.Windows.Forms.RadioButton
    Friend WithEvents BothPointersOption As System.Windows.Forms.RadioButton
    Friend WithEvents FirstPointerOption As System.Windows.Forms.RadioButton
    Friend WithEvents SecondPointerOption As System.Windows.Forms.RadioButton
    Friend WithEvents AuxCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents partialWorkDone As System.Windows.Forms.Label
    Friend WithEvents counterIndex As System.Windows.Forms.Label
    Friend WithEvents StageTimeEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents IntensityHR As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents NumericEditor1 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents IntensityBase As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents CbxIntensHR As System.Windows.Forms.CheckBox
    Friend WithEvents CbxQuickAdd As System.Windows.Forms.CheckBox
    Friend WithEvents FilterSpeedYes As System.Windows.Forms.CheckBox
    Friend WithEvents WorkoutNameEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TimeEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents NumericEditor2 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents WorkoutTitleLabel As System.Windows.Forms.Label
    Friend WithEvents TotalTimeLabel As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents SaveEntryButton As System.Windows.Forms.Button
    Friend WithEvents SaveReadingsButton As System.Windows.Forms.Button
    Friend WithEvents ShowDistanceCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowSpeedCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowElevationCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowHeartRateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowPaceCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowMetsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowWorkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SplitsCheckEditor As System.Windows.Forms.CheckBox
    Friend WithEvents DisplayCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents DisplayCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ShowNodeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DisplayCheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents DisplayCheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents HeaderEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents TextEditor1 As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents FileNameEditor As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents ProfileDurationEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents HRDurationEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LayoutCheckEditor As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCountEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ModeCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents UnitSelector As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents NumericEditor3 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents RangeEditor2 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents RangeEditor3 As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ShowGaugeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowTmCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ComPortCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ForwardCreepButton As System.Windows.Forms.Button
    Friend WithEvents ReverseCreepButton As System.Windows.Forms.Button
    Friend WithEvents RideTimer As System.Windows.Forms.Timer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.ToolbarsManager = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me._components)
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.NavPanel = New System.Windows.Forms.Panel()
        Me.Splitter = New System.Windows.Forms.Splitter()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.NavigationBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.MainTabs = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.PrintPreviewDialog = New System.Windows.Forms.PrintPreviewDialog()
        Me.CloseButton = New Infragistics.Win.Misc.UltraButton()
        Me.IconList = New System.Windows.Forms.ImageList()
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ImportDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.UsersTree = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.SecondaryExplorerBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.WorkoutsTree = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.PrimaryExplorerBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.TertiaryExplorerBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.HistoryBar = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.LiveStatusLabel = New System.Windows.Forms.Label()
        Me.SetsLabel = New System.Windows.Forms.Label()
        Me.LiveValueLabel = New System.Windows.Forms.Label()
        Me.RepsLabel = New System.Windows.Forms.Label()
        Me.DataKeyLabel = New System.Windows.Forms.Label()
        Me.ProgramTypeLabel = New System.Windows.Forms.Label()
        Me.AthleteIdLabel = New System.Windows.Forms.Label()
        Me.NotesLabel = New System.Windows.Forms.Label()
        Me.WorkoutNameLabel = New System.Windows.Forms.Label()
        Me.LiveTimeLabel = New System.Windows.Forms.Label()
        Me.WorkoutNotesLabel = New System.Windows.Forms.Label()
        Me.LiveUnitLabel = New System.Windows.Forms.Label()
        Me.SecondaryTabs = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.LevelGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.NeedleGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.PressureDial = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.DialGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.BarGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.ClockGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.TempGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.PressureGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.GaugeSmall = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.SpeedGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.CompassGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.gaugeOne = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.gaugeTwo = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.tertiaryGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.ExtraGauge1 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.ExtraGauge2 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.ExtraGauge3 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.HeartRateGauge = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.LiveChart = New Steema.TeeChart.TChart()
        Me.SampleIntervalEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.SampleCountEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.PrimaryStepEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.SecondaryStepEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.CancelDialogButton = New System.Windows.Forms.Button()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.ClearButton = New Infragistics.Win.Misc.UltraButton()
        Me.PauseCheck = New System.Windows.Forms.CheckBox()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.AutoStartCheck = New System.Windows.Forms.CheckBox()
        Me.ManualCheckBox = New System.Windows.Forms.CheckBox()
        Me.ManualModeToggle = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.ModeToggle = New System.Windows.Forms.CheckBox()
        Me.MetricSpeedToggle = New System.Windows.Forms.CheckBox()
        Me.HoldCheck = New System.Windows.Forms.CheckBox()
        Me.EnableAlarmCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.PreStartDialogCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoSaveCheckBox = New System.Windows.Forms.CheckBox()
        Me.InvertCheck = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.ModeCheck = New System.Windows.Forms.CheckBox()
        Me.TmCheck = New System.Windows.Forms.CheckBox()
        Me.FirstOptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.SecondOptionCheckBox = New System.Windows.Forms.CheckBox()
        Me.TabOptionCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TabOptionCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.WeightEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.UnitsGroup = New System.Windows.Forms.GroupBox()
        Me.EnglishUnitsOption = New System.Windows.Forms.RadioButton()
        Me.SpeedStringEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UserSearchPicture = New System.Windows.Forms.PictureBox()
        Me.UserSearchEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.UserSearchTextBox = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.KeyboardInputBox = New System.Windows.Forms.TextBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.DistanceLabel = New System.Windows.Forms.Label()
        Me.PowerLabel = New System.Windows.Forms.Label()
        Me.TempLabel = New System.Windows.Forms.Label()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.AxisUnitLabel = New System.Windows.Forms.Label()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.DialLabel = New System.Windows.Forms.Label()
        Me.PeakLabel = New System.Windows.Forms.Label()
        Me.checkMinutes = New System.Windows.Forms.CheckBox()
        Me.FromPicker = New System.Windows.Forms.DateTimePicker()
        Me.checkWatts = New System.Windows.Forms.CheckBox()
        Me.ThresholdEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.checkHR = New System.Windows.Forms.CheckBox()
        Me.TargetEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.checkPulses = New System.Windows.Forms.CheckBox()
        Me.HeartRateEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.FirstEntryEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.SecondEntryEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.ThirdEntryEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.FourthEntryEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TargetHeartRateEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.numMaxTarget1 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.numMaxTarget2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.WorkEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.SpeedGraphOption = New System.Windows.Forms.RadioButton()
        Me.InclineGraphOption = New System.Windows.Forms.RadioButton()
        Me.WorkGraphOption = New System.Windows.Forms.RadioButton()
        Me.BothPointersOption = New System.Windows.Forms.RadioButton()
        Me.FirstPointerOption = New System.Windows.Forms.RadioButton()
        Me.SecondPointerOption = New System.Windows.Forms.RadioButton()
        Me.RunButton = New Infragistics.Win.Misc.UltraButton()
        Me.MinEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.MaxEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.MinScaleEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.MaxScaleEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.OverviewChart = New Steema.TeeChart.TChart()
        Me.AuxCaptionLabel = New System.Windows.Forms.Label()
        Me.partialWorkDone = New System.Windows.Forms.Label()
        Me.counterIndex = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.XOffsetEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.YOffsetEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.DragList = New DragNDrop.DragAndDropListView()
        Me.PreviewChart = New Steema.TeeChart.TChart()
        Me.StageTimeEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.IntensityHR = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.NumericEditor1 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.IntensityBase = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.CbxIntensHR = New System.Windows.Forms.CheckBox()
        Me.CbxQuickAdd = New System.Windows.Forms.CheckBox()
        Me.AddButton = New Infragistics.Win.Misc.UltraButton()
        Me.SaveButton = New Infragistics.Win.Misc.UltraButton()
        Me.actionButton = New Infragistics.Win.Misc.UltraButton()
        Me.FilterSpeedYes = New System.Windows.Forms.CheckBox()
        Me.WorkoutNameEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TimeEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.NumericEditor2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.WorkoutTitleLabel = New System.Windows.Forms.Label()
        Me.TotalTimeLabel = New System.Windows.Forms.Label()
        Me.DurationLabel = New System.Windows.Forms.Label()
        Me.IntervalLabel = New System.Windows.Forms.Label()
        Me.ThresholdLabel = New System.Windows.Forms.Label()
        Me.MainChart = New Steema.TeeChart.TChart()
        Me.SecondaryChart = New Steema.TeeChart.TChart()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SaveEntryButton = New System.Windows.Forms.Button()
        Me.SaveReadingsButton = New System.Windows.Forms.Button()
        Me.TertiaryChart = New Steema.TeeChart.TChart()
        Me.ReportViewer = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.ShowDistanceCheck = New System.Windows.Forms.CheckBox()
        Me.ShowSpeedCheck = New System.Windows.Forms.CheckBox()
        Me.ShowElevationCheck = New System.Windows.Forms.CheckBox()
        Me.ShowHeartRateCheck = New System.Windows.Forms.CheckBox()
        Me.ShowPaceCheck = New System.Windows.Forms.CheckBox()
        Me.ShowMetsCheck = New System.Windows.Forms.CheckBox()
        Me.ShowWorkCheck = New System.Windows.Forms.CheckBox()
        Me.SplitsCheckEditor = New System.Windows.Forms.CheckBox()
        Me.IntervalEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.DisplayCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DisplayCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ShowNodeCheck = New System.Windows.Forms.CheckBox()
        Me.DisplayCheckBox4 = New System.Windows.Forms.CheckBox()
        Me.DisplayCheckBox5 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox2 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox3 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox4 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox5 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox6 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox7 = New System.Windows.Forms.CheckBox()
        Me.SeriesCheckBox8 = New System.Windows.Forms.CheckBox()
        Me.HeaderEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.TextEditor1 = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.FileNameEditor = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.FormatCombo = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UnitCombo = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ProfileDurationEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.HRDurationEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.LayoutCheckEditor = New System.Windows.Forms.CheckBox()
        Me.SeriesCountEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ProfileCombo = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ModeCombo = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.UnitSelector = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ComboFirst = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ComboSecond = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ComboThird = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ComboFourth = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.ComboFifth = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.NumericEditor3 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.RangeEditor = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.RangeEditor2 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.RangeEditor3 = New Infragistics.Win.UltraWinEditors.UltraNumericEditor()
        Me.ShowGaugeCheck = New System.Windows.Forms.CheckBox()
        Me.ShowTmCheck = New System.Windows.Forms.CheckBox()
        Me.ComPortCombo = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.DeviceCombo = New System.Windows.Forms.ComboBox()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.ForwardCreepButton = New System.Windows.Forms.Button()
        Me.ReverseCreepButton = New System.Windows.Forms.Button()
        Me.TrainerDataSet = New PerformanceTrainerProDBDataSet()
        Me.UsersAdapter = New OleDbTableAdapter()
        Me.ResultsAdapter = New RecordTableAdapter3()
        Me.UserWorkoutsAdapter = New ItemsTableAdapter()
        Me.ReadingsAdapter = New RecordTableAdapter2()
        Me.WorkoutsAdapter = New RecordTableAdapter4()
        Me.ReportsAdapter = New RecordTableAdapter5()
        Me.StagesAdapter = New RecordTableAdapter()
        Me.UsersSource = New System.Windows.Forms.BindingSource()
        Me.SessionSource = New System.Windows.Forms.BindingSource()
        Me.WorkoutsSource = New System.Windows.Forms.BindingSource()
        Me.UserWorkoutsSource = New System.Windows.Forms.BindingSource()
        Me.ResultsSource = New System.Windows.Forms.BindingSource()
        Me.ReportsSource = New System.Windows.Forms.BindingSource()
        Me.EntriesSource = New System.Windows.Forms.BindingSource()
        Me.PollWorker = New System.ComponentModel.BackgroundWorker()
        Me.WatchdogWorker = New System.ComponentModel.BackgroundWorker()
        Me.CleanupWorker = New System.ComponentModel.BackgroundWorker()
        Me.SaveWorker = New System.ComponentModel.BackgroundWorker()
        Me.ExportWorker = New System.ComponentModel.BackgroundWorker()
        Me.ImportWorker = New System.ComponentModel.BackgroundWorker()
        Me.CalcWorker = New System.ComponentModel.BackgroundWorker()
        Me.ResultsWorker = New System.ComponentModel.BackgroundWorker()
        Me.LoadWorker = New System.ComponentModel.BackgroundWorker()
        Me.RedrawWorker = New System.ComponentModel.BackgroundWorker()
        Me.PollTimer = New System.Timers.Timer()
        Me.WatchdogTimer = New System.Timers.Timer()
        Me.refreshTimer = New System.Timers.Timer()
        Me.SampleTimer = New System.Timers.Timer()
        Me.RideTimer = New System.Windows.Forms.Timer()
        Me.MainChartCursor = New Steema.TeeChart.Tools.CursorTool(Me.MainChart.Chart)
        Me.SecondaryChartCursor = New Steema.TeeChart.Tools.CursorTool(Me.SecondaryChart.Chart)
        Me.SeriesOne = New Steema.TeeChart.Styles.Line()
        Me.SeriesTwo = New Steema.TeeChart.Styles.Line()
        Me.SeriesThree = New Steema.TeeChart.Styles.Line()
        Me.SeriesFour = New Steema.TeeChart.Styles.Line()
        Me.SeriesFive = New Steema.TeeChart.Styles.Line()
        Me.SeriesSix = New Steema.TeeChart.Styles.Line()
        Me.SeriesSeven = New Steema.TeeChart.Styles.Line()
        Me.SeriesEight = New Steema.TeeChart.Styles.Line()
        Me.SeriesNine = New Steema.TeeChart.Styles.Line()
        Me.SeriesTen = New Steema.TeeChart.Styles.Line()
        Me.SeriesEleven = New Steema.TeeChart.Styles.Line()
        Me.SeriesTwelve = New Steema.TeeChart.Styles.Line()
        Me.SeriesThirteen = New Steema.TeeChart.Styles.Line()
        Me.SeriesFourteen = New Steema.TeeChart.Styles.Line()
        Me.MainSeriesOne = New Steema.TeeChart.Styles.Line()
        Me.MainSeriesTwo = New Steema.TeeChart.Styles.Line()
        Me.MainSeriesThree = New Steema.TeeChart.Styles.Line()
        Me.MainSeriesFour = New Steema.TeeChart.Styles.Line()
        Me.MainSeriesFive = New Steema.TeeChart.Styles.Line()
        Me.MainSeriesSix = New Steema.TeeChart.Styles.Line()
        Me.MainSeriesSeven = New Steema.TeeChart.Styles.Line()
        Me.LiveLineOne = New Steema.TeeChart.Styles.FastLine()
        Me.LiveLineTwo = New Steema.TeeChart.Styles.FastLine()
        Me.LiveLineThree = New Steema.TeeChart.Styles.FastLine()
        Me.LiveLineFour = New Steema.TeeChart.Styles.FastLine()
        Me.OverviewArea = New Steema.TeeChart.Styles.Area()
        Me.OverviewFastLine = New Steema.TeeChart.Styles.FastLine()
        Me.AreaSeries = New Steema.TeeChart.Styles.Area()
        Me.FastLineSeries = New Steema.TeeChart.Styles.FastLine()
        Me.NameColumn = New System.Windows.Forms.ColumnHeader()
        Me.ValueColumn = New System.Windows.Forms.ColumnHeader()
        Me.UnitColumn = New System.Windows.Forms.ColumnHeader()
        Me.MinColumn = New System.Windows.Forms.ColumnHeader()
        Me.MaxColumn = New System.Windows.Forms.ColumnHeader()
        Me.ExplorerContainer = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.ExplorerBarHost = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.SummaryContainer = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.DetailContainer = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.HistoryContainer = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.LegendContainer = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.AlarmContainer = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.SuspendLayout()
        '
        'ToolbarsManager: the tools the tool handler knows, two toolbars and the tree context menus
        '
        For Each toolKey As Integer In New Integer() {-1776969708, -1776958615, -1776958618, -1776958712, -1776958714, -1776959283, -1776958678, -1776959269, -1776958575, -1776959064, -1776959065, -1776959148, -1776959168, -1776959106, -1776992528, -1776992619, -1776992541, -1776992561, -1776992635, -1776959333, -1776959338, -1776959357, -1776959453, -1776959428, -1776992586, -1776992604, -1776959204, -1776959465, -1776959031, -1776958979, -1776958993, -1776959088, -1776959099, -1776959298, -1776959322, -1776959423, -1776959382, -1776959195, -1776959221, -1776959237}
            Dim tool As New Infragistics.Win.UltraWinToolbars.ButtonTool(StringResolver.ResolveString(toolKey))
            tool.SharedProps.Caption = StringResolver.ResolveString(toolKey)
            Me.ToolbarsManager.Tools.Add(tool)
        Next
        Dim menu1776959126 As New Infragistics.Win.UltraWinToolbars.PopupMenuTool(StringResolver.ResolveString(-1776959126))
        Me.ToolbarsManager.Tools.Add(menu1776959126)
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959333))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959338))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959357))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959453))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959428))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959204))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959465))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959031))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959298))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959322))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959423))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959382))
        menu1776959126.Tools.AddTool(StringResolver.ResolveString(-1776959221))
        Dim menu1776959184 As New Infragistics.Win.UltraWinToolbars.PopupMenuTool(StringResolver.ResolveString(-1776959184))
        Me.ToolbarsManager.Tools.Add(menu1776959184)
        menu1776959184.Tools.AddTool(StringResolver.ResolveString(-1776958979))
        menu1776959184.Tools.AddTool(StringResolver.ResolveString(-1776958993))
        menu1776959184.Tools.AddTool(StringResolver.ResolveString(-1776959099))
        menu1776959184.Tools.AddTool(StringResolver.ResolveString(-1776959088))
        menu1776959184.Tools.AddTool(StringResolver.ResolveString(-1776959195))
        Dim menu1776976860 As New Infragistics.Win.UltraWinToolbars.PopupMenuTool(StringResolver.ResolveString(-1776976860))
        Me.ToolbarsManager.Tools.Add(menu1776976860)
        menu1776976860.Tools.AddTool(StringResolver.ResolveString(-1776958678))
        menu1776976860.Tools.AddTool(StringResolver.ResolveString(-1776959237))
        Dim toolbar1776958577 As Infragistics.Win.UltraWinToolbars.UltraToolbar = Me.ToolbarsManager.Toolbars.Add(StringResolver.ResolveString(-1776958577))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776969708))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776958615))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776958618))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776958712))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776958714))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776959283))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776958678))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776959269))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776958575))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776959064))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776959065))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776959148))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776959168))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776959106))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776992528))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776992619))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776992541))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776992561))
        toolbar1776958577.Tools.AddTool(StringResolver.ResolveString(-1776992635))
        Dim toolbar1776958597 As Infragistics.Win.UltraWinToolbars.UltraToolbar = Me.ToolbarsManager.Toolbars.Add(StringResolver.ResolveString(-1776958597))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959333))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959338))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959357))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959453))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959428))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776992586))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776992604))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959204))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959465))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959031))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776958979))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776958993))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959088))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959099))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959298))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959322))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959423))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959382))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959195))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959221))
        toolbar1776958597.Tools.AddTool(StringResolver.ResolveString(-1776959237))
        '
        'StatusBar
        '
        Me.StatusBar.Panels.Add("User").Text = StringResolver.ResolveString(-1776976549)
        Me.StatusBar.Panels.Add("Workout")
        Me.StatusBar.Panels.Add(StringResolver.ResolveString(-1777007246))
        Me.StatusBar.Panels.Add(StringResolver.ResolveString(-1777007257))
        Me.StatusBar.Panels.Add(StringResolver.ResolveString(-1777007193)).Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.Progress
        '
        'Controls and components
        '
        Me.StatusBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NavPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.NavPanel.Width = 260
        Me.Splitter.Dock = System.Windows.Forms.DockStyle.Left
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavigationBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpProvider.HelpNamespace = "App.htm"
        Me.CloseButton.Text = StringResolver.ResolveString(-1776958470)
        Me.UsersTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryExplorerBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SecondaryExplorerBar.Height = 220
        Me.WorkoutsTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrimaryExplorerBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PrimaryExplorerBar.Height = 200
        Me.TertiaryExplorerBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryTabs.Size = New System.Drawing.Size(640, 230)
        Me.LevelGauge.Size = New System.Drawing.Size(200, 200)
        Me.LevelGauge.CircularGauges.Add(StringResolver.ResolveString(-1776996160)).Pointers.Add(StringResolver.ResolveString(-1776996160))
        Me.LevelGauge.CircularGauges(StringResolver.ResolveString(-1776996160)).Scales.Add(StringResolver.ResolveString(-1776996160))
        Me.LevelGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776999653))
        Me.LevelGauge.NumericIndicators.Add("_demo")
        Me.LevelGauge.CircularGauges.Add("_danger").Pointers.Add("_danger")
        Me.NeedleGauge.Size = New System.Drawing.Size(200, 200)
        Me.NeedleGauge.CircularGauges.Add(StringResolver.ResolveString(-1776996160)).Pointers.Add(StringResolver.ResolveString(-1776996160))
        Me.NeedleGauge.CircularGauges(StringResolver.ResolveString(-1776996160)).Scales.Add(StringResolver.ResolveString(-1776996160))
        Me.NeedleGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776999653))
        Me.NeedleGauge.NumericIndicators.Add("_demo")
        Me.NeedleGauge.CircularGauges.Add("_danger").Pointers.Add("_danger")
        Me.PressureDial.Size = New System.Drawing.Size(200, 200)
        Me.PressureDial.CircularGauges.Add(StringResolver.ResolveString(-1776996160)).Pointers.Add(StringResolver.ResolveString(-1776996160))
        Me.PressureDial.CircularGauges(StringResolver.ResolveString(-1776996160)).Scales.Add(StringResolver.ResolveString(-1776996160))
        Me.PressureDial.NumericIndicators.Add(StringResolver.ResolveString(-1776999653))
        Me.DialGauge.Size = New System.Drawing.Size(200, 200)
        Me.DialGauge.CircularGauges.Add(StringResolver.ResolveString(-1777000812)).Pointers.Add(StringResolver.ResolveString(-1776996160))
        Me.DialGauge.CircularGauges.Add(StringResolver.ResolveString(-1777000716)).Pointers.Add(StringResolver.ResolveString(-1777000731))
        Me.DialGauge.NumericIndicators.Add(StringResolver.ResolveString(-1777000780))
        Me.BarGauge.Size = New System.Drawing.Size(300, 120)
        Me.BarGauge.LinearGauges.Add(StringResolver.ResolveString(-1776996160)).Pointers.Add(StringResolver.ResolveString(-1776996160))
        Me.BarGauge.LinearGauges(StringResolver.ResolveString(-1776996160)).Scales.Add(StringResolver.ResolveString(-1776996160))
        Me.BarGauge.LinearGauges(StringResolver.ResolveString(-1776996160)).Ranges.Add(StringResolver.ResolveString(-1776996169))
        Me.BarGauge.StateIndicators.Add(StringResolver.ResolveString(-1776996341))
        Me.BarGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776996225))
        Me.ClockGauge.Size = New System.Drawing.Size(140, 60)
        Me.ClockGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.TempGauge.Size = New System.Drawing.Size(140, 60)
        Me.TempGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.PressureGauge.Size = New System.Drawing.Size(140, 60)
        Me.PressureGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.GaugeSmall.Size = New System.Drawing.Size(140, 60)
        Me.GaugeSmall.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.SpeedGauge.Size = New System.Drawing.Size(140, 60)
        Me.SpeedGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.CompassGauge.Size = New System.Drawing.Size(140, 60)
        Me.CompassGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.gaugeOne.Size = New System.Drawing.Size(140, 60)
        Me.gaugeOne.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.gaugeTwo.Size = New System.Drawing.Size(140, 60)
        Me.gaugeTwo.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.tertiaryGauge.Size = New System.Drawing.Size(140, 60)
        Me.tertiaryGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.ExtraGauge1.Size = New System.Drawing.Size(140, 60)
        Me.ExtraGauge1.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.ExtraGauge2.Size = New System.Drawing.Size(140, 60)
        Me.ExtraGauge2.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.ExtraGauge3.Size = New System.Drawing.Size(140, 60)
        Me.ExtraGauge3.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.HeartRateGauge.Size = New System.Drawing.Size(140, 60)
        Me.HeartRateGauge.NumericIndicators.Add(StringResolver.ResolveString(-1776995547))
        Me.HeartRateGauge.NumericIndicators.Add("_scan_Count")
        Me.LiveChart.Size = New System.Drawing.Size(640, 260)
        Me.LiveChart.Series.Add(Me.LiveLineOne)
        Me.LiveChart.Series.Add(Me.LiveLineTwo)
        Me.LiveChart.Series.Add(Me.LiveLineThree)
        Me.LiveChart.Series.Add(Me.LiveLineFour)
        Me.SampleIntervalEditor.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton(StringResolver.ResolveString(-1776958491)))
        Me.SampleIntervalEditor.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton(StringResolver.ResolveString(-1776958488)))
        Me.SampleCountEditor.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton(StringResolver.ResolveString(-1776958491)))
        Me.SampleCountEditor.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton(StringResolver.ResolveString(-1776958488)))
        Me.SampleIntervalEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.SampleCountEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.PrimaryStepEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.SecondaryStepEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.MinEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.MaxEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.NumericEditor3.MinValue = 1
        Me.NumericEditor3.Value = 1
        Me.CancelDialogButton.Text = StringResolver.ResolveString(-1776976510)
        Me.OkButton.Text = StringResolver.ResolveString(-1776976458)
        ' Stop, pause and the speed and incline editors wait for a session (enabled at start, disabled at stop).
        Me.OkButton.Enabled = False
        Me.PauseCheck.Enabled = False
        Me.SampleIntervalEditor.Enabled = False
        Me.SampleCountEditor.Enabled = False
        Me.ClearButton.Text = StringResolver.ResolveString(-1776997927)
        Me.PauseCheck.Appearance = System.Windows.Forms.Appearance.Button
        Me.AutoSaveCheckBox.ThreeState = True
        Me.ModeCheck.Location = New System.Drawing.Point(8, 20)
        Me.TmCheck.Location = New System.Drawing.Point(8, 44)
        Me.EnglishUnitsOption.Location = New System.Drawing.Point(8, 20)
        Me.FromPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FromPicker.CustomFormat = "HH:mm:ss"
        Me.FromPicker.ShowUpDown = True
        Me.RunButton.Text = StringResolver.ResolveString(-1776997176)
        Me.OverviewChart.Size = New System.Drawing.Size(420, 180)
        Me.OverviewChart.Series.Add(Me.OverviewArea)
        Me.OverviewChart.Series.Add(Me.OverviewFastLine)
        Me.OverviewChart.Series.Add(New Steema.TeeChart.Styles.FastLine())
        Me.DragList.Size = New System.Drawing.Size(420, 220)
        Me.IntensityHR.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.NumericEditor1.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.IntensityBase.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.DragList.View = System.Windows.Forms.View.Details
        Me.DragList.FullRowSelect = True
        Me.DragList.MultiSelect = False
        Me.DragList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.ValueColumn, Me.UnitColumn, Me.MinColumn, Me.MaxColumn})
        Me.PreviewChart.Size = New System.Drawing.Size(420, 200)
        Me.PreviewChart.Series.Add(Me.AreaSeries)
        Me.PreviewChart.Series.Add(Me.FastLineSeries)
        Me.AddButton.Text = StringResolver.ResolveString(-1776998099)
        Me.MainChart.Size = New System.Drawing.Size(640, 220)
        Me.MainChart.Series.Add(Me.MainSeriesOne)
        Me.MainChart.Series.Add(Me.MainSeriesTwo)
        Me.MainChart.Series.Add(Me.MainSeriesThree)
        Me.MainChart.Series.Add(Me.MainSeriesFour)
        Me.MainChart.Series.Add(Me.MainSeriesFive)
        Me.MainChart.Series.Add(Me.MainSeriesSix)
        Me.MainChart.Series.Add(Me.MainSeriesSeven)
        Me.SecondaryChart.Size = New System.Drawing.Size(640, 220)
        Me.SecondaryChart.Series.Add(Me.SeriesEight)
        Me.SecondaryChart.Series.Add(Me.SeriesNine)
        Me.SecondaryChart.Series.Add(Me.SeriesTen)
        Me.SecondaryChart.Series.Add(Me.SeriesEleven)
        Me.SecondaryChart.Series.Add(Me.SeriesTwelve)
        Me.SecondaryChart.Series.Add(Me.SeriesThirteen)
        Me.SecondaryChart.Series.Add(Me.SeriesFourteen)
        Me.TertiaryChart.Size = New System.Drawing.Size(785, 314)
        Me.TertiaryChart.Series.Add(Me.SeriesOne)
        Me.TertiaryChart.Series.Add(Me.SeriesTwo)
        Me.TertiaryChart.Series.Add(Me.SeriesThree)
        Me.TertiaryChart.Series.Add(Me.SeriesFour)
        Me.TertiaryChart.Series.Add(Me.SeriesFive)
        Me.TertiaryChart.Series.Add(Me.SeriesSix)
        Me.TertiaryChart.Series.Add(Me.SeriesSeven)
        Me.ReportViewer.Size = New System.Drawing.Size(640, 400)
        Me.HeaderEditor.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton("HeaderEditor"))
        Me.TextEditor1.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton("TextEditor1"))
        Me.FileNameEditor.ButtonsRight.Add(New Infragistics.Win.UltraWinEditors.EditorButton("FileNameEditor"))
        Me.ProfileCombo.Items.Add(StringResolver.ResolveString(-1777003127), StringResolver.ResolveString(-1777003127))
        Me.ProfileCombo.Items.Add(StringResolver.ResolveString(-1777003130), StringResolver.ResolveString(-1777003130))
        Me.ProfileCombo.Items.Add(StringResolver.ResolveString(-1777003174), StringResolver.ResolveString(-1777003174))
        Me.ProfileCombo.Items.Add(StringResolver.ResolveString(-1777003137), StringResolver.ResolveString(-1777003137))
        Me.ProfileCombo.Items.Add(StringResolver.ResolveString(-1777003248), StringResolver.ResolveString(-1777003248))
        Me.ProfileCombo.SelectedIndex = 0
        Me.FormatCombo.Items.Add(String.Empty)
        Me.FormatCombo.SelectedIndex = 0
        Me.UnitCombo.Items.Add(String.Empty)
        Me.UnitCombo.SelectedIndex = 0
        Me.ModeCombo.Items.Add(StringResolver.ResolveString(-1776957731), StringResolver.ResolveString(-1776957731))
        Me.ProfileCombo.SelectedIndex = 0
        Me.FormatCombo.Items.Add(1, "1")
        Me.FormatCombo.Items.Add(2, "2")
        Me.FormatCombo.SelectedIndex = 0
        Me.UnitCombo.Items.Add(1, "1")
        Me.UnitCombo.Items.Add(2, "2")
        Me.UnitCombo.SelectedIndex = 0
        Me.SeriesCountEditor.NumericType = Infragistics.Win.UltraWinEditors.NumericType.Double
        Me.ReportsSource.DataSource = Me.TrainerDataSet.GetExercisesTable()
        Me.UnitSelector.Items.Add(StringResolver.ResolveString(-1777005050), StringResolver.ResolveString(-1777005050))
        Me.UnitSelector.Items.Add(StringResolver.ResolveString(-1777005015), StringResolver.ResolveString(-1777005015))
        Me.UnitSelector.Items.Add(StringResolver.ResolveString(-1777004584), StringResolver.ResolveString(-1777004584))
        Me.ComboFirst.Items.Add(StringResolver.ResolveString(-1777004555), StringResolver.ResolveString(-1777004555))
        Me.ComboFirst.Items.Add(StringResolver.ResolveString(-1777004575), StringResolver.ResolveString(-1777004575))
        Me.ComboFirst.Items.Add(StringResolver.ResolveString(-1777004803), StringResolver.ResolveString(-1777004803))
        Me.ComboFirst.Items.Add(StringResolver.ResolveString(-1776979354), StringResolver.ResolveString(-1776979354))
        Me.ConnectButton.Text = StringResolver.ResolveString(-1776992528)
        Me.ForwardCreepButton.Text = StringResolver.ResolveString(-1776992619)
        Me.ReverseCreepButton.Text = StringResolver.ResolveString(-1776992561)
        Me.PollTimer.Interval = 1000
        Me.PollTimer.SynchronizingObject = Me
        Me.WatchdogTimer.Interval = 1000
        Me.WatchdogTimer.SynchronizingObject = Me
        Me.refreshTimer.Interval = 1000
        Me.refreshTimer.SynchronizingObject = Me
        Me.SampleTimer.Interval = 1000
        Me.SampleTimer.SynchronizingObject = Me
        Me.RideTimer.Interval = 60000
        For i As Integer = 0 To 4
            Me.IconList.Images.Add(New System.Drawing.Bitmap(16, 16))
        Next
        Me.WorkoutsTree.Nodes.Add(StringResolver.ResolveString(-1776958615), StringResolver.ResolveString(-1776958615))
        '
        'MainTabs: one page per content key
        '
        Dim pRun As New System.Windows.Forms.FlowLayoutPanel()
        pRun.Dock = System.Windows.Forms.DockStyle.Fill
        pRun.AutoScroll = True
        Me.MainTabs.Tabs.Add(StringResolver.ResolveString(-1776958470), StringResolver.ResolveString(-1776958470)).TabPage.Controls.Add(pRun)
        Dim pDesigner As New System.Windows.Forms.FlowLayoutPanel()
        pDesigner.Dock = System.Windows.Forms.DockStyle.Fill
        pDesigner.AutoScroll = True
        Me.MainTabs.Tabs.Add(StringResolver.ResolveString(-1777000467), StringResolver.ResolveString(-1777000467)).TabPage.Controls.Add(pDesigner)
        Dim pCharts As New System.Windows.Forms.FlowLayoutPanel()
        pCharts.Dock = System.Windows.Forms.DockStyle.Fill
        pCharts.AutoScroll = True
        Me.MainTabs.Tabs.Add(StringResolver.ResolveString(-1777001176), StringResolver.ResolveString(-1777001176)).TabPage.Controls.Add(pCharts)
        Dim pReport As New System.Windows.Forms.FlowLayoutPanel()
        pReport.Dock = System.Windows.Forms.DockStyle.Fill
        pReport.AutoScroll = True
        Me.MainTabs.Tabs.Add(StringResolver.ResolveString(-1776961930), StringResolver.ResolveString(-1776961930)).TabPage.Controls.Add(pReport)
        Dim pSettings As New System.Windows.Forms.FlowLayoutPanel()
        pSettings.Dock = System.Windows.Forms.DockStyle.Fill
        pSettings.AutoScroll = True
        Me.MainTabs.Tabs.Add(StringResolver.ResolveString(-1776959283), StringResolver.ResolveString(-1776959283)).TabPage.Controls.Add(pSettings)
        '
        'SecondaryTabs: the training modes
        '
        Dim sFree As New System.Windows.Forms.FlowLayoutPanel()
        sFree.Dock = System.Windows.Forms.DockStyle.Fill
        sFree.AutoScroll = True
        Me.SecondaryTabs.Tabs.Add(StringResolver.ResolveString(-1776958618), StringResolver.ResolveString(-1776958618)).TabPage.Controls.Add(sFree)
        Dim sHR As New System.Windows.Forms.FlowLayoutPanel()
        sHR.Dock = System.Windows.Forms.DockStyle.Fill
        sHR.AutoScroll = True
        Me.SecondaryTabs.Tabs.Add(StringResolver.ResolveString(-1776958712), StringResolver.ResolveString(-1776958712)).TabPage.Controls.Add(sHR)
        Dim sPreset As New System.Windows.Forms.FlowLayoutPanel()
        sPreset.Dock = System.Windows.Forms.DockStyle.Fill
        sPreset.AutoScroll = True
        Me.SecondaryTabs.Tabs.Add(StringResolver.ResolveString(-1776958714), StringResolver.ResolveString(-1776958714)).TabPage.Controls.Add(sPreset)
        Dim sProgram As New System.Windows.Forms.FlowLayoutPanel()
        sProgram.Dock = System.Windows.Forms.DockStyle.Fill
        sProgram.AutoScroll = True
        Me.SecondaryTabs.Tabs.Add(StringResolver.ResolveString(-1776999716), StringResolver.ResolveString(-1776999716)).TabPage.Controls.Add(sProgram)
        Dim sRace As New System.Windows.Forms.FlowLayoutPanel()
        sRace.Dock = System.Windows.Forms.DockStyle.Fill
        sRace.AutoScroll = True
        Me.SecondaryTabs.Tabs.Add(StringResolver.ResolveString(-1776999744), StringResolver.ResolveString(-1776999744)).TabPage.Controls.Add(sRace)
        Dim sHRg As New System.Windows.Forms.FlowLayoutPanel()
        sHRg.AutoSize = True
        sHR.Controls.Add(sHRg)
        Dim sHRp As New System.Windows.Forms.FlowLayoutPanel()
        sHRp.AutoSize = True
        sHR.Controls.Add(sHRp)
        pRun.Controls.Add(Me.SecondaryTabs)
        pRun.Controls.Add(Me.LevelGauge)
        pRun.Controls.Add(Me.NeedleGauge)
        pRun.Controls.Add(Me.PressureDial)
        pRun.Controls.Add(Me.DialGauge)
        pRun.Controls.Add(Me.BarGauge)
        pRun.Controls.Add(Me.ClockGauge)
        pRun.Controls.Add(Me.TempGauge)
        pRun.Controls.Add(Me.PressureGauge)
        pRun.Controls.Add(Me.GaugeSmall)
        pRun.Controls.Add(Me.SpeedGauge)
        pRun.Controls.Add(Me.CompassGauge)
        pRun.Controls.Add(Me.gaugeOne)
        pRun.Controls.Add(Me.gaugeTwo)
        pRun.Controls.Add(Me.tertiaryGauge)
        pRun.Controls.Add(Me.ExtraGauge1)
        pRun.Controls.Add(Me.ExtraGauge2)
        pRun.Controls.Add(Me.ExtraGauge3)
        pRun.Controls.Add(Me.HeartRateGauge)
        pRun.Controls.Add(Me.LiveChart)
        pRun.Controls.Add(Me.SampleIntervalEditor)
        pRun.Controls.Add(Me.SampleCountEditor)
        pRun.Controls.Add(Me.PrimaryStepEditor)
        pRun.Controls.Add(Me.SecondaryStepEditor)
        pRun.Controls.Add(Me.CancelDialogButton)
        pRun.Controls.Add(Me.OkButton)
        pRun.Controls.Add(Me.ClearButton)
        pRun.Controls.Add(Me.PauseCheck)
        pRun.Controls.Add(Me.LogoBox)
        pRun.Controls.Add(Me.AutoStartCheck)
        pRun.Controls.Add(Me.ManualCheckBox)
        pRun.Controls.Add(Me.ManualModeToggle)
        pRun.Controls.Add(Me.ModeToggle)
        pRun.Controls.Add(Me.MetricSpeedToggle)
        pRun.Controls.Add(Me.HoldCheck)
        pRun.Controls.Add(Me.EnableAlarmCheck)
        pRun.Controls.Add(Me.PreStartDialogCheckBox)
        pRun.Controls.Add(Me.AutoSaveCheckBox)
        pRun.Controls.Add(Me.InvertCheck)
        pRun.Controls.Add(Me.OptionsGroup)
        pRun.Controls.Add(Me.FirstOptionCheckBox)
        pRun.Controls.Add(Me.SecondOptionCheckBox)
        pRun.Controls.Add(Me.TabOptionCheckBox1)
        pRun.Controls.Add(Me.TabOptionCheckBox2)
        pRun.Controls.Add(Me.WeightEditor)
        pRun.Controls.Add(Me.UnitsGroup)
        pRun.Controls.Add(Me.SpeedStringEditor)
        pRun.Controls.Add(Me.UserSearchPicture)
        pRun.Controls.Add(Me.UserSearchEditor)
        pRun.Controls.Add(Me.UserSearchTextBox)
        pRun.Controls.Add(Me.KeyboardInputBox)
        pRun.Controls.Add(Me.StatusLabel)
        pRun.Controls.Add(Me.DistanceLabel)
        pRun.Controls.Add(Me.PowerLabel)
        pRun.Controls.Add(Me.TempLabel)
        pRun.Controls.Add(Me.TotalLabel)
        pRun.Controls.Add(Me.FooterLabel)
        pRun.Controls.Add(Me.AxisUnitLabel)
        pRun.Controls.Add(Me.TimeLabel)
        pRun.Controls.Add(Me.DialLabel)
        pRun.Controls.Add(Me.PeakLabel)
        pDesigner.Controls.Add(Me.DragList)
        pDesigner.Controls.Add(Me.PreviewChart)
        pDesigner.Controls.Add(Me.StageTimeEditor)
        pDesigner.Controls.Add(Me.IntensityHR)
        pDesigner.Controls.Add(Me.NumericEditor1)
        pDesigner.Controls.Add(Me.IntensityBase)
        pDesigner.Controls.Add(Me.CbxIntensHR)
        pDesigner.Controls.Add(Me.CbxQuickAdd)
        pDesigner.Controls.Add(Me.AddButton)
        pDesigner.Controls.Add(Me.SaveButton)
        pDesigner.Controls.Add(Me.actionButton)
        pDesigner.Controls.Add(Me.FilterSpeedYes)
        pDesigner.Controls.Add(Me.WorkoutNameEditor)
        pDesigner.Controls.Add(Me.TimeEditor)
        pDesigner.Controls.Add(Me.NumericEditor2)
        pDesigner.Controls.Add(Me.DescriptionLabel)
        pDesigner.Controls.Add(Me.WorkoutNameLabel)
        pDesigner.Controls.Add(Me.TotalTimeLabel)
        pDesigner.Controls.Add(Me.DurationLabel)
        pDesigner.Controls.Add(Me.IntervalLabel)
        pDesigner.Controls.Add(Me.ThresholdLabel)
        pCharts.Controls.Add(Me.MainChart)
        pCharts.Controls.Add(Me.SecondaryChart)
        pCharts.Controls.Add(Me.CheckBox1)
        pCharts.Controls.Add(Me.CheckBox2)
        pCharts.Controls.Add(Me.CheckBox3)
        pCharts.Controls.Add(Me.CheckBox4)
        pCharts.Controls.Add(Me.CheckBox5)
        pCharts.Controls.Add(Me.CheckBox6)
        pCharts.Controls.Add(Me.CheckBox7)
        pCharts.Controls.Add(Me.CheckBox8)
        pCharts.Controls.Add(Me.CheckBox9)
        pCharts.Controls.Add(Me.Label11)
        pCharts.Controls.Add(Me.Label12)
        pCharts.Controls.Add(Me.Label15)
        pCharts.Controls.Add(Me.Label16)
        pCharts.Controls.Add(Me.SaveEntryButton)
        pCharts.Controls.Add(Me.SaveReadingsButton)
        pReport.Controls.Add(Me.TertiaryChart)
        pReport.Controls.Add(Me.ReportViewer)
        pReport.Controls.Add(Me.ShowDistanceCheck)
        pReport.Controls.Add(Me.ShowSpeedCheck)
        pReport.Controls.Add(Me.ShowElevationCheck)
        pReport.Controls.Add(Me.ShowHeartRateCheck)
        pReport.Controls.Add(Me.ShowPaceCheck)
        pReport.Controls.Add(Me.ShowMetsCheck)
        pReport.Controls.Add(Me.ShowWorkCheck)
        pReport.Controls.Add(Me.SplitsCheckEditor)
        pReport.Controls.Add(Me.IntervalEditor)
        pReport.Controls.Add(Me.TitleLabel)
        pSettings.Controls.Add(Me.DisplayCheckBox1)
        pSettings.Controls.Add(Me.DisplayCheckBox2)
        pSettings.Controls.Add(Me.ShowNodeCheck)
        pSettings.Controls.Add(Me.DisplayCheckBox4)
        pSettings.Controls.Add(Me.DisplayCheckBox5)
        pSettings.Controls.Add(Me.SeriesCheckBox1)
        pSettings.Controls.Add(Me.SeriesCheckBox2)
        pSettings.Controls.Add(Me.SeriesCheckBox3)
        pSettings.Controls.Add(Me.SeriesCheckBox4)
        pSettings.Controls.Add(Me.SeriesCheckBox5)
        pSettings.Controls.Add(Me.SeriesCheckBox6)
        pSettings.Controls.Add(Me.SeriesCheckBox7)
        pSettings.Controls.Add(Me.SeriesCheckBox8)
        pSettings.Controls.Add(Me.HeaderEditor)
        pSettings.Controls.Add(Me.TextEditor1)
        pSettings.Controls.Add(Me.FileNameEditor)
        pSettings.Controls.Add(Me.FormatCombo)
        pSettings.Controls.Add(Me.UnitCombo)
        pSettings.Controls.Add(Me.ProfileDurationEditor)
        pSettings.Controls.Add(Me.HRDurationEditor)
        pSettings.Controls.Add(Me.LayoutCheckEditor)
        pSettings.Controls.Add(Me.SeriesCountEditor)
        pSettings.Controls.Add(Me.ProfileCombo)
        pSettings.Controls.Add(Me.ModeCombo)
        pSettings.Controls.Add(Me.UnitSelector)
        pSettings.Controls.Add(Me.ComboFirst)
        pSettings.Controls.Add(Me.ComboSecond)
        pSettings.Controls.Add(Me.ComboThird)
        pSettings.Controls.Add(Me.ComboFifth)
        pSettings.Controls.Add(Me.NumericEditor3)
        pSettings.Controls.Add(Me.RangeEditor)
        pSettings.Controls.Add(Me.RangeEditor2)
        pSettings.Controls.Add(Me.RangeEditor3)
        pSettings.Controls.Add(Me.ShowGaugeCheck)
        pSettings.Controls.Add(Me.ShowTmCheck)
        pSettings.Controls.Add(Me.ComPortCombo)
        pSettings.Controls.Add(Me.DeviceCombo)
        pSettings.Controls.Add(Me.ConnectButton)
        pSettings.Controls.Add(Me.ForwardCreepButton)
        pSettings.Controls.Add(Me.ReverseCreepButton)
        sFree.Controls.Add(Me.checkMinutes)
        sFree.Controls.Add(Me.FromPicker)
        sFree.Controls.Add(Me.checkWatts)
        sFree.Controls.Add(Me.ThresholdEditor)
        sFree.Controls.Add(Me.checkHR)
        sFree.Controls.Add(Me.TargetEditor)
        sFree.Controls.Add(Me.checkPulses)
        sFree.Controls.Add(Me.HeartRateEditor)
        sFree.Controls.Add(Me.FirstEntryEditor)
        sFree.Controls.Add(Me.SecondEntryEditor)
        sFree.Controls.Add(Me.ThirdEntryEditor)
        sFree.Controls.Add(Me.FourthEntryEditor)
        sHR.Controls.Add(Me.TargetHeartRateEditor)
        sHR.Controls.Add(Me.numMaxTarget1)
        sHR.Controls.Add(Me.numMaxTarget2)
        sHR.Controls.Add(Me.WorkEditor)
        sHRg.Controls.Add(Me.SpeedGraphOption)
        sHRg.Controls.Add(Me.InclineGraphOption)
        sHRg.Controls.Add(Me.WorkGraphOption)
        sHRp.Controls.Add(Me.BothPointersOption)
        sHRp.Controls.Add(Me.FirstPointerOption)
        sHRp.Controls.Add(Me.SecondPointerOption)
        sPreset.Controls.Add(Me.RunButton)
        sPreset.Controls.Add(Me.MinEditor)
        sPreset.Controls.Add(Me.MaxEditor)
        sPreset.Controls.Add(Me.MinScaleEditor)
        sPreset.Controls.Add(Me.MaxScaleEditor)
        sProgram.Controls.Add(Me.OverviewChart)
        sProgram.Controls.Add(Me.AuxCaptionLabel)
        sProgram.Controls.Add(Me.partialWorkDone)
        sProgram.Controls.Add(Me.counterIndex)
        sProgram.Controls.Add(Me.HintLabel)
        sRace.Controls.Add(Me.XOffsetEditor)
        sRace.Controls.Add(Me.YOffsetEditor)
        Me.OptionsGroup.Controls.Add(Me.ModeCheck)
        Me.OptionsGroup.Controls.Add(Me.TmCheck)
        Me.UnitsGroup.Controls.Add(Me.EnglishUnitsOption)
        Me.NavPanel.Controls.Add(Me.NavigationBar)
        Me.ContentPanel.Controls.Add(Me.MainTabs)
        Me.CloseButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.CloseButton.Visible = False
        Me.ContentPanel.Controls.Add(Me.CloseButton)
        Me.OptionsGroup.Size = New System.Drawing.Size(200, 72)
        '
        'NavigationBar: users, workouts, the content groups and the shortcuts
        '
        Dim gUsers As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.NavigationBar.Groups.Add(StringResolver.ResolveString(-1776969708), StringResolver.ResolveString(-1776969708))
        Me.ExplorerContainer.Height = 420
        gUsers.Container = Me.ExplorerContainer
        Me.ExplorerContainer.Controls.Add(Me.UsersTree)
        Me.ExplorerContainer.Controls.Add(Me.SecondaryExplorerBar)
        Dim gWorkouts As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.NavigationBar.Groups.Add(StringResolver.ResolveString(-1776958615), StringResolver.ResolveString(-1776958615))
        Me.ExplorerBarHost.Height = 400
        gWorkouts.Container = Me.ExplorerBarHost
        Me.ExplorerBarHost.Controls.Add(Me.WorkoutsTree)
        Me.ExplorerBarHost.Controls.Add(Me.PrimaryExplorerBar)
        Dim gRun As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.NavigationBar.Groups.Add(StringResolver.ResolveString(-1776958470), StringResolver.ResolveString(-1776958470))
        Dim freeButton As New System.Windows.Forms.Button()
        freeButton.Text = StringResolver.ResolveString(-1776958618)
        Dim programButton As New System.Windows.Forms.Button()
        programButton.Text = StringResolver.ResolveString(-1776999716)
        Dim raceButton As New System.Windows.Forms.Button()
        raceButton.Text = StringResolver.ResolveString(-1776999744)
        Me.SummaryContainer.Height = 40
        gRun.Container = Me.SummaryContainer
        Dim gRunFlow As New System.Windows.Forms.FlowLayoutPanel()
        gRunFlow.Dock = System.Windows.Forms.DockStyle.Fill
        gRunFlow.AutoScroll = True
        Me.SummaryContainer.Controls.Add(gRunFlow)
        gRunFlow.Controls.AddRange(New System.Windows.Forms.Control() {freeButton, programButton, raceButton})
        Dim gDesigner As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.NavigationBar.Groups.Add(StringResolver.ResolveString(-1777000467), StringResolver.ResolveString(-1777000467))
        Me.DetailContainer.Height = 200
        gDesigner.Container = Me.DetailContainer
        Me.DetailContainer.Controls.Add(Me.TertiaryExplorerBar)
        Dim gCharts As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.NavigationBar.Groups.Add(StringResolver.ResolveString(-1777001176), StringResolver.ResolveString(-1777001176))
        Me.HistoryContainer.Height = 130
        gCharts.Container = Me.HistoryContainer
        Me.HistoryContainer.Controls.Add(Me.HistoryBar)
        Dim gReport As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.NavigationBar.Groups.Add(StringResolver.ResolveString(-1776961930), StringResolver.ResolveString(-1776961930))
        Dim gShortcuts As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.NavigationBar.Groups.Add(StringResolver.ResolveString(-1776997899), StringResolver.ResolveString(-1776997899))
        gShortcuts.Items.Add(StringResolver.ResolveString(-1776958575), StringResolver.ResolveString(-1776958575))
        gShortcuts.Items.Add(StringResolver.ResolveString(-1776976510), StringResolver.ResolveString(-1776976510))
        gShortcuts.Items.Add(StringResolver.ResolveString(-1776976458), StringResolver.ResolveString(-1776976458))
        gShortcuts.Items.Add(StringResolver.ResolveString(-1776998288), StringResolver.ResolveString(-1776998288))
        gShortcuts.Items.Add(StringResolver.ResolveString(-1776998390), StringResolver.ResolveString(-1776998390))
        gShortcuts.Items.Add(StringResolver.ResolveString(-1776997927), StringResolver.ResolveString(-1776997927))
        '
        'Explorer bars inside the groups
        '
        Dim gUserCommands As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.SecondaryExplorerBar.Groups.Add(StringResolver.ResolveString(-1776997704), StringResolver.ResolveString(-1776997704))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776997287), StringResolver.ResolveString(-1776997287))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776997258), StringResolver.ResolveString(-1776997258))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776958575), StringResolver.ResolveString(-1776958575))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776997331), StringResolver.ResolveString(-1776997331))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776996867), StringResolver.ResolveString(-1776996867))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776996981), StringResolver.ResolveString(-1776996981))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776959465), StringResolver.ResolveString(-1776959465))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776959428), StringResolver.ResolveString(-1776959428))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776959453), StringResolver.ResolveString(-1776959453))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776997100), StringResolver.ResolveString(-1776997100))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776997084), StringResolver.ResolveString(-1776997084))
        gUserCommands.Items.Add(StringResolver.ResolveString(-1776997641), StringResolver.ResolveString(-1776997641))
        Dim gUserDetails As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.SecondaryExplorerBar.Groups.Add(StringResolver.ResolveString(-1776997788), StringResolver.ResolveString(-1776997788))
        Me.LegendContainer.Height = 220
        gUserDetails.Container = Me.LegendContainer
        Dim dUsers As New System.Windows.Forms.FlowLayoutPanel()
        dUsers.Dock = System.Windows.Forms.DockStyle.Fill
        dUsers.AutoScroll = True
        Me.LegendContainer.Controls.Add(dUsers)
        dUsers.Controls.Add(Me.LiveStatusLabel)
        dUsers.Controls.Add(Me.SetsLabel)
        dUsers.Controls.Add(Me.LiveValueLabel)
        dUsers.Controls.Add(Me.RepsLabel)
        dUsers.Controls.Add(Me.DataKeyLabel)
        dUsers.Controls.Add(Me.ProgramTypeLabel)
        dUsers.Controls.Add(Me.AthleteIdLabel)
        dUsers.Controls.Add(Me.NotesLabel)
        Dim gWorkoutCommands As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.PrimaryExplorerBar.Groups.Add(StringResolver.ResolveString(-1776997592), StringResolver.ResolveString(-1776997592))
        gWorkoutCommands.Items.Add(StringResolver.ResolveString(-1776997100), StringResolver.ResolveString(-1776997100))
        gWorkoutCommands.Items.Add(StringResolver.ResolveString(-1776997084), StringResolver.ResolveString(-1776997084))
        gWorkoutCommands.Items.Add(StringResolver.ResolveString(-1776997529), StringResolver.ResolveString(-1776997529))
        gWorkoutCommands.Items.Add(StringResolver.ResolveString(-1776997451), StringResolver.ResolveString(-1776997451))
        gWorkoutCommands.Items.Add(StringResolver.ResolveString(-1776997423), StringResolver.ResolveString(-1776997423))
        Dim gWorkoutDetails As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.PrimaryExplorerBar.Groups.Add(StringResolver.ResolveString(-1776997788), StringResolver.ResolveString(-1776997788))
        Me.AlarmContainer.Height = 140
        gWorkoutDetails.Container = Me.AlarmContainer
        Dim dWorkouts As New System.Windows.Forms.FlowLayoutPanel()
        dWorkouts.Dock = System.Windows.Forms.DockStyle.Fill
        dWorkouts.AutoScroll = True
        Me.AlarmContainer.Controls.Add(dWorkouts)
        dWorkouts.Controls.Add(Me.WorkoutTitleLabel)
        dWorkouts.Controls.Add(Me.LiveTimeLabel)
        dWorkouts.Controls.Add(Me.WorkoutNotesLabel)
        dWorkouts.Controls.Add(Me.LiveUnitLabel)
        Dim gStages As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.TertiaryExplorerBar.Groups.Add(StringResolver.ResolveString(-1777000467), StringResolver.ResolveString(-1777000467))
        gStages.Items.Add(StringResolver.ResolveString(-1776998099), StringResolver.ResolveString(-1776998099))
        gStages.Items.Add(StringResolver.ResolveString(-1776992561), StringResolver.ResolveString(-1776992561))
        gStages.Items.Add(StringResolver.ResolveString(-1776992528), StringResolver.ResolveString(-1776992528))
        gStages.Items.Add(StringResolver.ResolveString(-1776992541), StringResolver.ResolveString(-1776992541))
        gStages.Items.Add(StringResolver.ResolveString(-1776992619), StringResolver.ResolveString(-1776992619))
        gStages.Items.Add(StringResolver.ResolveString(-1776992635), StringResolver.ResolveString(-1776992635))
        Dim gStageDetails As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.TertiaryExplorerBar.Groups.Add(StringResolver.ResolveString(-1776997788), StringResolver.ResolveString(-1776997788))
        Dim gChartTasks As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.HistoryBar.Groups.Add(StringResolver.ResolveString(-1777001176), StringResolver.ResolveString(-1777001176))
        gChartTasks.Items.Add(StringResolver.ResolveString(-1776998538), StringResolver.ResolveString(-1776998538))
        gChartTasks.Items.Add(StringResolver.ResolveString(-1776998652), StringResolver.ResolveString(-1776998652))
        Dim gReportTasks As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = Me.HistoryBar.Groups.Add(StringResolver.ResolveString(-1776961930), StringResolver.ResolveString(-1776961930))
        gReportTasks.Items.Add(StringResolver.ResolveString(-1776998947), StringResolver.ResolveString(-1776998947))
        '
        'MainForm
        '
        Me.Controls.Add(Me.ContentPanel)
        Me.Controls.Add(Me.Splitter)
        Me.Controls.Add(Me.NavPanel)
        Me.Controls.Add(Me.StatusBar)
        Me.ToolbarsManager.DockWithinContainer = Me
        Me.ClientSize = New System.Drawing.Size(1024, 720)
        Me.KeyPreview = True
        Me.Name = "MainForm"
        '
        'Event wiring
        '
        AddHandler Me.ToolbarsManager.ToolClick, AddressOf HandleToolClick
        AddHandler Me.NavigationBar.EnabledChanged, AddressOf UpdateOverflowState
        AddHandler Me.NavigationBar.ActiveGroupChanging, AddressOf HandleGroupChanging
        AddHandler Me.NavigationBar.ActiveGroupChanged, AddressOf HandleActiveGroupChanged
        AddHandler Me.NavigationBar.ItemClick, AddressOf OnExplorerItemClicked
        AddHandler Me.PrimaryExplorerBar.ItemClick, AddressOf HandleExplorerItemClick
        AddHandler Me.HistoryBar.ItemClick, AddressOf HandleExplorerItemCommand
        AddHandler Me.HistoryBar.ItemClick, AddressOf OnExplorerItemClick
        AddHandler Me.SecondaryExplorerBar.ItemClick, AddressOf OnExplorerItemSelected
        AddHandler Me.TertiaryExplorerBar.ItemClick, AddressOf OnRecorderExplorerItemClick
        AddHandler Me.PrintDocument.PrintPage, AddressOf HandlePrintPage
        AddHandler Me.UsersTree.KeyDown, AddressOf HandleExplorerKeyDown
        AddHandler Me.UsersTree.MouseEnterElement, AddressOf EnableLevel2LabelEdit
        AddHandler Me.UsersTree.MouseDown, AddressOf HandleLevel2MouseDown
        AddHandler Me.UsersTree.AfterSelect, AddressOf ShowSelectedNodeDetails
        AddHandler Me.UsersTree.BeforeExpand, AddressOf HandleBeforeNodeSelect
        AddHandler Me.UsersTree.BeforeActivate, AddressOf HandleBeforeNodeSelect
        AddHandler Me.UsersTree.MouseDoubleClick, AddressOf HandleTreeSelection
        AddHandler Me.UsersTree.AfterLabelEdit, AddressOf OnUsersTreeNodeEdited
        AddHandler Me.UsersTree.BeforeLabelEdit, AddressOf OnUsersTreeNodeBeforeEdit
        AddHandler Me.WorkoutsTree.KeyDown, AddressOf HandleTreeKeyDown
        AddHandler Me.WorkoutsTree.MouseEnterElement, AddressOf EnableLevel1LabelEdit
        AddHandler Me.WorkoutsTree.MouseDown, AddressOf HandleLevel1MouseDown
        AddHandler Me.WorkoutsTree.BeforeExpand, AddressOf HandleBeforeNodeExpand
        AddHandler Me.WorkoutsTree.AfterSelect, AddressOf ShowWorkoutNodeDetails
        AddHandler Me.WorkoutsTree.MouseDoubleClick, AddressOf OnTreeNodeClick
        AddHandler Me.WorkoutsTree.AfterLabelEdit, AddressOf OnWorkoutsTreeNodeEdited
        AddHandler Me.WorkoutsTree.BeforeLabelEdit, AddressOf OnWorkoutsTreeNodeBeforeEdit
        AddHandler freeButton.Click, AddressOf SelectDefaultTab
        AddHandler programButton.Click, AddressOf OnFirstTabSelected
        AddHandler raceButton.Click, AddressOf OnSecondTabSelected
        AddHandler Me.CloseButton.Click, AddressOf OnHideInactiveGroup
        AddHandler Me.MainTabs.SelectedTabChanged, AddressOf OnSelectedTabChanged
        AddHandler Me.MainTabs.ActiveTabChanged, AddressOf OnActiveTabChanged
        AddHandler Me.MainTabs.PreviewKeyDown, AddressOf ShowHelpOnF1
        AddHandler Me.SecondaryTabs.SelectedTabChanging, AddressOf OnSelectedTabChanging
        AddHandler Me.checkMinutes.CheckedChanged, AddressOf OnFirstCheckChanged
        AddHandler Me.checkWatts.CheckedChanged, AddressOf OnSecondCheckChanged
        AddHandler Me.checkHR.CheckedChanged, AddressOf OnThirdCheckChanged
        AddHandler Me.checkPulses.CheckedChanged, AddressOf OnFourthCheckChanged
        AddHandler Me.PollTimer.Elapsed, AddressOf OnSessionTick
        AddHandler Me.PollWorker.DoWork, AddressOf RunSpeedControl
        AddHandler Me.WatchdogWorker.DoWork, AddressOf ReadMachineState
        AddHandler Me.WatchdogTimer.Elapsed, AddressOf OnCommsCheck
        AddHandler Me.CancelDialogButton.Click, AddressOf StartWorkout
        AddHandler Me.OkButton.Click, AddressOf StopWorkout
        AddHandler Me.RideTimer.Tick, AddressOf OnRideTimerTick
        AddHandler Me.DragList.KeyDown, AddressOf HandleShortcutKeys
        AddHandler Me.DragList.SelectedIndexChanged, AddressOf OnSelectionChanged
        AddHandler Me.DragList.DragDrop, AddressOf OnDragDrop
        AddHandler Me.NumericEditor1.Validated, AddressOf OnExerciseValueChanged
        AddHandler Me.IntensityHR.Validated, AddressOf OnIntensityValueChanged
        AddHandler Me.StageTimeEditor.Validated, AddressOf OnTimeValueChanged
        AddHandler Me.IntensityBase.Validated, AddressOf OnDurationValueChanged
        AddHandler Me.AddButton.Click, AddressOf OnAddRowClick
        AddHandler Me.NumericEditor1.KeyDown, AddressOf OnExerciseKeyDown
        AddHandler Me.IntensityHR.KeyDown, AddressOf OnIntensityKeyDown
        AddHandler Me.StageTimeEditor.KeyDown, AddressOf OnTimeKeyDown
        AddHandler Me.IntensityBase.KeyDown, AddressOf OnDurationKeyDown
        AddHandler Me.actionButton.Click, AddressOf ShowRecorderDialog
        AddHandler Me.SaveButton.Click, AddressOf OnEditWorkoutClick
        AddHandler Me.CheckBox6.CheckedChanged, AddressOf OnStatsToggleChanged
        AddHandler Me.CheckBox7.CheckedChanged, AddressOf OnSummaryToggleChanged
        AddHandler Me.CheckBox5.CheckedChanged, AddressOf OnFirstSeriesToggled
        AddHandler Me.CheckBox1.CheckedChanged, AddressOf OnSecondSeriesToggled
        AddHandler Me.CheckBox4.CheckedChanged, AddressOf OnThirdSeriesToggled
        AddHandler Me.CheckBox9.CheckedChanged, AddressOf OnFourthSeriesToggled
        AddHandler Me.CheckBox8.CheckedChanged, AddressOf OnFifthSeriesToggled
        AddHandler Me.CheckBox2.CheckedChanged, AddressOf OnSixthSeriesToggled
        AddHandler Me.CheckBox3.CheckedChanged, AddressOf OnSeventhSeriesToggled
        AddHandler Me.MainChart.AfterDraw, AddressOf DrawPrimaryMarkers
        AddHandler Me.SecondaryChart.AfterDraw, AddressOf DrawSecondaryMarkers
        AddHandler Me.ReportViewer.RenderingComplete, AddressOf OnRenderingComplete
        AddHandler Me.FileNameEditor.EditorButtonClick, AddressOf OnBrowseFileButtonClick
        AddHandler Me.HeaderEditor.EditorButtonClick, AddressOf OnDialogButtonClick
        AddHandler Me.TextEditor1.EditorButtonClick, AddressOf OnOtherDialogButtonClick
        AddHandler Me.OpenDialog.FileOk, AddressOf OnFileNameValidating
        AddHandler Me.TextEditor1.Validating, AddressOf OnEditorValidating
        AddHandler Me.TextEditor1.Validated, AddressOf OnEditorValidated
        AddHandler Me.PreviewChart.ClickSeries, AddressOf OnSeriesListMouseDown
        AddHandler Me.StageTimeEditor.Enter, AddressOf OnFirstEditorEnter
        AddHandler Me.IntensityHR.Enter, AddressOf OnSecondEditorEnter
        AddHandler Me.NumericEditor1.Enter, AddressOf OnThirdEditorEnter
        AddHandler Me.SaveReadingsButton.Click, AddressOf SaveSettings
        AddHandler Me.FilterSpeedYes.CheckedChanged, AddressOf SelectCheckedControl
        AddHandler Me.refreshTimer.Elapsed, AddressOf OnPollTimerElapsed
        AddHandler Me.EnableAlarmCheck.CheckedChanged, AddressOf ToggleSoundOnChanged
        AddHandler Me.ResultsWorker.DoWork, AddressOf LoadChartDataWork
        AddHandler Me.ResultsWorker.RunWorkerCompleted, AddressOf CloseProgressAfterLoad
        AddHandler Me.ExportWorker.DoWork, AddressOf ExportResultsWork
        AddHandler Me.ExportWorker.RunWorkerCompleted, AddressOf ShowExportError
        AddHandler Me.LoadWorker.DoWork, AddressOf PrepareChartArrays
        AddHandler Me.LoadWorker.RunWorkerCompleted, AddressOf CloseProgressAfterPrepare
        AddHandler Me.RedrawWorker.DoWork, AddressOf DeleteSelectedResult
        AddHandler Me.RedrawWorker.RunWorkerCompleted, AddressOf CloseProgressAfterDelete
        AddHandler Me.SaveWorker.DoWork, AddressOf SaveEditedResults
        AddHandler Me.SaveWorker.RunWorkerCompleted, AddressOf ResetAfterSave
        AddHandler Me.CleanupWorker.DoWork, AddressOf DeleteAllResults
        AddHandler Me.CleanupWorker.RunWorkerCompleted, AddressOf CloseProgressAfterDeleteAll
        AddHandler Me.CalcWorker.DoWork, AddressOf LoadResultsInBackground
        AddHandler Me.CalcWorker.RunWorkerCompleted, AddressOf OnWorkerCompletedCloseForm
        AddHandler Me.UnitSelector.ValueChanged, AddressOf OnScaleSelectionChanged
        AddHandler Me.CbxIntensHR.CheckedChanged, AddressOf OnChartSettingsChanged
        AddHandler Me.SampleIntervalEditor.EditorButtonClick, AddressOf OnGaugeSpinButtonClick
        AddHandler Me.SampleCountEditor.EditorButtonClick, AddressOf OnIndicatorSpinButtonClick
        AddHandler Me.SampleIntervalEditor.KeyDown, AddressOf AdjustPrimaryWithArrowKeys
        AddHandler Me.SampleCountEditor.KeyDown, AddressOf AdjustSecondaryWithArrowKeys
        AddHandler Me.SampleCountEditor.MouseClick, AddressOf SelectSecondaryEditorText
        AddHandler Me.SampleIntervalEditor.MouseClick, AddressOf SelectPrimaryEditorText
        AddHandler Me.SampleIntervalEditor.Enter, AddressOf SelectPrimaryEditorOnEnter
        AddHandler Me.SampleCountEditor.Enter, AddressOf SelectSecondaryEditorOnEnter
        AddHandler Me.SampleIntervalEditor.KeyPress, AddressOf CommitPrimaryValue
        AddHandler Me.SampleCountEditor.KeyPress, AddressOf CommitSecondaryValue
        AddHandler Me.ShowGaugeCheck.CheckedChanged, AddressOf ToggleGaugeVisibility
        AddHandler Me.ShowTmCheck.CheckedChanged, AddressOf ToggleSecondaryPanel
        AddHandler Me.ShowNodeCheck.CheckedChanged, AddressOf ToggleNodeVisibility
        AddHandler Me.ModeCheck.CheckedChanged, AddressOf ToggleEnableState
        AddHandler Me.TmCheck.CheckedChanged, AddressOf TmToggleChanged
        AddHandler Me.SaveEntryButton.Click, AddressOf SaveCurrentEntry
        AddHandler Me.PauseCheck.CheckedChanged, AddressOf TogglePauseRun
        AddHandler Me.ThresholdEditor.ValueChanged, AddressOf ClearChartSeries
        AddHandler Me.TimeEditor.ValueChanged, AddressOf OnRecorderTableValueChanged
        AddHandler Me.SampleTimer.Elapsed, AddressOf OnTimerElapsed
        AddHandler Me.ImportWorker.DoWork, Sub(sender, e) e.Result = e.Argument
        AddHandler Me.ImportWorker.RunWorkerCompleted, Sub(sender, e) ProcessUserEntry(CStr(e.Result))
        AddHandler Me.ConnectButton.Click, AddressOf ScanSerialPorts
        AddHandler Me.ComPortCombo.ValueChanged, AddressOf ValidatePortSelection
        AddHandler Me.ForwardCreepButton.Click, AddressOf SendForwardCreep
        AddHandler Me.ReverseCreepButton.Click, AddressOf SendReverseCreep
        AddHandler Me.KeyDown, Sub(sender, e) ProcessKeyDown(e.KeyCode)
        ' Mono's ShowDialog enables the form again without giving it the keyboard back.
        AddHandler Me.EnabledChanged, Sub(sender, e) If Me.Enabled Then BeginInvoke(New MethodInvoker(Sub() If ActiveControl IsNot Nothing AndAlso ActiveControl.CanFocus Then ActiveControl.Focus() Else Focus()))
        Me.UnitSelector.SelectedIndex = 0
        Me.ResumeLayout(False)
    End Sub
End Class

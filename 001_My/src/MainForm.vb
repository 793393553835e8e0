Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every field below declared WithEvents rebinds its Handles clauses when assigned, so
    ''' replacing a control instance at run time moves those handlers to the new object and detaches
    ''' them from the old one.
    ''' </summary>
    Friend WithEvents PopupContainer As Infragistics.Win.Misc.UltraPopupControlContainer
    ''' <summary>
    ''' Public, unlike the other controls, so code outside this assembly can reach this list
    ''' directly.
    ''' </summary>
    Public WithEvents DragList As DragNDrop.DragAndDropListView
    ''' <summary>
    ''' NameColumn and ValueColumn are Private, while the other three column headers are Friend.
    ''' Only MainForm's own code can name these two, though Handles clauses on them still work
    ''' inside this class.
    ''' </summary>
    Private WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents ValueColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Friend makes this field, and most of the controls below, reachable from any code in the same
    ''' assembly. Their values can therefore be read or changed without going through MainForm's own
    ''' methods.
    ''' </summary>
    Friend WithEvents UnitColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents MinColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents MaxColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StartLabel As System.Windows.Forms.Label
    Friend WithEvents EndLabel As System.Windows.Forms.Label
    Friend WithEvents StepLabel As System.Windows.Forms.Label
    Friend WithEvents StartEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents EndEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents AddButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents RemoveButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ClearButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents IntervalLabel As System.Windows.Forms.Label
    Friend WithEvents IntervalEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    ''' <summary>
    ''' ShowGridCheck through InvertCheck are seven independent check editors. Each keeps its own
    ''' checked state, and nothing in their declarations ties one to another.
    ''' </summary>
    Friend WithEvents ShowGridCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ShowLegendCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ShowMarkersCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AutoScaleCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents SmoothCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LogScaleCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents InvertCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents XAxisLabel As System.Windows.Forms.Label
    Friend WithEvents YAxisLabel As System.Windows.Forms.Label
    Friend WithEvents ZAxisLabel As System.Windows.Forms.Label
    Friend WithEvents UnitsLabel As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A GaugeContainer is a host that holds its own gauges. SpeedGauge and the later gauge fields
    ''' such as DialGauge, NeedleGauge and ClockGauge are separate containers, so changing one
    ''' leaves the others as they were.
    ''' </summary>
    Friend WithEvents SpeedGauge As Dundas.Gauges.WinControl.GaugeContainer
    ''' <summary>
    ''' SeriesOne through SeriesFourteen are fourteen Line series, with two cursor tools declared
    ''' among them. Declaration order does not decide which chart a series draws on; a series
    ''' appears on the chart whose Series collection holds it.
    ''' </summary>
    Friend WithEvents SeriesOne As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesTwo As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesThree As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesFour As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesFive As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesSix As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesSeven As Steema.TeeChart.Styles.Line
    ''' <summary>
    ''' New wires this cursor's Change event to OnChartCursorChanged, while SecondaryChartCursor
    ''' goes to OnCursorChanged. The two cursors can therefore react differently, and a change to
    ''' cursor handling may be needed in both handlers.
    ''' </summary>
    Friend WithEvents MainChartCursor As Steema.TeeChart.Tools.CursorTool
    Friend WithEvents SeriesEight As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesNine As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesTen As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesEleven As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesTwelve As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesThirteen As Steema.TeeChart.Styles.Line
    Friend WithEvents SeriesFourteen As Steema.TeeChart.Styles.Line
    Friend WithEvents SecondaryChartCursor As Steema.TeeChart.Tools.CursorTool
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents EnableAlarmCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents EnableLogCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AlarmLabel As System.Windows.Forms.Label
    Friend WithEvents LogLabel As System.Windows.Forms.Label
    Friend WithEvents HostGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HostTextBox As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents PortTextBox As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents HostLabel As System.Windows.Forms.Label
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' OpenDialog, SaveDialog and ImportDialog are three separate file dialogs. Each keeps its own
    ''' Filter, InitialDirectory and last chosen FileName between calls to ShowDialog.
    ''' </summary>
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' MainChart, SecondaryChart, TertiaryChart, PreviewChart, OverviewChart and LiveChart are six
    ''' independent TChart controls. Each has its own axes, legend and Series collection.
    ''' </summary>
    Friend WithEvents MainChart As Steema.TeeChart.TChart
    Friend WithEvents MainSeriesOne As Steema.TeeChart.Styles.Line
    Friend WithEvents MainSeriesTwo As Steema.TeeChart.Styles.Line
    Friend WithEvents MainSeriesThree As Steema.TeeChart.Styles.Line
    Friend WithEvents MainSeriesFour As Steema.TeeChart.Styles.Line
    Friend WithEvents MainSeriesFive As Steema.TeeChart.Styles.Line
    Friend WithEvents MainSeriesSix As Steema.TeeChart.Styles.Line
    Friend WithEvents MainSeriesSeven As Steema.TeeChart.Styles.Line
    Friend WithEvents AverageLabel As System.Windows.Forms.Label
    Friend WithEvents SumLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' DoWork of each BackgroundWorker runs on a thread-pool thread and must not touch controls.
    ''' ProgressChanged and RunWorkerCompleted come back on the thread that called RunWorkerAsync
    ''' when that thread has a synchronization context. Calling RunWorkerAsync while IsBusy is True
    ''' throws InvalidOperationException.
    ''' </summary>
    Friend WithEvents LoadWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' SaveWorker is its own BackgroundWorker with its own IsBusy, separate from LoadWorker's. A
    ''' save and a load can run at the same time, and checking IsBusy on one worker says nothing
    ''' about the other.
    ''' </summary>
    Friend WithEvents SaveWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents MinLabel As System.Windows.Forms.Label
    Friend WithEvents MaxLabel As System.Windows.Forms.Label
    Friend WithEvents MeanLabel As System.Windows.Forms.Label
    Friend WithEvents SpreadLabel As System.Windows.Forms.Label
    Friend WithEvents RateLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents OffsetLabel As System.Windows.Forms.Label
    Friend WithEvents ScaleLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The field has the same name as the System.Windows.Forms.PrintDialog type. Inside this class,
    ''' an unqualified PrintDialog means this field, so the type has to be written with its
    ''' namespace.
    ''' </summary>
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents RunButton As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' With no initializer, this String starts as Nothing rather than an empty string.
    ''' String.IsNullOrEmpty treats both alike, but calling an instance method on it before it is
    ''' assigned throws NullReferenceException.
    ''' </summary>
    Private _filePath As String
    Friend WithEvents NavPanel As System.Windows.Forms.Panel
    Friend WithEvents ExplorerContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    ''' <summary>
    ''' A System.Windows.Forms.Splitter resizes the docked control that comes just before it in the
    ''' docking order. Changing the z-order of the neighbouring docked panels changes which one it
    ''' resizes.
    ''' </summary>
    Friend WithEvents Splitter As System.Windows.Forms.Splitter
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents MainTabs As Infragistics.Win.UltraWinTabControl.UltraTabControl
    ''' <summary>
    ''' Controls placed on an UltraTabSharedControlsPage are shown on every tab of its tab control.
    ''' TabSharedPage and SharedTabPage are two distinct fields of this type.
    ''' </summary>
    Friend WithEvents TabSharedPage As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents TabPageGeneral As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPageData As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPageAxes As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPageSeries As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPageAbout As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ComboGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ComboLabelOne As System.Windows.Forms.Label
    Friend WithEvents ComboFirst As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ComboLabelTwo As System.Windows.Forms.Label
    Friend WithEvents ComboSecond As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ComboLabelThree As System.Windows.Forms.Label
    Friend WithEvents ComboThird As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ComboLabelFour As System.Windows.Forms.Label
    Friend WithEvents ComboFourth As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ComboLabelFive As System.Windows.Forms.Label
    Friend WithEvents ComboFifth As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents ExplorerBarHost As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    ''' <summary>
    ''' DockTop, DockBottom and DockLeft, and the later DockNorth, DockSouth, DockWest and DockEast,
    ''' are toolbar dock areas. A toolbar from an UltraToolbarsManager appears in whichever dock
    ''' area it is docked to.
    ''' </summary>
    Friend WithEvents DockTop As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DockBottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DockLeft As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents PrimaryExplorerBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents SecondaryExplorerBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    ''' <summary>
    ''' WorkoutsTree and UsersTree are separate UltraTree controls. The node kept in _lastUserNode
    ''' belongs to the tree it was taken from, so it has meaning only for that tree.
    ''' </summary>
    Friend WithEvents WorkoutsTree As Infragistics.Win.UltraWinTree.UltraTree
    ''' <summary>
    ''' An ImageList is referenced by index or by key. Reordering its images changes which image
    ''' each index-based reference shows, while key-based references follow their image.
    ''' </summary>
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents ToolbarsManager As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FilterContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Friend WithEvents FilterValueLabel As System.Windows.Forms.Label
    Friend WithEvents FilterUnitLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' The name StatusBar matches the System.Windows.Forms.StatusBar type. Inside this class,
    ''' however, the unqualified name resolves to this UltraStatusBar field.
    ''' </summary>
    Friend WithEvents StatusBar As Infragistics.Win.UltraWinStatusBar.UltraStatusBar
    Friend WithEvents SummaryContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents DetailContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents LegendContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents PreviewLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewUnitLabel As System.Windows.Forms.Label
    Friend WithEvents UsersTree As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents SettingsContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents ChannelContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents AlarmContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents ScheduleContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents HistoryContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents ExportContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents CalibrationContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents DiagnosticsContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents NetworkContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents AdvancedContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents SettingsBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents ChannelBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents AlarmBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents ScheduleBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents HistoryBar As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents SharedTabPage As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents SecondaryTabs As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents SecondaryPageOne As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents SecondaryPageTwo As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents SecondaryPageThree As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents DialGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents DialLabel As System.Windows.Forms.Label
    Friend WithEvents NeedleGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents LevelGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents PressureGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents TempGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents StartTimeLabel As System.Windows.Forms.Label
    Friend WithEvents EndTimeLabel As System.Windows.Forms.Label
    Friend WithEvents DurationLabel As System.Windows.Forms.Label
    Friend WithEvents SampleLabel As System.Windows.Forms.Label
    Friend WithEvents PointLabel As System.Windows.Forms.Label
    Friend WithEvents CursorLabel As System.Windows.Forms.Label
    Friend WithEvents GainLabel As System.Windows.Forms.Label
    Friend WithEvents OffsetValueLabel As System.Windows.Forms.Label
    Friend WithEvents LimitLabel As System.Windows.Forms.Label
    Friend WithEvents BaselineLabel As System.Windows.Forms.Label
    Friend WithEvents PeakLabel As System.Windows.Forms.Label
    Friend WithEvents TroughLabel As System.Windows.Forms.Label
    Friend WithEvents MarginValueLabel As System.Windows.Forms.Label
    Friend WithEvents SpanLabel As System.Windows.Forms.Label
    Friend WithEvents StepValueLabel As System.Windows.Forms.Label
    Friend WithEvents ResolutionLabel As System.Windows.Forms.Label
    Friend WithEvents ExportButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ImportButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents AxisGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AxisNameLabel As System.Windows.Forms.Label
    Friend WithEvents AxisUnitLabel As System.Windows.Forms.Label
    Friend WithEvents AxisContainer As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents RangeLabel As System.Windows.Forms.Label
    Friend WithEvents MinimumLabel As System.Windows.Forms.Label
    Friend WithEvents MaximumLabel As System.Windows.Forms.Label
    Friend WithEvents PrecisionLabel As System.Windows.Forms.Label
    Friend WithEvents PressureDial As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents MinEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents MaxEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents GaugeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents GaugeSmall As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' A grid-bag layout manager positions the controls in its container by their grid cells and
    ''' weights. Locations or sizes set directly on those controls can be replaced the next time
    ''' layout runs.
    ''' </summary>
    Friend WithEvents LayoutManager As Infragistics.Win.Misc.UltraGridBagLayoutManager
    Friend WithEvents SecondaryChart As Steema.TeeChart.TChart
    Friend WithEvents TertiaryChart As Steema.TeeChart.TChart
    ''' <summary>
    ''' BannerCheck through MarkCheck are standard CheckBoxes, while most other check options here
    ''' are UltraCheckEditor controls. Their state is read through Checked or CheckState, and the
    ''' two kinds raise different change events.
    ''' </summary>
    Friend WithEvents BannerCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PrintCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GridCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LegendCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MarkCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A HelpProvider keeps help strings and help keywords per control through SetHelpString and
    ''' the related Set methods. A control has help only after such a call has been made for it.
    ''' </summary>
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' ToolTip shares its name with the System.Windows.Forms.ToolTip type, so unqualified ToolTip
    ''' in this class means the field. Text is attached per control with SetToolTip, and passing
    ''' Nothing or an empty string removes it.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' ExportWorker, ImportWorker, CalcWorker, RedrawWorker and CleanupWorker are five more
    ''' independent workers. Each has its own IsBusy, and starting one neither blocks nor waits for
    ''' another.
    ''' </summary>
    Friend WithEvents ExportWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ImportWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents CalcWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents RedrawWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FromLabel As System.Windows.Forms.Label
    Friend WithEvents ToLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' DateTimePicker.Value is always a full DateTime. A picker that shows only a date still
    ''' carries a time of day, and comparing the FromPicker and ToPicker values compares those times
    ''' as well.
    ''' </summary>
    Friend WithEvents FromPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ClockGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents ToPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents SinceLabel As System.Windows.Forms.Label
    Friend WithEvents UntilLabel As System.Windows.Forms.Label
    Friend WithEvents CleanupWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents FillCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OutlineCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents LineLabel As System.Windows.Forms.Label
    Friend WithEvents WidthLabel As System.Windows.Forms.Label
    Friend WithEvents StyleLabel As System.Windows.Forms.Label
    Friend WithEvents DashedCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents DottedCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents BoldCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ItalicCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UnderlineCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents OpacityEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents SmoothingCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CompassGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents ColorGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SwatchLabel As System.Windows.Forms.Label
    Friend WithEvents LineGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FontGroup As System.Windows.Forms.GroupBox
    Friend WithEvents BoldOption As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ItalicOption As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents UnderlineOption As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents TabPageFont As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents TabPageColor As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ScaleGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MinScaleLabel As System.Windows.Forms.Label
    Friend WithEvents MaxScaleLabel As System.Windows.Forms.Label
    Friend WithEvents MinScaleEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents MaxScaleEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents MarginGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MarginLabel As System.Windows.Forms.Label
    Friend WithEvents ModeGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons with AutoCheck on clear the others that share their parent control.
    ''' ModeManualRadio, ModeAutoRadio and ModeOffRadio act as one choice only while they sit in the
    ''' same container, whatever their field order.
    ''' </summary>
    Friend WithEvents ModeManualRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ManualValueEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ModeAutoRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ModeOffRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AutoRangeEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents WidthCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents PaddingGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SizeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents WidthEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents HeightEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents XOffsetLabel As System.Windows.Forms.Label
    Friend WithEvents YOffsetLabel As System.Windows.Forms.Label
    Friend WithEvents XOffsetEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents YOffsetEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LeftLabel As System.Windows.Forms.Label
    Friend WithEvents RightLabel As System.Windows.Forms.Label
    Friend WithEvents BarGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents TopLabel As System.Windows.Forms.Label
    Friend WithEvents BottomLabel As System.Windows.Forms.Label
    Friend WithEvents ThicknessEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LegendGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LegendTitleLabel As System.Windows.Forms.Label
    Friend WithEvents LegendItemLabel As System.Windows.Forms.Label
    Friend WithEvents LegendColorLabel As System.Windows.Forms.Label
    Friend WithEvents LegendSizeLabel As System.Windows.Forms.Label
    Friend WithEvents LegendPosLabel As System.Windows.Forms.Label
    Friend WithEvents LegendNoteLabel As System.Windows.Forms.Label
    Friend WithEvents NotesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NotesLabel As System.Windows.Forms.Label
    Friend WithEvents FilterOptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SortGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DisplayGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DisplayLabel As System.Windows.Forms.Label
    Friend WithEvents SortLabel As System.Windows.Forms.Label
    Friend WithEvents RangeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RangeStartLabel As System.Windows.Forms.Label
    Friend WithEvents RangeEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents RangeUnitLabel As System.Windows.Forms.Label
    Friend WithEvents UnitCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents FormatLabel As System.Windows.Forms.Label
    Friend WithEvents FormatCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor
    ''' <summary>
    ''' An Area series fills the region below its line. A FastLine series draws a plain line with
    ''' fewer formatting options than a Line series.
    ''' </summary>
    Friend WithEvents AreaSeries As Steema.TeeChart.Styles.Area
    Friend WithEvents FastLineSeries As Steema.TeeChart.Styles.FastLine
    Friend WithEvents AreaLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewChart As Steema.TeeChart.TChart
    Friend WithEvents OverviewChart As Steema.TeeChart.TChart
    Friend WithEvents OverviewArea As Steema.TeeChart.Styles.Area
    Friend WithEvents OverviewFastLine As Steema.TeeChart.Styles.FastLine
    ''' <summary>
    ''' OkButton and CancelDialogButton are plain Buttons. When a Button's DialogResult is set,
    ''' clicking it on a form shown with ShowDialog closes that form and returns that result.
    ''' </summary>
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelDialogButton As System.Windows.Forms.Button
    Friend WithEvents ImportDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GainEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents OffsetEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents LiveChart As Steema.TeeChart.TChart
    Friend WithEvents LiveLineOne As Steema.TeeChart.Styles.FastLine
    Friend WithEvents LiveLineTwo As Steema.TeeChart.Styles.FastLine
    Friend WithEvents LiveLineThree As Steema.TeeChart.Styles.FastLine
    Friend WithEvents LiveLineFour As Steema.TeeChart.Styles.FastLine
    Friend WithEvents LiveArea As Steema.TeeChart.Styles.Area
    ''' <summary>
    ''' System.Timers.Timer raises Elapsed on a thread-pool thread unless SynchronizingObject is
    ''' set. Handlers that touch controls need that property or must marshal through Invoke, and
    ''' Elapsed calls can overlap when a handler runs longer than Interval.
    ''' </summary>
    Friend WithEvents SampleTimer As System.Timers.Timer
    Friend WithEvents SampleCountLabel As System.Windows.Forms.Label
    Friend WithEvents RateLabelTwo As System.Windows.Forms.Label
    Friend WithEvents ChannelLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Each BindingSource sits between a data source and the controls bound to it and tracks a
    ''' current Position. Moving the position on one source changes only what its own bound controls
    ''' show.
    ''' </summary>
    Friend WithEvents EntriesSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' A typed DataSet holds its tables in memory. Table adapters fill those tables from the
    ''' database and write back only when their Update is called, so edits made in between exist
    ''' only in memory.
    ''' </summary>
    Friend WithEvents TrainerDataSet As PerformanceTrainerProDBDataSet
    Friend WithEvents ResultsAdapter As RecordTableAdapter3
    Friend WithEvents SessionSource As System.Windows.Forms.BindingSource
    Friend WithEvents WorkoutsAdapter As RecordTableAdapter4
    Friend WithEvents WorkoutsSource As System.Windows.Forms.BindingSource
    Friend WithEvents UserWorkoutsAdapter As ItemsTableAdapter
    Friend WithEvents UserWorkoutsSource As System.Windows.Forms.BindingSource
    Friend WithEvents ReportsAdapter As RecordTableAdapter5
    Friend WithEvents ReportsSource As System.Windows.Forms.BindingSource
    Friend WithEvents StagesAdapter As RecordTableAdapter
    Friend WithEvents UsersSource As System.Windows.Forms.BindingSource
    Friend WithEvents UsersAdapter As OleDbTableAdapter
    Friend WithEvents AutoStartCheck As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' PollTimer and WatchdogTimer follow the same threading rules as RefreshTimer, and their
    ''' workers the same rules as LoadWorker.
    ''' </summary>
    Friend WithEvents PollTimer As System.Timers.Timer
    Friend WithEvents PollWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents WatchdogTimer As System.Timers.Timer
    Friend WithEvents WatchdogWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
    Friend WithEvents ConnectionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ConnectionLabel As System.Windows.Forms.Label
    Friend WithEvents ThresholdGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ThresholdLabel As System.Windows.Forms.Label
    Friend WithEvents ThresholdEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents ThresholdUnitLabel As System.Windows.Forms.Label
    Friend WithEvents HysteresisEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents AlertCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ResultsSource As System.Windows.Forms.BindingSource
    Friend WithEvents ReadingsAdapter As RecordTableAdapter2
    Friend WithEvents ResultsWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ResultsLabel As System.Windows.Forms.Label
    Friend WithEvents ResizeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Resizer As Softgroup.NetResize.NetResize
    Friend WithEvents DockNorth As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DockSouth As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DockWest As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DockEast As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents ReportCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ReportViewer As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents PrintAllButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents SaveButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents RefreshButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CloseButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents ProfileCombo As Infragistics.Win.UltraWinEditors.UltraComboEditor
    ''' <summary>
    ''' DeviceCombo is a standard Windows Forms ComboBox, while ProfileCombo and the other combos
    ''' are UltraComboEditor controls. Reading the selection therefore goes through different
    ''' properties for the two kinds.
    ''' </summary>
    Friend WithEvents DeviceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TrackCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents ZoomCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents GridLinesCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents TooltipCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents LegendVisibleCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents AxisCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents CrosshairCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor

    ''' <summary>
    ''' _isLoaded and _isRunning start False through explicit initializers. A Boolean field is False
    ''' without one too, so these initializers only make the starting state visible.
    ''' </summary>
    Private _isLoaded As Boolean = False
    Private _isRunning As Boolean = False
    ''' <summary>
    ''' InputLocked and the Is flags below are Public fields, not properties. Any code holding a
    ''' reference to the form can change them directly, with no check or change notification.
    ''' </summary>
    Public InputLocked As Boolean = False
    ''' <summary>
    ''' IsPaused and _isPaused are separate fields, because VB name matching ignores case but not
    ''' the underscore; pause and the typed-input capture both use _isPaused.
    ''' </summary>
    Public IsPaused As Boolean
    Public IsConnected As Boolean = False
    Public IsCalibrated As Boolean = False
    ''' <summary>
    ''' IsDirty and IsDirty2 are independent flags; setting one does not set the other.
    ''' </summary>
    Public IsDirty As Boolean = False
    Public IsSimulated As Boolean = False
    Public IsReady As Boolean = False
    Public IsFiltered As Boolean = False
    Public IsArmed As Boolean = False
    ''' <summary>
    ''' Eight flag bits, values 0 to 255. Byte arithmetic that goes past 255 throws
    ''' OverflowException unless integer overflow checks are turned off.
    ''' </summary>
    Private _channelMask As Byte
    ''' <summary>
    ''' _statusMask has the same Byte range as _channelMask and starts at 0, with no bits set.
    ''' Setting a bit with Or, for example 0 Or 4 giving 4, cannot overflow, whereas adding values
    ''' can.
    ''' </summary>
    Private _statusMask As Byte
    ''' <summary>
    ''' This field is Public with no initializer, so it is Nothing until some code assigns a
    ''' connection string.
    ''' </summary>
    Public DatabaseConnection As String
    ''' <summary>
    ''' Declared without New or WithEvents, this viewer is Nothing until assigned. Any event
    ''' handlers on it have to be attached with AddHandler.
    ''' </summary>
    Private _printViewer As Microsoft.Reporting.WinForms.ReportViewer
    ''' <summary>
    ''' One ReportDataSource instance is created with the form and kept for its whole lifetime.
    ''' </summary>
    Private _reportDataSource As New Microsoft.Reporting.WinForms.ReportDataSource()
    Private _commsLost As Boolean = False
    ''' <summary>
    ''' Typed as SplashForm with no initializer, the field starts as Nothing. A form stored here
    ''' keeps its window resources until it is disposed.
    ''' </summary>
    Private _calibrationData As SplashForm
    Private _isAddingRow As Boolean = False
    ''' <summary>
    ''' Single keeps about seven significant digits. At 3600 seconds the step between representable
    ''' values is 2^-12, about 0.00024 s, and the step grows as elapsed time does.
    ''' </summary>
    Private _elapsedSeconds As Single
    ''' <summary>
    ''' Field initializers run inside New before InitializeComponent, so _segmentStart and _lastTick
    ''' hold the time the form was built, not when a session starts. Until they are reset, intervals
    ''' measured from them include startup time.
    ''' </summary>
    Private _segmentStart As DateTime = DateTime.Now
    ''' <summary>
    ''' _intervals starts as Nothing. When a TimeSpan array is created with a size, every slot holds
    ''' a zero-length span until it is set.
    ''' </summary>
    Private _intervals As TimeSpan()
    Private _lastTickSeconds As Single
    ''' <summary>
    ''' DateTime.Now is local time. The difference between two readings can jump by the size of a
    ''' clock or daylight-saving change, for example one hour, within a session.
    ''' </summary>
    Private _lastTick As DateTime = DateTime.Now
    ''' <summary>
    ''' Zero ticks, so elapsed time starts at 00:00:00.
    ''' </summary>
    Private _elapsed As TimeSpan = New TimeSpan(0L)
    Private _userId As Integer = 0
    ''' <summary>
    ''' A stored tree node stays reachable after it is removed from its tree. This reference can
    ''' therefore point to a node that is no longer shown.
    ''' </summary>
    Private _lastUserNode As Infragistics.Win.UltraWinTree.UltraTreeNode = Nothing
    ''' <summary>
    ''' The Single fields from _distanceDelta down to _elapsedMilliseconds have no initializers and
    ''' start at 0.0.
    ''' </summary>
    Private _distanceDelta As Single
    Private _marginTop As Single
    Private _marginRight As Single
    Private _marginBottom As Single
    Private _gainA As Single
    Private _gainB As Single
    Private _scaleX As Single
    Private _scaleY As Single
    ''' <summary>
    ''' Adding a small Single increment to a large Single total loses the low digits. At a total of
    ''' 3600, adding 0.0001 leaves the total unchanged, because that is less than half the 0.00024
    ''' step between representable values there.
    ''' </summary>
    Private _elapsedIncrement As Single
    Private _elapsedMilliseconds As Single
    ''' <summary>
    ''' This field starts at 1.0 rather than the default 0. A Single divided by 0 gives Infinity or
    ''' NaN instead of throwing, so a quotient with this field as divisor stays finite from the
    ''' start.
    ''' </summary>
    Private _elapsedSeconds2 As Single = 1.0F
    Private IsCollectingInput As Boolean = False
    ''' <summary>
    ''' InputBuffer starts as String.Empty rather than Nothing, so Length and concatenation work
    ''' immediately; appending "5" yields "5". Each concatenation builds a new String.
    ''' </summary>
    Private InputBuffer As String = String.Empty
    ''' <summary>
    ''' _mode is a plain Integer, so nothing limits it to a set of named values. Any Integer can be
    ''' stored in it.
    ''' </summary>
    Private _mode As Integer = 0
    Private _isConnecting As Boolean = False
    Private _isPaused As Boolean = False
    ''' <summary>
    ''' CurrentSettings, PrintDocument and ActiveTracker are created by field initializers, so any
    ''' Handles clauses on them are bound before InitializeComponent runs.
    ''' </summary>
    Friend WithEvents CurrentSettings As New SettingsModel()
    Private _progress As Single
    ''' <summary>
    ''' A Bitmap holds GDI+ resources that Dispose releases. Assigning a new Bitmap here without
    ''' disposing the old one leaves the old resources alive until the garbage collector finalizes
    ''' it.
    ''' </summary>
    Private _captureBitmap As System.Drawing.Bitmap
    ''' <summary>
    ''' PrintDocument has the same name as its own type, so inside this class unqualified
    ''' PrintDocument is this field. Its PrintPage event runs once per page until a handler sets
    ''' HasMorePages to False.
    ''' </summary>
    Friend WithEvents PrintDocument As New System.Drawing.Printing.PrintDocument()
    ''' <summary>
    ''' AlarmSound and ChimeSound start as Nothing and need a SoundPlayer assigned before Play is
    ''' called. A SoundPlayer whose sound was not loaded beforehand loads it on the first play,
    ''' which can hold up the caller.
    ''' </summary>
    Private AlarmSound As System.Media.SoundPlayer
    Private ChimeSound As System.Media.SoundPlayer
    Private _isAlerting As Boolean = False
    Private IsWorkoutRunning As Boolean = False
    ''' <summary>
    ''' IsLoadComplete is Friend, unlike the Private flags around it. Code elsewhere in the assembly
    ''' can read or set it.
    ''' </summary>
    Friend IsLoadComplete As Boolean = False
    Private SkipExitPrompt As Boolean = False
    ''' <summary>
    ''' The literal fits in Integer, so it is stored as a boxed Integer; reading it back as a number
    ''' needs a conversion such as CInt.
    ''' </summary>
    Private ConfigValue As Object = 2067210799
    Private ConfigIndex As Integer
    ''' <summary>
    ''' Typed DataTable and row fields start as Nothing. Reading Rows, Count or a column through
    ''' this field before it is assigned throws NullReferenceException.
    ''' </summary>
    Private _resultsTable As PerformanceTrainerProDBDataSet.DataResultsDataTable
    Friend Settings As UnitSettings
    Friend _currentSample As AppSettings
    ''' <summary>
    ''' Samples starts as Nothing, as does any array field without an initializer. If AppSettings is
    ''' a class, _currentSample and an element of Samples can refer to the same instance; if it is a
    ''' structure, each holds its own copy.
    ''' </summary>
    Friend Samples As AppSettings()
    Friend DisplayFlags As ChartOptions
    Friend TrainerState As TrainerStatus
    ''' <summary>
    ''' Logger is created by a field initializer, so it exists before InitializeComponent runs. Code
    ''' in New and in every handler can use it without a Nothing check, but an exception from
    ''' LogWriter's constructor stops the form from being created.
    ''' </summary>
    Friend Logger As New LogWriter()
    ''' <summary>
    ''' TmCommClient has no initializer and stays Nothing until it is assigned.
    ''' </summary>
    Private TmCommClient As TMCommLib.TMComm
    ''' <summary>
    ''' _isLoading and IsLoading are distinct fields for the same reason as IsPaused and _isPaused.
    ''' </summary>
    Private _isLoading As Boolean
    Private IsLoading As Boolean
    Private _commPortOpen As Boolean = False
    Private _isActive As Boolean = False
    Private _alertActive As Boolean = False
    ''' <summary>
    ''' A DataView presents a sorted or filtered view of one DataTable without copying its rows.
    ''' Edits made through the view change the table itself.
    ''' </summary>
    Private _dataView As System.Data.DataView
    Friend ChannelIndex As Integer = 0
    ''' <summary>
    ''' AppPath starts as an empty string. Path.Combine("", "a.txt") returns just "a.txt", which
    ''' resolves against the current directory until AppPath is set.
    ''' </summary>
    Friend AppPath As String = String.Empty
    ''' <summary>
    ''' _overflowAreaEnabled starts True, unlike most of the flags here, which start False.
    ''' </summary>
    Private _overflowAreaEnabled As Boolean = True
    Friend EditRequested As Boolean = False
    Friend SelectedDataKey As Integer
    Private _isVisible As Boolean = False
    ''' <summary>
    ''' ResolveString runs while the form is being constructed. An exception from it propagates out
    ''' of New and the form is never created.
    ''' </summary>
    Private _previousTabKey As String = StringResolver.ResolveString(-1776958470)
    ''' <summary>
    ''' MainForm is NotInheritable, so no subclass can exist. Protected access on this field
    ''' therefore reaches exactly as far as Private.
    ''' </summary>
    Protected ExplorerBarFilter As New ExplorerBarElementFilter()
    ''' <summary>
    ''' The registry object is created during construction. Any exception from its constructor stops
    ''' the form from being created.
    ''' </summary>
    Private _registry As New NGSRegistry.clsNGSRegistry()
    Private _previousTime As Single = 0.0F
    ''' <summary>
    ''' CStr(0) yields "0".
    ''' </summary>
    Private _defaultText As String = CStr(0)
    ''' <summary>
    ''' The Single fields from _barWidth down to _runningWork all start at 0.0, and _pointCount
    ''' starts at 0.
    ''' </summary>
    Private _barWidth As Single = 0.0F
    Private _barHeight As Single = 0.0F
    Private _lapCaloriesStart As Single = 0.0F
    Private _runningDistance As Single = 0.0F
    Private _runningVertDist As Single = 0.0F
    Private _runningWork As Single = 0.0F
    Private _pointCount As Integer = 0
    Private IsDirty2 As Boolean = False
    ''' <summary>
    ''' _columnIndex, _dataResultsId and _currentIndex have no initializers and start at 0. Because
    ''' 0 is also a valid first index, these fields cannot tell an unset value from the first one.
    ''' </summary>
    Private _columnIndex As Integer
    Private _dataResultsId As Integer
    Private _currentIndex As Integer
    Private _currentResult As PerformanceTrainerProDBDataSet.ResultsRow
    ''' <summary>
    ''' Starts as Nothing; code reading it must check before indexing it or reading Length.
    ''' </summary>
    Private _results As PerformanceTrainerProDBDataSet.ResultsRow() = Nothing
    ''' <summary>
    ''' Double keeps about 15 to 16 significant digits. The cursor positions stored here therefore
    ''' keep far more precision than the Single fields above.
    ''' </summary>
    Private _cursorXValue As Double
    Private _cursorX As Double
    ''' <summary>
    ''' This array and the others down to _pace start as Nothing. Reading Length or an element
    ''' before one is assigned throws NullReferenceException.
    ''' </summary>
    Private _intervalSeconds As Double()
    Private _intervalSpeeds As Double()
    Private _inclineProfile As Double()
    Private _intervalDistances As Double()
    ''' <summary>
    ''' _intervalIndex starts at 0. Valid indices into an array run from 0 to Length - 1, so an
    ''' interval array of 4 elements accepts 0 to 3.
    ''' </summary>
    Private _intervalIndex As Integer
    ''' <summary>
    ''' _cumulativeTime and _cumulativeDistance are Single, while _minTime and _totalDistance are
    ''' Double. Mixing them in one expression widens the Single values to Double, which adds no
    ''' precision the Single values never had.
    ''' </summary>
    Private _cumulativeTime As Single = 0.0F
    Private _cumulativeDistance As Single = 0.0F
    Private _minTime As Double = 0.0
    Private _totalDistance As Double = 0.0
    Private _workoutDescription As String = String.Empty
    Private _finishTimes As Single()
    Private _baselineDistances As Single()
    Private _rawC As Single()
    Private _elevations As Single()
    Private _baseline As Single = 0.0F
    Private _sampleTimes As Single()
    Private _distances As Double()
    Private _speeds As Double()
    Private _elevations2 As Double()
    Private _mets As Double()
    Private _workPerHour As Double()
    Private _heartRate As Double()
    Private _pace As Double()
    ''' <summary>
    ''' _alarmLooping starts False. _previousNodeText has no initializer, so it starts as Nothing
    ''' rather than an empty string.
    ''' </summary>
    Private _alarmLooping As Boolean = False
    Private _previousNodeText As String
    ''' <summary>
    ''' Short holds -32768 to 32767; converting a larger Integer with CShort throws
    ''' OverflowException.
    ''' </summary>
    Private _deviceId As Short
    Private _portId As Short
    Private _channelId As Short
    Private _threshold As Single
    Private _description As String
    ''' <summary>
    ''' _rowCount, _columnCount and _pageCount are also Short. In Visual Basic, Short plus Short
    ''' yields a Short, so 32767 + 1 throws OverflowException when overflow checks are on.
    ''' </summary>
    Private _rowCount As Short
    Private _columnCount As Short
    Private _pageCount As Short
    ''' <summary>
    ''' _gainValue, _offsetValue and _limitValue start at 0.0. A Single divided by one of them while
    ''' it is still 0 gives Infinity or NaN rather than an exception.
    ''' </summary>
    Private _gainValue As Single
    Private _offsetValue As Single
    Private _limitValue As Single
    ''' <summary>
    ''' MinLevel and MaxLevel are Friend and both start at 0.0. Until they are set, the range they
    ''' describe has zero width.
    ''' </summary>
    Friend MinLevel As Single
    Friend MaxLevel As Single
    ''' <summary>
    ''' Created empty so the field is never Nothing at start. Its ListView property stays Nothing
    ''' until the item is added to a list.
    ''' </summary>
    Private _selectedItem As New System.Windows.Forms.ListViewItem()
    Friend WithEvents ActiveTracker As New ChannelTracker()

    ''' <summary>
    ''' BitBlt copies a pixel rectangle from the hdcSrc device context to hdcDest, and dwRop picks
    ''' the raster operation. Both contexts must stay valid for the duration of the call.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    ''' <summary>
    ''' mouse_event synthesizes input at the system level, so it reaches whatever window is under
    ''' the cursor, not only this form. dwFlags selects moves and button presses; dx and dy are
    ''' relative movement unless the absolute flag is set.
    ''' </summary>
    <DllImport("user32", EntryPoint:="mouse_event")>
    Friend Shared Function MouseEvent(ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer) As Integer
    End Function

    ''' <summary>
    ''' wFlags decides whether nPosition is read as a command identifier or as a zero-based item
    ''' position.
    ''' </summary>
    <DllImport("user32", EntryPoint:="DeleteMenu")>
    Private Shared Function DeleteMenu(ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
    End Function

    ''' <summary>
    ''' With bRevert zero this returns a handle to a copy of the window menu that can be changed;
    ''' nonzero restores the default menu instead. The handle belongs to the window and the caller
    ''' does not destroy it.
    ''' </summary>
    <DllImport("user32", EntryPoint:="GetSystemMenu")>
    Private Shared Function GetSystemMenu(ByVal hWnd As IntPtr, ByVal bRevert As Integer) As IntPtr
    End Function

#Region "Constructors"

    ''' <summary>
    ''' The cursor tools are wired only after InitializeComponent, because AddHandler on a field
    ''' that is still Nothing throws NullReferenceException.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        AddHandler MainChartCursor.Change, AddressOf OnChartCursorChanged
        ' Handlers attached with AddHandler are not moved when the field is reassigned, unlike
        ' Handles clauses. A new cursor tool instance needs its own AddHandler.
        AddHandler SecondaryChartCursor.Change, AddressOf OnCursorChanged
    End Sub
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when this is called from the finalizer, and other managed objects
        ' must not be touched then. So _components is disposed only on an explicit Dispose, and
        ' the Nothing check covers a form whose container was never created.
        If disposing AndAlso _components IsNot Nothing Then
            ' This disposes each component that was added to this container. Controls on the form
            ' are not in it; MyBase.Dispose disposes them through the form's Controls collection.
            _components.Dispose()
        End If
        ' Runs whether disposing is True or False, so the base form always gets to release its
        ' window handle.
        MyBase.Dispose(disposing)
    End Sub

End Class

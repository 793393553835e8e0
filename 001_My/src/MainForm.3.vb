Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are Friend and WithEvents, so any code in the assembly can replace them. A
    ''' method with a Handles clause on one of them follows the field: assigning a new control moves
    ''' the handler to it, and setting the field to Nothing detaches the handler.
    ''' </summary>
    Friend WithEvents _navigationTree As UltraTree
    Friend WithEvents _settingsContainer As UltraExplorerBarContainerControl
    Friend WithEvents _channelContainer As UltraExplorerBarContainerControl
    Friend WithEvents _alarmContainer As UltraExplorerBarContainerControl
    Friend WithEvents _scheduleContainer As UltraExplorerBarContainerControl
    Friend WithEvents _historyContainer As UltraExplorerBarContainerControl
    Friend WithEvents _exportContainer As UltraExplorerBarContainerControl
    Friend WithEvents _calibrationContainer As UltraExplorerBarContainerControl
    Friend WithEvents _diagnosticsContainer As UltraExplorerBarContainerControl
    Friend WithEvents _networkContainer As UltraExplorerBarContainerControl
    Friend WithEvents _advancedContainer As UltraExplorerBarContainerControl
    Friend WithEvents _hintLabel As Label
    Friend WithEvents _settingsBar As UltraExplorerBar
    Friend WithEvents _channelBar As UltraExplorerBar
    Friend WithEvents _alarmBar As UltraExplorerBar
    Friend WithEvents _scheduleBar As UltraExplorerBar
    Friend WithEvents _historyBar As UltraExplorerBar
    ''' <summary>
    ''' Controls placed on a shared controls page show on every tab of its tab control, not only on
    ''' the selected tab.
    ''' </summary>
    Friend WithEvents _sharedTabPage As UltraTabSharedControlsPage
    Friend WithEvents _secondaryTabs As UltraTabControl
    Friend WithEvents _secondaryPageOne As UltraTabPageControl
    Friend WithEvents _secondaryPageTwo As UltraTabPageControl
    Friend WithEvents _secondaryPageThree As UltraTabPageControl
    ''' <summary>
    ''' Only Infragistics namespaces are imported, so the Dundas and TeeChart types are written with
    ''' their full namespace names.
    ''' </summary>
    Friend WithEvents _dialGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _dialLabel As Label
    Friend WithEvents _needleGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _levelGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _pressureGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _tempGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _startTimeLabel As Label
    Friend WithEvents _endTimeLabel As Label
    Friend WithEvents _durationLabel As Label
    Friend WithEvents _sampleLabel As Label
    Friend WithEvents _pointLabel As Label
    Friend WithEvents _cursorLabel As Label
    Friend WithEvents _gainLabel As Label
    Friend WithEvents _offsetValueLabel As Label
    Friend WithEvents _limitLabel As Label
    Friend WithEvents _baselineLabel As Label
    Friend WithEvents _peakLabel As Label
    Friend WithEvents _troughLabel As Label
    Friend WithEvents _marginValueLabel As Label
    Friend WithEvents _spanLabel As Label
    Friend WithEvents _stepValueLabel As Label
    Friend WithEvents _resolutionLabel As Label
    Friend WithEvents _exportButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _importButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _axisGroup As GroupBox
    Friend WithEvents _axisNameLabel As Label
    Friend WithEvents _axisUnitLabel As Label
    Friend WithEvents _axisContainer As UltraExplorerBarContainerControl
    Friend WithEvents _rangeLabel As Label
    Friend WithEvents _minimumLabel As Label
    Friend WithEvents _maximumLabel As Label
    Friend WithEvents _precisionLabel As Label
    Friend WithEvents _pressureDial As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _minEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents _maxEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents _gaugeGroup As GroupBox
    Friend WithEvents _gaugeSmall As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _logoBox As PictureBox
    Friend WithEvents _bottomPanel As Panel
    ''' <summary>
    ''' A grid bag layout manager positions the controls of its container from their layout
    ''' constraints, so directly set locations and sizes do not last.
    ''' </summary>
    Friend WithEvents _layoutManager As UltraGridBagLayoutManager
    Friend WithEvents _secondaryChart As Steema.TeeChart.TChart
    Friend WithEvents _tertiaryChart As Steema.TeeChart.TChart
    Friend WithEvents _gaugeOne As Dundas.Gauges.WinControl.GaugeContainer
End Class

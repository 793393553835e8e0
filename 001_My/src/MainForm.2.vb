Imports TMCommLib
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinSchedule
Imports Microsoft.VisualBasic.FileIO

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field here is WithEvents, so a Handles clause anywhere in MainForm binds to it.
    ''' Assigning another control to one of these fields moves its handlers to the new instance and
    ''' drops them from the old one.
    ''' </summary>
    Friend WithEvents _endLabel As System.Windows.Forms.Label
    Friend WithEvents _stepLabel As System.Windows.Forms.Label
    Friend WithEvents _startEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents _endEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents _addButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _removeButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _clearButton As Infragistics.Win.Misc.UltraButton
    Friend WithEvents _intervalLabel As System.Windows.Forms.Label
    Friend WithEvents _intervalEditor As Infragistics.Win.UltraWinEditors.UltraNumericEditor
    Friend WithEvents _showGridCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _showLegendCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _showMarkersCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _autoScaleCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _smoothCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _logScaleCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _invertCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _xAxisLabel As System.Windows.Forms.Label
    Friend WithEvents _yAxisLabel As System.Windows.Forms.Label
    Friend WithEvents _zAxisLabel As System.Windows.Forms.Label
    Friend WithEvents _unitsLabel As System.Windows.Forms.Label
    Friend WithEvents _titleLabel As System.Windows.Forms.Label
    Friend WithEvents _optionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents _speedGauge As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents _seriesOne As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesTwo As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesThree As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesFour As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesFive As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesSix As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesSeven As Steema.TeeChart.Styles.Line
    ''' <summary>
    ''' Declaring this cursor tool among the line series sets no order or ownership on any chart.
    ''' Field order in a class has no runtime effect.
    ''' </summary>
    Friend WithEvents _cursorToolMain As Steema.TeeChart.Tools.CursorTool
    Friend WithEvents _seriesEight As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesNine As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesTen As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesEleven As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesTwelve As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesThirteen As Steema.TeeChart.Styles.Line
    Friend WithEvents _seriesFourteen As Steema.TeeChart.Styles.Line
    Friend WithEvents _cursorToolSecondary As Steema.TeeChart.Tools.CursorTool
    Friend WithEvents _valueLabel As System.Windows.Forms.Label
    Friend WithEvents _timeLabel As System.Windows.Forms.Label
    Friend WithEvents _enableAlarmCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _enableLogCheck As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents _alarmLabel As System.Windows.Forms.Label
    Friend WithEvents _logLabel As System.Windows.Forms.Label
    Friend WithEvents _hostGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Private, unlike the Friend controls around it: only MainForm, across all of its partial
    ''' files, can reach the host and port editors. Other classes in the assembly cannot read or set
    ''' them directly.
    ''' </summary>
    Private WithEvents _hostTextBox As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Private WithEvents _portTextBox As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents _hostLabel As System.Windows.Forms.Label
    Friend WithEvents _portLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Also Private, so only MainForm can show this dialog or read the file it returns.
    ''' </summary>
    Private WithEvents _openDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _mainChart As Steema.TeeChart.TChart
    Friend WithEvents _mainSeriesOne As Steema.TeeChart.Styles.Line
    Friend WithEvents _mainSeriesTwo As Steema.TeeChart.Styles.Line
    Friend WithEvents _mainSeriesThree As Steema.TeeChart.Styles.Line
    Friend WithEvents _mainSeriesFour As Steema.TeeChart.Styles.Line
    Friend WithEvents _mainSeriesFive As Steema.TeeChart.Styles.Line
    Friend WithEvents _mainSeriesSix As Steema.TeeChart.Styles.Line
    Friend WithEvents _mainSeriesSeven As Steema.TeeChart.Styles.Line
    Friend WithEvents _averageLabel As System.Windows.Forms.Label
    Friend WithEvents _sumLabel As System.Windows.Forms.Label
End Class

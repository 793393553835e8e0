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
End Class

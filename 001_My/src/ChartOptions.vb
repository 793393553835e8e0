''' <summary>
''' Which of the seven series of the result charts are shown (MainForm.DisplayFlags), in series
''' order: distance, filtered, elevation, heart rate, pace, METs, resampled. A value type, so the
''' field needs no New.
''' </summary>
Friend Structure ChartOptions
    Public ShowSeries1 As Boolean
    Public ShowSeries2 As Boolean
    Public ShowSeries3 As Boolean
    Public ShowSeries4 As Boolean
    Public ShowSeries5 As Boolean
    Public ShowSeries6 As Boolean
    Public ShowSeries7 As Boolean
End Structure

''' <summary>
''' One sample of a running session: the current one (MainForm._currentSample) or one lap's
''' (MainForm.Samples). A value type, so a field or an array element holds its own copy and needs
''' no New. Speed is in the shown speed unit and Elevation is the incline percent; Time is the
''' elapsed seconds, tpm the same in minutes (the x of the charts), tp in milliseconds and s_tm as
''' text. Distance, DistBike (the vertical distance climbed) and Work are totals in the shown
''' units, WorkPerHour their rate, WalkFact the METs and Pace the minutes per distance unit.
''' </summary>
Friend Structure AppSettings
    Public Speed As Single
    Public Elevation As Single
    Public Time As Single
    Public tpm As Single
    Public tp As String
    Public s_tm As String
    Public Distance As Single
    Public DistBike As Single
    Public Work As Single
    Public WorkPerHour As Single
    Public WalkFact As Single
    Public Pace As Single
    Public HeartRate As Integer
    Public AcIntensity As Single
    Public Value1, Value2, Value3, Value4, Value5, Value6, Value7, Value8, Value9 As Single
    Public Text1 As String
    Public Count As Integer

    ''' <summary>The belt speed under its other name: Speed.</summary>
    Public ReadOnly Property velTapis As Single
        Get
            Return Speed
        End Get
    End Property

    ''' <summary>The incline under its other name: Elevation.</summary>
    Public Property Incline As Single
        Get
            Return Elevation
        End Get
        Set(ByVal value As Single)
            Elevation = value
        End Set
    End Property

    ''' <summary>The distance under its other name: Distance.</summary>
    Public ReadOnly Property HorzDist As Single
        Get
            Return Distance
        End Get
    End Property
End Structure

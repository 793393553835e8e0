''' <summary>
''' The units chosen in the settings (MainForm.Settings), as the texts of their controls: the five
''' unit combos, the sample rate (SampPerSecUnit), the unit system (Metricsystem, the mode combo,
''' also the weight unit) and the gauge range preset (DefaultDuration). A value type, so the field
''' needs no New. PowerUnit, TimeUnit, TemperatureUnit and ForceUnit (only shown in labels) and
''' Mode (a workout mode an older piece compares) are set nowhere.
''' </summary>
Friend Structure UnitSettings
    Public DistanceUnits As String
    Public PaceUnits As String
    Public VertDistUnits As String
    Public SpeedUnits As String
    Public WorkUnits As String
    Public SampPerSecUnit As String
    Public Metricsystem As String
    Public PowerUnit As String
    Public TimeUnit As String
    Public TemperatureUnit As String
    Public ForceUnit As String
    Public Mode As String

    Private _defaultDuration As String

    ''' <summary>The gauge range preset (the model combo's text). Empty, not Nothing, until a settings
    ''' load or save sets it: the chart axis minimum reads it with Contains.</summary>
    Public Property DefaultDuration As String
        Get
            Return If(_defaultDuration, String.Empty)
        End Get
        Set(value As String)
            _defaultDuration = value
        End Set
    End Property

    ''' <summary>The gauge range preset under its other name: DefaultDuration.</summary>
    Public ReadOnly Property GaugeRange As String
        Get
            Return DefaultDuration
        End Get
    End Property

    ''' <summary>The distance unit under its other name: DistanceUnits.</summary>
    Public ReadOnly Property DistanceUnit As String
        Get
            Return DistanceUnits
        End Get
    End Property

    ''' <summary>The distance unit again, as the chart of the recorder reads it: DistanceUnits.</summary>
    Public ReadOnly Property SpeedUnit As String
        Get
            Return DistanceUnits
        End Get
    End Property
End Structure

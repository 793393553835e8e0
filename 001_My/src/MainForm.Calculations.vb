' Converts speeds, distances, climb, weight and energy between the treadmill's English units and
' the units shown on the form, and updates the running sample and the current lap's sample on each
' tick with time, distance, climb, energy, pace and a walking factor. The update methods share
' form fields: _currentSample, Samples, _intervals, the _running* totals and the previous-tick
' times _lastTickSeconds and _elapsedSeconds. UpdateTotals, UpdateLapTotals and UpdateCalorieRate
' read WalkFact as UpdateMets last set it, and UpdateLapTotals reads _distanceDelta as
' UpdateTotals last set it. Each update method catches any exception and logs it, so a failing
' step leaves the later fields of that call unchanged.
Imports System.Globalization
Imports System.Media

Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Unit Conversions "

    ' The formulas and the treadmill work in mph, miles, feet, pounds and kcal. With the metric
    ' item of the mode combo (Settings.Metricsystem) the values are shown in km/h, km, metres, kg
    ' and kJ; with any other item they are shown in the English units unchanged.
    Private Const KmPerMile As Single = 1.609344F

    ''' <summary>
    ''' Each converter calls this on every use, so changing Settings.Metricsystem switches every
    ''' conversion at once, with no cached state.
    ''' </summary>
    Private Function IsMetric() As Boolean
        Return Settings.Metricsystem = StringResolver.ResolveString(-1776957731)
    End Function

    ' Shown speed to mph.
    Private Function ToMph(ByVal speed As Single) As Single
        ' In metric mode the shown speed is km/h: 16.09344 km/h gives 10 mph.
        If IsMetric() Then Return speed / KmPerMile
        Return speed
    End Function

    ' Shown speed to km/h.
    Private Function ToKph(ByVal speed As Single) As Single
        If IsMetric() Then Return speed
        ' In English mode the shown speed is mph: 10 mph gives 16.09344 km/h.
        Return speed * KmPerMile
    End Function

    ' Miles to the shown distance.
    Private Function ToShownDistance(ByVal miles As Single) As Single
        ' For example, 2 miles shows as 3.218688 km in metric mode.
        If IsMetric() Then Return miles * KmPerMile
        Return miles
    End Function

    ' The shown distance back to miles; the recorder turns it into a time at the row's speed.
    Private Function ToMiles(ByVal distance As Single) As Single
        If IsMetric() Then Return distance / KmPerMile
        Return distance
    End Function

    ' Feet climbed to the shown vertical distance.
    Private Function ToShownVertDist(ByVal feet As Single) As Single
        ' 0.3048 metres per foot, so 100 ft shows as 30.48 m.
        If IsMetric() Then Return feet * 0.3048F
        Return feet
    End Function

    ' Kilocalories to the shown work.
    Private Function ToShownWork(ByVal kcal As Single) As Single
        ' 4.184 kJ per kcal, so 250 kcal shows as 1046 kJ.
        If IsMetric() Then Return kcal * 4.184F
        Return kcal
    End Function

    ' Shown weight to pounds.
    Private Function ToPounds(ByVal weight As Single) As Single
        ' The weight editor holds kilograms in metric mode; 70 kg gives about 154.32 lb, which the
        ' energy formulas turn back into about 70 kg with their 0.4536 factor.
        If IsMetric() Then Return weight / 0.45359237F
        Return weight
    End Function

    ' The belt speed goes to a treadmill set to mph (SpeedToMotorConverter) or to km/h
    ' (KPHConverter), and its reading comes back the same way to the shown speed.
    Private Function SpeedToMotorConverter(ByVal speed As Single) As Single
        Return ToMph(speed)
    End Function

    Private Function KPHConverter(ByVal speed As Single) As Single
        Return ToKph(speed)
    End Function

    ''' <summary>
    ''' The inverse of SpeedToMotorConverter: a 10 mph reading shows as 16.09344 in metric mode.
    ''' </summary>
    Private Function MotorToSpeedConverter(ByVal mph As Single) As Single
        If IsMetric() Then Return mph * KmPerMile
        Return mph
    End Function

    ''' <summary>
    ''' The inverse of KPHConverter: a 16.09344 km/h reading shows as 10 in English mode.
    ''' </summary>
    Private Function KPHToSpeedConverter(ByVal kph As Single) As Single
        If IsMetric() Then Return kph
        Return kph / KmPerMile
    End Function

#End Region

#Region " Time Computations "

    Private Sub UpdateElapsedDisplay()
        Try
            ' Int truncates, so 59.9 elapsed seconds is shown as 59.
            _currentSample.s_tm = Me.FormatSecondsAsTime(CInt(Int(_elapsed.TotalSeconds)))

            GetDialGauge().CircularGauges(StringResolver.ResolveString(-1777000812)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _elapsed.Milliseconds
            GetDialGauge().CircularGauges(StringResolver.ResolveString(-1777000716)).Pointers(StringResolver.ResolveString(-1777000731)).Value = _elapsed.Seconds

            GetDialGauge().NumericIndicators(StringResolver.ResolveString(-1777000780)).Value = _elapsed.TotalSeconds
            ' The text is rebuilt from characters 0–1, 3–4 and 6–7 of s_tm, joined with a resolved
            ' separator; if s_tm is shorter than eight characters, Substring throws and the catch
            ' logs it.
            GetTimeGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).OutOfRangeString = _currentSample.s_tm.Substring(0, 2) & StringResolver.ResolveString(-1776955327) & _currentSample.s_tm.Substring(3, 2) & StringResolver.ResolveString(-1776955327) & _currentSample.s_tm.Substring(6, 2)
            GetTimeGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 99999999.0
            ' For example, 90.5 s gives Time 90.5 and tpm about 1.508, and tp is the total
            ' milliseconds as text.
            _currentSample.Time = CType(_elapsed.TotalSeconds, Single)
            _currentSample.tp = CType(_elapsed.TotalMilliseconds, String)
            _currentSample.tpm = CType(_elapsed.TotalMinutes, Single)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ' Counter for number of seconds spent running on Tapis Roulant (s_tm)

    Private Sub UpdateCurrentLap()
        Try
            ' This is the same time bookkeeping for the lap at _currentIndex, taken from
            ' _intervals. Both Samples and _intervals need an entry at that index, or the call
            ' throws and is logged.
            Samples(_currentIndex).s_tm = Me.FormatSecondsAsTime(CInt(Int(_intervals(_currentIndex).TotalSeconds)))

            Samples(_currentIndex).Time = CType(_intervals(_currentIndex).TotalSeconds, Single)
            Samples(_currentIndex).tp = CType(_intervals(_currentIndex).TotalMilliseconds, String)
            Samples(_currentIndex).tpm = CType(_intervals(_currentIndex).TotalMinutes, Single)
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

#Region " Update Displays Before Protocols "

    Private Sub UpdateSpeedDisplay()
        Try
            ' While the hold box is checked, the speed indicators keep their last value.
            ' UpdatePaceAndAlert tests this indicator's value for zero, so that test sees the held
            ' speed.
            If Not GetHoldCheck().Checked Then
                GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.velTapis
                GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.velTapis
            End If

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub UpdateInclineDisplay()
        Try
            GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Incline
            GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = _currentSample.Incline

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

#Region " Update Displays Running Protocols "

    Private Sub UpdatePaceAndAlert()
        Try
            ' A negative gap (distance minus this interval's baseline) starts the alert, and only
            ' a positive gap ends it; a gap of exactly zero keeps the current state. For example,
            ' with a baseline of 1.20, a distance of 1.15 alerts, 1.20 stays alerting and 1.21
            ' clears.
            If GetMainTabControl().ActiveTab.Key = StringResolver.ResolveString(-1776999744) Then
                If _currentSample.Distance - _baselineDistances(_intervalIndex) < 0.0F And Not _isAlerting Then
                    GetAlertGauge().StateIndicators(StringResolver.ResolveString(-1776996341)).Value = -0.1
                    GetAlertGauge().Refresh()
                    If _alertActive Then
                        AlarmSound.PlayLooping()
                        _alarmLooping = True
                    End If
                    _isAlerting = True
                ElseIf _currentSample.Distance - _baselineDistances(_intervalIndex) > 0.0F And _isAlerting Then
                    GetAlertGauge().StateIndicators(StringResolver.ResolveString(-1776996341)).Value = 0.1
                    GetAlertGauge().Refresh()
                    If _alertActive Then
                        AlarmSound.Stop()
                    End If
                    ' This is cleared even when the sound is disabled, so a later enable can start
                    ' the loop again.
                    _alarmLooping = False
                    _isAlerting = False
                End If
                If _alertActive Then
                    ' _alarmLooping records that the looping sound has been started. If the alarm
                    ' is enabled while already behind, this starts the sound once instead of on
                    ' every call.
                    If _isAlerting And Not _alarmLooping Then
                        AlarmSound.PlayLooping()
                        _alarmLooping = True
                    End If
                Else
                    If _alertActive Then
                        AlarmSound.Stop()
                    End If
                    ' With the alarm off, the flag is cleared so that turning the alarm back on
                    ' while still behind starts the loop at the next call.
                    _alarmLooping = False
                End If
            End If

            Dim pace As Single = 0
            Dim seconds As String = CType(0, String)
            ' A zero shown speed gives a pace of 0, which avoids dividing by zero below.
            If GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = 0 Then
                GetVoltageGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = 0
            Else
                ' Pace is minutes per mile or per km, depending on the units group text: 60
                ' divided by the speed in that unit.
                If GetUnitsGroup().Text = StringResolver.ResolveString(-1777004869) Then
                    pace = 60 / ToMph(_currentSample.velTapis)
                Else
                    pace = 60 / ToKph(_currentSample.velTapis)
                End If
                ' The pace is split into whole minutes and rounded seconds. At 8 mph the pace is
                ' 7.5 min, so minutes is 7 and seconds is 30.
                Dim minutes As String = CType(Int(pace), Integer)
                pace = CType(pace - CType(minutes, Double), Single)
                seconds = CType(Math.Round(CType((pace * 60), Double)), String)
                Dim paceText As String

                If CType(seconds, Double) < 10 Then
                    paceText = minutes & NumberFormatInfo.CurrentInfo.NumberDecimalSeparator & StringResolver.ResolveString(-1776956206) & seconds
                Else
                    paceText = minutes & NumberFormatInfo.CurrentInfo.NumberDecimalSeparator & seconds
                End If
                ' The text is parsed back with the current culture's separator, so 7 min 30 s
                ' becomes 7.3, shown as 7.30. The number encodes minutes.seconds, not decimal
                ' minutes.
                pace = CType(paceText, Single)

                ' A pace above 99.99 only occurs at speeds under about 0.6 per hour; it gets one
                ' decimal so that it fits.
                If pace > 99.99 Then
                    GetVoltageGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Decimals = 1
                    GetVoltageGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = CType(pace, Double)
                Else
                    GetVoltageGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Decimals = 2
                    GetVoltageGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = CType(pace, Double)
                End If
            End If

            _currentSample.Pace = pace

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub UpdateTotals()

        Try
            ' The text is formatted from Work before this call adds the tick's energy, and its
            ' first two characters are removed.
            Dim workText As String = Format(_currentSample.Work, StringResolver.ResolveString(-1776977393))
            workText = workText.Remove(0, 2)
            ' _barWidth, _lapCaloriesStart and _barHeight only hold the previous totals within
            ' this call; UpdateLapTotals reuses them the same way.
            _barWidth = _runningDistance

            ' _lastTickSeconds holds the previous call's elapsed time. Here it becomes the step
            ' since then (120 s to 121 s gives 1), and it is reset to the elapsed time below.
            _lastTickSeconds = CType(_elapsed.TotalSeconds - _lastTickSeconds, Single)
            ' 0.00027777778 is 1/3600, so mph times seconds gives miles. For example, 6 mph for 1
            ' s covers about 0.0016667 mi.
            _distanceDelta = ToMph(_currentSample.velTapis) * 0.00027777778F * _lastTickSeconds
            _runningDistance = _barWidth + ToShownDistance(_distanceDelta)
            _currentSample.Distance = _runningDistance

            _lapCaloriesStart = _runningVertDist
            ' The incline percent times the horizontal feet (5280 per mile) gives the climb:
            ' 0.0016667 mi is 8.8 ft, which at 5% is 0.44 ft.
            _runningVertDist = CType(_currentSample.Incline * 0.01 * ToShownVertDist(_distanceDelta * 5280.0F), Single)
            _runningVertDist += _lapCaloriesStart
            _currentSample.DistBike = _runningVertDist

            _barHeight = _runningWork
            ' kcal per minute is WalkFact × 3.5 × kg / 200, then scaled to this step's seconds.
            ' With WalkFact 10 and 70 kg that is 12.25 kcal/min, or about 0.204 kcal for a 1 s
            ' step.
            _runningWork = CType(_currentSample.WalkFact * 3.5 * CType(ToPounds(CType(GetWeightEditor().Value, Single)) * 0.4536, Single) / 200 / 60 * _lastTickSeconds, Single)
            _runningWork = ToShownWork(_runningWork) + _barHeight
            _currentSample.Work = _runningWork

            _lastTickSeconds = CType(_elapsed.TotalSeconds, Single)

            GetTempGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _currentSample.Distance
            GetPressureGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _currentSample.DistBike

            GetSecondaryGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = workText
            GetSecondaryGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = _currentSample.Work

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try

    End Sub

    Private Sub UpdateLapTotals()
        Try
            ' This applies the same step scheme to the lap: _elapsedSeconds holds the lap's time
            ' at the previous call and is reset to the lap's current time at the end.
            _elapsedSeconds = CType(_intervals(_currentIndex).TotalSeconds - _elapsedSeconds, Single)
            _barWidth = ToMph(_currentSample.velTapis) * 0.00027777778F * _elapsedSeconds
            _barWidth = ToShownDistance(_barWidth) + Samples(_currentIndex).Distance
            Samples(_currentIndex).Distance = _barWidth

            ' The lap's climb is computed from _distanceDelta as left by the last UpdateTotals
            ' call, not from the lap distance computed just above.
            _lapCaloriesStart = CType(_currentSample.Incline * 0.01 * ToShownVertDist(_distanceDelta * 5280.0F), Single)
            _lapCaloriesStart = Samples(_currentIndex).DistBike + _lapCaloriesStart
            Samples(_currentIndex).DistBike = _lapCaloriesStart

            _barHeight = CType(_currentSample.WalkFact * 3.5 * CType(ToPounds(CType(GetWeightEditor().Value, Single)) * 0.4536, Single) / 200 / 60 * _elapsedSeconds, Single)
            _barHeight = Samples(_currentIndex).Work + ToShownWork(_barHeight)
            Samples(_currentIndex).Work = _barHeight

            _elapsedSeconds = CType(_intervals(_currentIndex).TotalSeconds, Single)

        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    Private Sub UpdateCalorieRate()
        Try
            ' This is the per-minute rate from UpdateTotals times 60: with WalkFact 10 and 70 kg
            ' it is 735 kcal/h, or 3075.24 kJ/h in metric mode.
            _currentSample.WorkPerHour = ToShownWork(CType(_currentSample.WalkFact * 3.5 * (ToPounds(CType(GetWeightEditor().Value, Single)) * 0.4536) / 200 * 60, Single))
            GetCalorieGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _currentSample.WorkPerHour
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

#End Region

    Private Sub UpdateMets()
        Try
            ' 26.822 metres per minute per mph. The 5 mph threshold compares mph in both modes and
            ' switches to the steeper-speed, shallower-grade coefficients.
            Dim metresPerMinute As Single = CType(ToMph(_currentSample.velTapis) * 26.822, Single)
            If ToMph(_currentSample.velTapis) >= 5 Then
                ' WalkFact is the estimate divided by 3.5. At 6 mph and 5% it is (3.5 + 32.19 +
                ' 7.24) / 3.5, about 12.27; walking flat at 3 mph it is about 3.30.
                _currentSample.WalkFact = CType((3.5 + metresPerMinute * 0.2 + _currentSample.Incline * 0.01 * metresPerMinute * 0.9) / 3.5, Single)
            Else
                _currentSample.WalkFact = CType((3.5 + metresPerMinute * 0.1 + _currentSample.Incline * 0.01 * metresPerMinute * 1.8) / 3.5, Single)
            End If
            GetFactorGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _currentSample.WalkFact
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    '-------------------------------------------------------------
    '   Writes the activity intensity and the heart rate read from the belt to the display
    '-------------------------------------------------------------
    Private Sub UpdateOutputDisplay()
        Try
            GetOutputGauge().NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _currentSample.AcIntensity
            HeartRateGauge.NumericIndicators(StringResolver.ResolveString(-1776995547)).Value = _currentSample.HeartRate
            gaugeScanCount.NumericIndicators.Item("_scan_Count").Value = _currentSample.HeartRate
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

    ''' <summary>
    ''' Each tick saves the settings. A failure is logged rather than raised, so the handler returns
    ''' normally.
    ''' </summary>
    Private Sub OnRideTimerTick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SaveSettings()
        Catch ex As Exception
            Logger.WriteLogEntry(ex.Message, ex.StackTrace, StringResolver.ResolveString(-1777008623))
        End Try
    End Sub

End Class

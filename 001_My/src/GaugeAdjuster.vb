''' <summary>Demo Mode Support</summary>
Module GaugeAdjuster

    ''' <summary>
    ''' Set True when a timer update method keeps the timer running to raise a pointer. Set False
    ''' when, after the count passes sampleSize + 2, it keeps the timer running to lower one. Bands
    ''' where no step fits leave it as it was.
    ''' </summary>
    Friend IsAdjusting As Boolean = False
    Friend CycleCount As Int32 = 0

    ''' <summary>Demo Mode manager.  Sets the step timer interval for both target pointers from the current sample count.</summary>
    ''' <remarks></remarks>
    Friend Sub UpdateTimerIntervals()
        ' Every input is read fresh from MainForm on each call and nothing is cached between
        ' calls. The scan count picks the phase, and the pointer values decide whether another
        ' step still fits.
        Dim sampleSize As Int32 = My.Forms.MainForm.numSampleSize.Value
        ' Formatting to "000.0" and converting back to Single rounds to one decimal. For example,
        ' 12.34 becomes "012.3" and then 12.3, so the comparisons below use the same precision
        ' that SetTarget1 and SetTarget2 store.
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        Dim maxSpeed As Single = My.Forms.MainForm.numMaxTarget1.Value
        Dim maxDispersion As Single = (My.Forms.MainForm.numMaxTarget2.Value)
        'sample count for followable peformance. 
        Dim count As Int32 = My.Forms.MainForm.gaugeScanCount.NumericIndicators.Item("_scan_Count").Value

        'if off target then drop down out of here
        If count > (sampleSize + 2) Then
            'Acceleration Phase
            If speed - 1 >= My.Forms.MainForm.numTarget1.MinValue Then
                ' This is past the end of the sample window. While Target 1 can still drop a whole
                ' 1.0 step without going below its control's MinValue, the timer runs at 15 s for
                ' the way back down.
                IsAdjusting = False
                ' Interval and Enabled are written only when they differ from the wanted state. A
                ' timer already running at 15 s is left alone.
                If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                 Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                    My.Forms.MainForm.TimerAutoChange.Interval = 15000
                    My.Forms.MainForm.TimerAutoChange.Enabled = True
                End If
            End If
            'Target Achieved  without target 2, auto roll complete at break away from target. 0.2 should keep things from spinning outside the available range 
            If My.Forms.MainForm.numTarget2.Value - 0.2 >= My.Forms.MainForm.numTarget2.MinValue Then
                ' The 0.2 step matches DecrementPointers. If MinValue is 0 and Target 2 is at 0.1,
                ' the check fails and this block leaves the timer as it is. Both blocks in this
                ' phase want 15 s, so neither overrides the other.
                IsAdjusting = False
                If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                 Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                    My.Forms.MainForm.TimerAutoChange.Interval = 15000
                    My.Forms.MainForm.TimerAutoChange.Enabled = True
                End If

            End If

        Else
            'counter has reset so time to ramp speed up
            If count > sampleSize - 3 Or My.Forms.MainForm.TrainerState.Target1Speed = maxSpeed And My.Forms.MainForm.TrainerState.Target2Speed = maxDispersion Then
                '  demo ramp up is already complete.
                My.Forms.MainForm.TimerAutoChange.Enabled = False
                ' VB's And binds tighter than Or, and neither operator short-circuits. So this
                ' exit covers count from sampleSize - 2 up to sampleSize + 2 (98 to 102 for
                ' sampleSize 100), or both stored speeds already at their maxima. Either case
                ' stops the timer.
                Return
            ElseIf count >= sampleSize - 6 Then

                ' This band runs from sampleSize - 6 to sampleSize - 3 (94 to 97 for sampleSize
                ' 100). Target 1 gets a 30 s interval while its 0.5 step still fits. If neither
                ' step fits, the timer and IsAdjusting keep their previous state.
                If speed + 0.5 <= maxSpeed Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 30000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 30000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
                'is dispersion near max
                If speedTarget + 0.1 <= maxDispersion Then
                    ' When both pointers still have room, this block runs second and rewrites the
                    ' interval to 15 s, so Target 2's interval wins over Target 1's 30 s. A
                    ' partial step to the maximum does not enable the timer here, though
                    ' MovePointersTowardTargets would take it.
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 15000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            ElseIf count >= sampleSize - 25 Then
                ' relax activity 
                If speed + 1 <= maxSpeed Then
                    ' This band runs from sampleSize - 25 to sampleSize - 7 (75 to 93 for
                    ' sampleSize 100). It tests larger steps, 1.0 for Target 1 and 0.2 for Target
                    ' 2, with the same 30 s and 15 s intervals.
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                     Or My.Forms.MainForm.TimerAutoChange.Interval <> 30000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 30000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
                'is dispersion near max
                If speedTarget + 0.2 <= maxDispersion Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                     Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 15000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            ElseIf count >= sampleSize - 80 Then
                'High Speed Training
                If speed + 1 <= maxSpeed Then
                    ' This earliest band runs from sampleSize - 80 to sampleSize - 26 (20 to 74
                    ' for sampleSize 100) and is the fastest: 15 s for Target 1 and 8 s for Target
                    ' 2. Target 2's interval again overrides when both steps fit.
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 15000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
                'is dispersion near max
                If speedTarget + 0.4 <= maxDispersion Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 8000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 8000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            Else
                ' Counts below sampleSize - 80 come before the ramp, so the timer is stopped and
                ' IsAdjusting is left unchanged.
                My.Forms.MainForm.TimerAutoChange.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>Sets the step timer interval for the Target 2 (leading) pointer from the current sample count.</summary>
    ''' <remarks></remarks>
    Friend Sub UpdateSecondTimerIntervals()
        ' This uses the same count bands as UpdateTimerIntervals but tests only Target 2. Target 1
        ' reaching its maximum therefore never stops the timer here.
        Dim sampleSize As Int32 = My.Forms.MainForm.numSampleSize.Value
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        Dim maxSpeed As Single = My.Forms.MainForm.numMaxTarget1.Value
        Dim maxDispersion As Single = My.Forms.MainForm.numMaxTarget2.Value
        Dim count As Int32 = My.Forms.MainForm.gaugeScanCount.NumericIndicators.Item("_scan_Count").Value

        If count > (sampleSize + 2) Then
            ' After the window, the timer is kept at 15 s while a 0.2 step down stays at or above
            ' numTarget2.MinValue. Otherwise the timer state is untouched.
            If speedTarget - 0.2 >= My.Forms.MainForm.numTarget2.MinValue Then
                IsAdjusting = False
                If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                 Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                    My.Forms.MainForm.TimerAutoChange.Interval = 15000
                    My.Forms.MainForm.TimerAutoChange.Enabled = True
                End If
            End If
        Else
            ' The timer stops once count reaches sampleSize - 2, or as soon as the stored Target 2
            ' value equals maxDispersion.
            If count > sampleSize - 3 Or My.Forms.MainForm.TrainerState.Target2Speed = maxDispersion Then
                My.Forms.MainForm.TimerAutoChange.Enabled = False
                Return
            ElseIf count >= sampleSize - 6 Then
                ' The bands use steps of 0.1, 0.2 and 0.4, with intervals of 15 s, 15 s and 8 s.
                ' These steps match StepSecondPointerUp.
                If speedTarget + 0.1 <= maxDispersion Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 15000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            ElseIf count >= sampleSize - 25 Then
                If speedTarget + 0.2 <= maxDispersion Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                     Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 15000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            ElseIf count >= sampleSize - 80 Then
                If speedTarget + 0.4 <= maxDispersion Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 8000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 8000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            Else
                ' Below sampleSize - 80 the timer is stopped.
                My.Forms.MainForm.TimerAutoChange.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>Sets the step timer interval for the Target 1 (lagging) pointer from the current sample count.</summary>
    ''' <remarks></remarks>
    Friend Sub UpdateTertiaryTimerIntervals()
        ' This is the Target 1 counterpart. It tests a 1.0 step down after the window, and steps
        ' of 0.5, 1.0 and 1.0 with intervals of 30 s, 30 s and 15 s in the bands, matching
        ' StepFirstPointerUp.
        Dim sampleSize As Int32 = My.Forms.MainForm.numSampleSize.Value
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        Dim maxSpeed As Single = My.Forms.MainForm.numMaxTarget1.Value
        Dim maxDispersion As Single = My.Forms.MainForm.numMaxTarget2.Value
        Dim count As Int32 = My.Forms.MainForm.gaugeScanCount.NumericIndicators.Item("_scan_Count").Value

        If count > (sampleSize + 2) Then
            If speed - 1 >= My.Forms.MainForm.numTarget1.MinValue Then
                IsAdjusting = False
                If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                 Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                    My.Forms.MainForm.TimerAutoChange.Interval = 15000
                    My.Forms.MainForm.TimerAutoChange.Enabled = True
                End If
            End If
        Else
            ' Only Target 1 reaching maxSpeed ends the ramp early here. The count test covers
            ' sampleSize - 2 through sampleSize + 2.
            If count > sampleSize - 3 Or My.Forms.MainForm.TrainerState.Target1Speed = maxSpeed Then
                My.Forms.MainForm.TimerAutoChange.Enabled = False
                Return
            ElseIf count >= sampleSize - 6 Then
                If speed + 0.5 <= maxSpeed Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 30000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 30000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            ElseIf count >= sampleSize - 25 Then
                If speed + 1 <= maxSpeed Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                     Or My.Forms.MainForm.TimerAutoChange.Interval <> 30000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 30000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            ElseIf count >= sampleSize - 80 Then
                If speed + 1 <= maxSpeed Then
                    IsAdjusting = True
                    If My.Forms.MainForm.TimerAutoChange.Enabled = False _
                      Or My.Forms.MainForm.TimerAutoChange.Interval <> 15000 Then
                        My.Forms.MainForm.TimerAutoChange.Interval = 15000
                        My.Forms.MainForm.TimerAutoChange.Enabled = True
                    End If
                End If
            Else
                My.Forms.MainForm.TimerAutoChange.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>Moves both target pointers one step toward their maximum values.</summary>
    ''' <remarks></remarks>
    Friend Sub MovePointersTowardTargets()
        ' Each call moves each pointer by at most one step, sized by the band the current count
        ' falls in. The bands are the same ones UpdateTimerIntervals uses.
        Dim sampleSize As Int32 = My.Forms.MainForm.numSampleSize.Value
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        Dim maxSpeed As Single = My.Forms.MainForm.numMaxTarget1.Value
        Dim maxDispersion As Single = My.Forms.MainForm.numMaxTarget2.Value
        Dim count As Int32 = My.Forms.MainForm.gaugeScanCount.NumericIndicators.Item("_scan_Count").Value

        ' Nothing moves once count passes sampleSize - 3, which includes the whole phase past
        ' sampleSize + 2, or once both pointers are at their maxima. Counts below sampleSize - 80
        ' match no branch, so nothing moves there either.
        If count > sampleSize - 3 Or My.Forms.MainForm.TrainerState.Target1Speed = maxSpeed And My.Forms.MainForm.TrainerState.Target2Speed = maxDispersion Then
            '  demo ramp up is already complete.
        ElseIf count >= sampleSize - 6 Then
            ' If a full step would overshoot, the pointer is set exactly to the maximum instead.
            ' For example, with maxSpeed 20 and speed 19.8, 19.8 + 0.5 = 20.3 > 20, so
            ' SetTarget1(20) is called. At or above the maximum, nothing is written.
            If speed + 0.5 <= maxSpeed Then
                SetTarget1(speed + 0.5)
            ElseIf speed < maxSpeed Then
                SetTarget1(maxSpeed)
            End If
            ' Target 2 moves independently of Target 1, with its own 0.1 step and the same clamp.
            ' Target 1 sitting at its maximum does not stop Target 2 from rising.
            If speedTarget + 0.1 <= maxDispersion Then
                SetTarget2(speedTarget + 0.1)
            ElseIf speedTarget < maxDispersion Then
                SetTarget2(maxDispersion)
            End If
        ElseIf count >= sampleSize - 25 Then
            ' Bands further from sampleSize take bigger steps: 1.0 and 0.2 here, and 1.0 and 0.4
            ' in the earliest band.
            If speed + 1 <= maxSpeed Then
                SetTarget1(speed + 1)
            ElseIf speed < maxSpeed Then
                SetTarget1(maxSpeed)
            End If
            If speedTarget + 0.2 <= maxDispersion Then
                SetTarget2(speedTarget + 0.2)
            ElseIf speedTarget < maxDispersion Then
                SetTarget2(maxDispersion)
            End If
        ElseIf count >= sampleSize - 80 Then
            If speed + 1 <= maxSpeed Then
                SetTarget1(speed + 1)
            ElseIf speed < maxSpeed Then
                SetTarget1(maxSpeed)
            End If
            If speedTarget + 0.4 <= maxDispersion Then
                SetTarget2(speedTarget + 0.4)
            ElseIf speedTarget < maxDispersion Then
                SetTarget2(maxDispersion)
            End If
        End If
    End Sub

    ''' <summary>Moves the Target 2 (leading) pointer one step toward its maximum value.</summary>
    ''' <remarks></remarks>
    Friend Sub StepSecondPointerUp()
        Dim sampleSize As Int32 = My.Forms.MainForm.numSampleSize.Value
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        Dim maxSpeed As Single = My.Forms.MainForm.numMaxTarget1.Value
        Dim maxDispersion As Single = My.Forms.MainForm.numMaxTarget2.Value
        Dim count As Int32 = My.Forms.MainForm.gaugeScanCount.NumericIndicators.Item("_scan_Count").Value

        ' Counts above sampleSize - 3 or below sampleSize - 80 leave Target 2 alone. There is no
        ' separate check for Target 2 at maxDispersion, because the clamp branch simply writes
        ' nothing then.
        If count <= sampleSize - 3 Then
            If count >= sampleSize - 6 Then
                If speedTarget + 0.1 <= maxDispersion Then
                    SetTarget2(speedTarget + 0.1)
                ElseIf speedTarget < maxDispersion Then
                    SetTarget2(maxDispersion)
                End If
            ElseIf count >= sampleSize - 25 Then
                If speedTarget + 0.2 <= maxDispersion Then
                    SetTarget2(speedTarget + 0.2)
                ElseIf speedTarget < maxDispersion Then
                    SetTarget2(maxDispersion)
                End If
            ElseIf count >= sampleSize - 80 Then
                If speedTarget + 0.4 <= maxDispersion Then
                    SetTarget2(speedTarget + 0.4)
                ElseIf speedTarget < maxDispersion Then
                    SetTarget2(maxDispersion)
                End If
            End If
        End If
    End Sub

    ''' <summary>Moves the Target 1 (lagging) pointer one step toward its maximum value.</summary>
    ''' <remarks></remarks>
    Friend Sub StepFirstPointerUp()
        Dim sampleSize As Int32 = My.Forms.MainForm.numSampleSize.Value
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        Dim maxSpeed As Single = My.Forms.MainForm.numMaxTarget1.Value
        Dim maxDispersion As Single = My.Forms.MainForm.numMaxTarget2.Value
        Dim count As Int32 = My.Forms.MainForm.gaugeScanCount.NumericIndicators.Item("_scan_Count").Value

        ' Target 1 steps 0.5 in the last band and 1.0 in both earlier bands, clamped to maxSpeed.
        ' At or above maxSpeed, neither branch writes.
        If count <= sampleSize - 3 Then
            If count >= sampleSize - 6 Then
                If speed + 0.5 <= maxSpeed Then
                    SetTarget1(speed + 0.5)
                ElseIf speed < maxSpeed Then
                    SetTarget1(maxSpeed)
                End If
            ElseIf count >= sampleSize - 25 Then
                If speed + 1 <= maxSpeed Then
                    SetTarget1(speed + 1)
                ElseIf speed < maxSpeed Then
                    SetTarget1(maxSpeed)
                End If
            ElseIf count >= sampleSize - 80 Then
                If speed + 1 <= maxSpeed Then
                    SetTarget1(speed + 1)
                ElseIf speed < maxSpeed Then
                    SetTarget1(maxSpeed)
                End If
            End If
        End If
    End Sub

    ''' <summary>Moves both target pointers one step back toward their start positions.</summary>
    ''' <remarks></remarks>
    Friend Sub DecrementPointers()
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        ' A pointer steps down only when the whole step stays at or above its control's MinValue,
        ' and there is no clamp. With MinValue 0, Target 1 at 0.5 stays at 0.5 because 0.5 - 1 is
        ' below 0.
        If speed - 1 >= My.Forms.MainForm.numTarget1.MinValue Then SetTarget1(speed - 1)
        ' The timer update methods make sure the 15 s timer runs past the window whenever this
        ' call would still move a pointer, since they test the same 1.0 and 0.2 steps.
        If speedTarget - 0.2 >= My.Forms.MainForm.numTarget2.MinValue Then SetTarget2(speedTarget - 0.2)
    End Sub

    ''' <summary>Moves the Target 2 (leading) pointer one step back toward its start position.</summary>
    ''' <remarks></remarks>
    Friend Sub DecrementSecondPointer()
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        ' Only Target 2 moves, by 0.2 per call, while the result stays at or above
        ' numTarget2.MinValue.
        If speedTarget - 0.2 >= My.Forms.MainForm.numTarget2.MinValue Then SetTarget2(speedTarget - 0.2)
    End Sub

    ''' <summary>Moves the Target 1 (lagging) pointer one step back toward its start position.</summary>
    ''' <remarks></remarks>
    Friend Sub DecrementFirstPointer()
        Dim speed As Single = Format(My.Forms.MainForm.numTarget1.Value, "000.0")
        Dim speedTarget As Single = Format(My.Forms.MainForm.numTarget2.Value, "000.0")
        ' Only Target 1 moves, by 1.0 per call, under the same MinValue rule.
        If speed - 1 >= My.Forms.MainForm.numTarget1.MinValue Then SetTarget1(speed - 1)
    End Sub

    ''' <summary>Safe Display Change of Gauge and pointers</summary>
    ''' <param name="value">Target 1 (lagging) Value</param>
    ''' <remarks></remarks>
    Private Sub SetTarget1(ByVal value As Single)
        ' Rounding to one decimal stops Single sums such as 12.3 + 0.1 from carrying binary error
        ' into the stored value. Every copy below then holds the same one-decimal number.
        value = Format(value, "000.0")
        ' TrainerState is written first. The equality checks against maxSpeed in the timer update
        ' methods and in MovePointersTowardTargets read this field, not the control.
        My.Forms.MainForm.TrainerState.Target1Speed = value
        'speed arrows are dundas and inverted
        My.Forms.MainForm.gaugeTarget1.NumericIndicators.Item("_demo").Value = value
        'danger zone pointer
        My.Forms.MainForm.gaugeTarget1.CircularGauges.Item("_danger").Pointers.Item("_danger").Value = value
        'set numeric controls
        My.Forms.MainForm.numTarget1.Value = value
        ' The same value also becomes the current sample's Speed, so Target 1 drives that field.
        My.Forms.MainForm._currentSample.Speed = value
    End Sub

    ''' <summary>Safe Display Change of Gauge and pointers</summary>
    ''' <param name="value">Target 2 (leading) Value</param>
    ''' <remarks></remarks>
    Private Sub SetTarget2(ByVal value As Single)
        ' This applies the same rounding and the same writes to state, gauges and control as
        ' SetTarget1, but for Target 2.
        value = Format(value, "000.0")
        My.Forms.MainForm.TrainerState.Target2Speed = value
        My.Forms.MainForm.gaugeTarget2.NumericIndicators.Item("_demo").Value = value
        'set bullseye pointers
        My.Forms.MainForm.gaugeTarget2.CircularGauges.Item("_danger").Pointers.Item("_danger").Value = value
        'set numeric controls
        My.Forms.MainForm.numTarget2.Value = value
        ' Target 2's value is recorded as the current sample's Elevation.
        My.Forms.MainForm._currentSample.Elevation = value
    End Sub

End Module

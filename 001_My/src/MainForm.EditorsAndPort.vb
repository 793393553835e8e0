' Steps, commits and displays two numeric editor values, toggles option panels and modes, pauses
' or resumes a run, and manages the serial link through TmCommClient. Arrow keys step the
' sample-interval and sample-count editors by amounts read from two step editors, and store the
' results in _currentSample.Speed and _currentSample.Elevation before RefreshGauges redraws the
' gauges. Pressing Enter writes the editor value straight to the gauge indicator and pointer. The
' _commPortOpen flag is shared by ClosePort, TryOpenPort and every caller, so the port is always
' closed before another is opened. _isLoading keeps port selection made in code from re-running
' the user-facing open-and-report logic.
Imports System.Threading
Imports System.Runtime.InteropServices
Imports TMCommLib
Imports System.Timers

Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Up adds the primary step editor's value to the sample-interval editor, and Down subtracts
    ''' it. A step that would leave the MinValue..MaxValue range is dropped, not clamped: with value
    ''' 4, step 2 and max 5, 6 &gt; 5, so nothing changes.
    ''' </summary>
    Private Sub AdjustPrimaryWithArrowKeys(ByVal sender As Object, ByVal e As KeyEventArgs)

        If e.KeyCode = Keys.Up Then
            ' Suppressing the key press keeps the editor's own arrow handling from also changing
            ' the value, so it moves only by the configured step.
            e.SuppressKeyPress = True
            Dim stepSize As Double
            stepSize = GetPrimaryStepEditor().Value
            'controlling value range acc. to max & min values:----------------------------
            'condition when need to increase value
            If (GetSampleIntervalEditor().Value + stepSize) > GetSampleIntervalEditor().MaxValue Or (GetSampleIntervalEditor().Value + stepSize) < GetSampleIntervalEditor().MinValue Then
                Exit Sub
            End If

            'Setting the global variable to change pointer move value------------------
            Try

                ' Speed keeps only the magnitude. A negative sum is turned into text, its leading
                ' minus is trimmed and the rest is converted back to Single, so -1.5 becomes "1.5"
                ' and then 1.5.
                If GetSampleIntervalEditor().Value + stepSize < 0 Then
                    Dim valueText As String = (GetSampleIntervalEditor().Value + stepSize).ToString
                    _currentSample.Speed = CSng(valueText.TrimStart("-"c))
                Else
                    _currentSample.Speed = (GetSampleIntervalEditor().Value + stepSize)
                End If

                ' The editor keeps the signed value. If this assignment throws, the handler exits
                ' without selecting text or refreshing, and Speed already holds the new magnitude.
                GetSampleIntervalEditor().Value = (GetSampleIntervalEditor().Value + stepSize)
            Catch
                Exit Sub
            End Try
            ' Selecting all text lets the next typed number replace the value instead of being
            ' appended to it.
            GetSampleIntervalEditor().SelectAll()

            RefreshGauges()
        End If
        If e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = True
            Dim stepSize As Double
            ' Negating the step lets Down reuse the same range test and update as Up.
            stepSize = -GetPrimaryStepEditor().Value
            'Controlling value range acc. to max & min values------------------------------
            'condition when need to decrease value
            If (GetSampleIntervalEditor().Value + stepSize) > GetSampleIntervalEditor().MaxValue Or (GetSampleIntervalEditor().Value + stepSize) < GetSampleIntervalEditor().MinValue Then
                Exit Sub
            End If

            'Setting the global variable to change pointer move value-----------------------
            Try

                If GetSampleIntervalEditor().Value + stepSize < 0 Then
                    Dim valueText As String = (GetSampleIntervalEditor().Value + stepSize).ToString
                    _currentSample.Speed = CSng(valueText.TrimStart("-"c))
                Else
                    _currentSample.Speed = (GetSampleIntervalEditor().Value + stepSize)
                End If

                GetSampleIntervalEditor().Value = (GetSampleIntervalEditor().Value + stepSize)
            Catch
                Exit Sub
            End Try
            GetSampleIntervalEditor().SelectAll()
            RefreshGauges()
        End If
    End Sub


    ''' <summary>
    ''' Works like the primary handler, but steps the sample-count editor by the secondary step
    ''' editor and stores the result in Elevation. Elevation keeps its sign, so no magnitude is
    ''' taken.
    ''' </summary>
    Private Sub AdjustSecondaryWithArrowKeys(ByVal sender As Object, ByVal e As KeyEventArgs)

        If e.KeyCode = Keys.Up Then
            e.SuppressKeyPress = True
            Dim stepSize As Double
            stepSize = GetSecondaryStepEditor().Value
            'controlling range acc. to max and min range of slidervalue---------------
            'condition when need to increase value
            If (GetSampleCountEditor().Value + stepSize) > GetSampleCountEditor().MaxValue Or (GetSampleCountEditor().Value + stepSize) < GetSampleCountEditor().MinValue Then
                Exit Sub
            End If

            'Setting the global variable to change pointer move value------------------------

            Try
                _currentSample.Elevation = (GetSampleCountEditor().Value + stepSize)
                ' Elevation is set before the editor. If the editor throws on the new value,
                ' Elevation keeps the stepped value and the handler returns before refreshing.
                GetSampleCountEditor().Value = _currentSample.Elevation
            Catch
                Exit Sub
            End Try

            GetSampleCountEditor().SelectAll()

            ' The value is read back from the editor so the sample holds what the editor kept.
            _currentSample.Elevation = GetSampleCountEditor().Value
            RefreshGauges()
        End If
        If e.KeyCode = Keys.Down Then

            e.SuppressKeyPress = True
            Dim stepSize As Double
            stepSize = -GetSecondaryStepEditor().Value
            'controlling range acc. to max and min range of slidervalue-----------------
            'condition when need to decrease value
            If (GetSampleCountEditor().Value + stepSize) > GetSampleCountEditor().MaxValue Or (GetSampleCountEditor().Value + stepSize) < GetSampleCountEditor().MinValue Then
                Exit Sub
            End If
            'Setting the global variable to change pointer move value------------------------
            Try
                _currentSample.Elevation = (GetSampleCountEditor().Value + stepSize)
                GetSampleCountEditor().Value = _currentSample.Elevation
            Catch
                Exit Sub
            End Try

            GetSampleCountEditor().SelectAll()

            ' Reading the value back makes Elevation match whatever the editor actually kept after
            ' the assignment.
            _currentSample.Elevation = GetSampleCountEditor().Value
            RefreshGauges()
        End If
    End Sub

    ''' <summary>
    ''' Selecting all text on a click means typing replaces the whole value.
    ''' </summary>
    Private Sub SelectSecondaryEditorText(ByVal sender As Object, ByVal e As MouseEventArgs)

        GetSampleCountEditor().SelectAll()

    End Sub

    Private Sub SelectPrimaryEditorText(ByVal sender As Object, ByVal e As MouseEventArgs)


        GetSampleIntervalEditor().SelectAll()

    End Sub

    ''' <summary>
    ''' Selecting all text on entering the editor gives the same replace-on-type behaviour as a
    ''' mouse click.
    ''' </summary>
    Private Sub SelectPrimaryEditorOnEnter(ByVal sender As Object, ByVal e As EventArgs)

        GetSampleIntervalEditor().SelectAll()

    End Sub

    Private Sub SelectSecondaryEditorOnEnter(ByVal sender As Object, ByVal e As EventArgs)

        GetSampleCountEditor().SelectAll()

    End Sub

    ''' <summary>
    ''' Only a carriage return commits. Every other character is left to the editor.
    ''' </summary>
    Private Sub CommitPrimaryValue(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        ' On Enter, Speed keeps only the magnitude, so -2.5 is stored as 2.5. The gauge
        ' readout and pointer get the signed value.
        If e.KeyChar = ControlChars.Cr Then
            'Setting the variable to appropriate value-------------------------------------------
            If GetSampleIntervalEditor().Value < 0 Then
                Dim valueText As String = GetSampleIntervalEditor().Value.ToString
                _currentSample.Speed = CSng(valueText.TrimStart("-"c))
            Else
                _currentSample.Speed = GetSampleIntervalEditor().Value
            End If

            ' The numeric indicator and the pointer are looked up by resolved string keys. The
            ' pointer uses the same key for both its gauge and itself.
            Me.GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = CType(GetSampleIntervalEditor().Value, Double)
            Me.GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = CType(GetSampleIntervalEditor().Value, Double)
        End If
    End Sub

    ''' <summary>
    ''' Elevation takes the editor value unchanged, sign included, and drives the indicator and
    ''' pointer on the gauge container, not on the level gauge.
    ''' </summary>
    Private Sub CommitSecondaryValue(ByVal sender As Object, ByVal e As KeyPressEventArgs)


        If e.KeyChar = ControlChars.Cr Then
            'Setting the variable to appropriate value-------------------------------------------
            _currentSample.Elevation = GetSampleCountEditor().Value
            Me.GetGaugeContainer().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = CType(_currentSample.Elevation, Double)
            Me.GetGaugeContainer().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = CType(_currentSample.Elevation, Double)
        End If
    End Sub
    ''' <summary>
    ''' Showing the gauge reveals the mode check and the shared options panel. Hiding it unchecks
    ''' and hides the mode check, and hides the panel only when the other show-check is also clear.
    ''' ResetIndicatorRanges runs in both cases so the editor and gauge scale follow the new state.
    ''' </summary>
    Private Sub ToggleGaugeVisibility(ByVal sender As Object, ByVal e As EventArgs)

        If GetShowGaugeCheck().Checked Then
            GetModeCheck().Visible = True
            Me.GetOptionsPanel().Visible = True
        Else
            If GetShowGaugeCheck().Checked = False And GetShowTmCheck().Checked = False Then
                Me.GetOptionsPanel().Visible = False
            End If
            GetModeCheck().Checked = False
            GetModeCheck().Visible = False
        End If
        ResetIndicatorRanges()
    End Sub
    ''' <summary>
    ''' Mirrors ToggleGaugeVisibility for the Tm check, but leaves indicator ranges untouched.
    ''' </summary>
    Private Sub ToggleSecondaryPanel(ByVal sender As Object, ByVal e As EventArgs)

        If GetShowTmCheck().Checked Then
            Me.GetTmCheck().Visible = True
            Me.GetOptionsPanel().Visible = True


        Else
            If GetShowGaugeCheck().Checked = False And GetShowTmCheck().Checked = False Then
                Me.GetOptionsPanel().Visible = False
            End If
            GetTmCheck().Checked = False
            GetTmCheck().Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Hiding the node also unchecks and hides the interval check, so that option is never left
    ''' checked while it cannot be seen.
    ''' </summary>
    Private Sub ToggleNodeVisibility(ByVal sender As Object, ByVal e As EventArgs)
        If GetShowNodeCheck().Checked Then
            Me.GetNavigationTree().Nodes(StringResolver.ResolveString(-1776976226)).Visible = True
            Me.GetIntervalCheck().Visible = True
        Else
            Me.GetNavigationTree().Nodes(StringResolver.ResolveString(-1776976226)).Visible = False
            Me.GetIntervalCheck().Checked = False
            Me.GetIntervalCheck().Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The mode check and the Tm check exclude each other. Checking mode disables the Tm check and
    ''' sets _mode to 3. Unchecking it re-enables the Tm check, applies range limits and sets _mode
    ''' to 0. The scale maximum and chart axis are then recomputed in both cases.
    ''' </summary>
    Private Sub ToggleEnableState(ByVal sender As Object, ByVal e As EventArgs)


        If GetModeCheck().Checked Then
            GetTmCheck().Enabled = False
            _mode = 3


        Else
            GetTmCheck().Enabled = True
            ApplyRangeLimits()
            _mode = 0

        End If
        UpdateScaleMaximum()
        UpdateChartAxisMinimum()
    End Sub
    ''' <summary>
    ''' Before loading completes, only the mode check's Enabled state changes. After loading,
    ''' checking calls StartTM with the check state and 160, waits 100 ms and then tries dynamic
    ''' mode. Unchecking reopens the selected port, and TryOpenPort calls StopTM on success. Any
    ''' failure returns early, leaving the mode check's Enabled state as it was.
    ''' </summary>
    Private Sub TmToggleChanged(ByVal sender As Object, ByVal e As EventArgs)

        If GetTmCheck().Checked Then
            If IsLoadComplete Then
                If TmCommClient.StartTM(GetTmCheck().Checked, 160) = False Then
                    Exit Sub
                Else
                    'wait for 100 mSecs
                    Threading.Thread.Sleep(100)

                    If (TrySetDynamicMode() = False) Then
                        Exit Sub
                    End If
                End If
            End If
            GetModeCheck().Enabled = False
        Else
            If IsLoadComplete Then
                Dim result As Boolean
                ' A failed reopen shows the message dialog modally and leaves the mode check
                ' disabled.
                result = TryOpenPort(GetPortCombo().SelectedItem.DisplayText)
                If result = False Then
                    My.Forms.MessageDialog.GetMessageLabel().Text = StringResolver.ResolveString(-1776975983)

                    My.Forms.MessageDialog.ShowDialog()

                    Exit Sub
                End If
            End If

            GetModeCheck().Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When both mode and show-gauge are checked, the editor and scale are fixed to 0..5 with an
    ''' interval of 1, and all values are zeroed. Otherwise the scale interval and editor minimum
    ''' are set to 0, MaxValue is left as it is, and the indicator shows a sign only for negative
    ''' values.
    ''' </summary>
    Private Sub ResetIndicatorRanges()
        If GetModeCheck().Checked And GetShowGaugeCheck().Checked Then
            GetSampleIntervalEditor().MinValue = CType(0, Object)
            GetSampleIntervalEditor().MaxValue = CType(5, Object)
            GetSampleIntervalEditor().Value = CType(0.0, Object)
            Me.GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Scales(StringResolver.ResolveString(-1776996160)).Minimum = 0.0
            Me.GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Scales(StringResolver.ResolveString(-1776996160)).Maximum = 5.0
            Me.GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Scales(StringResolver.ResolveString(-1776996160)).Interval = 1
            Me.GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = 0
            Me.GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = 0.0
        Else
            Me.GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Scales(StringResolver.ResolveString(-1776996160)).Interval = 0.0
            GetSampleIntervalEditor().MinValue = CType(0.0, Object)
            GetSampleIntervalEditor().Value = CType(0.0, Object)
            Me.GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).ShowSign = Dundas.Gauges.WinControl.ShowSign.NegativeOnly
            Me.GetLevelGauge().NumericIndicators(StringResolver.ResolveString(-1776999653)).Value = 0
            Me.GetLevelGauge().CircularGauges(StringResolver.ResolveString(-1776996160)).Pointers(StringResolver.ResolveString(-1776996160)).Value = 0.0
        End If
    End Sub

    ''' <summary>
    ''' The left axis starts at -10 when the default duration setting contains the resolved text,
    ''' and at 0 otherwise. Refresh redraws the chart with the new minimum.
    ''' </summary>
    Private Sub UpdateChartAxisMinimum()
        If Settings.DefaultDuration.Contains(StringResolver.ResolveString(-1777000361)) Then
            GetLiveChart().Chart.Axes.Left.Minimum = -10
        Else
            GetLiveChart().Chart.Axes.Left.Minimum = 0
        End If
        GetLiveChart().Refresh()
    End Sub


    Private Sub SaveCurrentEntry(ByVal sender As Object, ByVal e As EventArgs)

        ' Validate pushes any pending control edit into its binding before EndEdit commits it, and
        ' only then does the threshold source update from the results table.
        Me.Validate()

        Me.GetChannelSource().EndEdit()
        Me.GetThresholdSource().UpdateTable(Me.GetDatasetSource().GetDataResultsTable())

    End Sub

    ''' <summary>
    ''' Pausing sets _isPaused, swaps the logo image inside Suspend/ResumeLayout to avoid
    ''' intermediate layout passes, and disables both value editors.
    ''' </summary>
    Private Sub TogglePauseRun(ByVal sender As Object, ByVal e As EventArgs)

        If GetPauseCheck().Checked Then
            _isPaused = True
            Me.GetLogoPicture().Parent.SuspendLayout()
            Me.GetLogoPicture().Image = AppResources.GetBitmapResource2()
            Me.GetLogoPicture().Parent.ResumeLayout(False)
            Me.GetSampleCountEditor().Enabled = False
            Me.GetSampleIntervalEditor().Enabled = False
        Else
            ' Resuming happens only while the cancel button is disabled. Otherwise, unchecking
            ' pause leaves _isPaused True and the editors disabled.
            If Me.GetCancelButton().Enabled = False Then
                Dim resumeTime As DateTime
                resumeTime = DateTime.Now
                ' _lastTick is reset to the resume moment, so later elapsed-time measurement
                ' counts from here.
                _lastTick = resumeTime
                _elapsed = _elapsed.Add(resumeTime.Subtract(_lastTick))
                ' _lastTickSeconds keeps the accumulated elapsed time as a number of seconds.
                _lastTickSeconds = _elapsed.TotalSeconds()
                If Me.GetIntervalCheck().Checked Then
                    ' With interval tracking on, the current segment restarts at the resume
                    ' moment, and _elapsedSeconds mirrors the current interval's total.
                    _segmentStart = resumeTime
                    _intervals(_currentIndex) = _intervals(_currentIndex).Add(resumeTime.Subtract(_segmentStart))
                    _elapsedSeconds = _intervals(_currentIndex).TotalSeconds()
                End If
                _isPaused = False
                Me.GetLogoPicture().Parent.SuspendLayout()
                Me.GetLogoPicture().Image = AppResources.GetBitmapResource1()
                Me.GetLogoPicture().Parent.ResumeLayout(False)
                ' The sample-interval editor is re-enabled only when the Tm check is clear. The
                ' sample-count editor is always re-enabled.
                If Me.GetTmCheck().Checked = False Then
                    Me.GetSampleIntervalEditor().Enabled = True
                End If
                Me.GetSampleCountEditor().Enabled = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' When not active and visible, series 3 is replaced by a two-point segment from x 0 to 0.1 at
    ''' the threshold editor's value.
    ''' </summary>
    Private Sub ClearChartSeries(ByVal sender As Object, ByVal e As EventArgs)

        If _isActive = False And Me.Visible = True Then
            Me.GetLiveChart().Series(3).Clear()
            Me.GetLiveChart().Series(3).Add(0, Me.GetThresholdEditor().Value)
            Me.GetLiveChart().Series(3).Add(0.1, Me.GetThresholdEditor().Value)
        End If
    End Sub

    ''' <summary>
    ''' Disabling the timer makes it fire once per enabling, and clearing IsCollectingInput ends the
    ''' input window it measured.
    ''' </summary>
    Private Sub OnTimerElapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs)

        GetRefreshTimer2().Enabled = False
        IsCollectingInput = False

    End Sub

    ''' <summary>
    ''' The flag guard means a second call, or a call with no open port, does nothing.
    ''' </summary>
    Public Sub ClosePort()
        If _commPortOpen = True Then
            TmCommClient.CloseCommPort()
            _commPortOpen = False
        End If
    End Sub

    ''' <summary>
    ''' Any open port is closed first. A port counts as usable only if it opens and TestComms
    ''' returns something other than -1, after which StopTM is sent and True is returned. A failed
    ''' test closes the port again, and any exception yields False with the flag cleared.
    ''' </summary>
    Public Function TryOpenPort(ByVal portName As String) As Boolean

        Try
            If _commPortOpen = True Then ClosePort()
            If TmCommClient.SetAndOpenCommPort(portName) Then
                _commPortOpen = True
                If TmCommClient.TestComms() <> -1 Then
                    TmCommClient.StopTM()
                    Return True
                Else
                    ClosePort()
                    _commPortOpen = False
                    Return False
                End If
            Else
                _commPortOpen = False
                Return False
            End If
        Catch
            _commPortOpen = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Tries each serial port name in the order the system lists them, and stops at the first one
    ''' TryOpenPort accepts. That port stays open and is selected in the combo.
    ''' </summary>
    Private Sub ScanSerialPorts(ByVal sender As Object, ByVal e As EventArgs)


        Dim portName As String = String.Empty
        Dim found As Boolean
        ' The cursor is saved so the wait cursor shown during the scan can be restored afterwards.
        Dim savedCursor As Cursor = Cursor.Current
        ' set cursor to wait cursor
        Cursor.Current = Cursors.WaitCursor
        'trying each serial port and selecting the first one that responds
        For Each portName In My.Computer.Ports.SerialPortNames

            found = TryOpenPort(portName)
            If found Then
                ' ValidatePortSelection skips its work while _isLoading is True, so if setting the
                ' selection triggers it, the port is not opened again and no message appears.
                _isLoading = True
                GetPortCombo().SelectedItem = portName
                _isLoading = False
                Exit For
            End If
            ' Resetting the flag means found is True after the loop only when Exit For ran. With
            ' no ports, it stays at its default False.
            found = False
        Next
        ' restore the cursor
        Cursor.Current = savedCursor
        If found Then
            MsgBox(StringResolver.ResolveString(-1776980701), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, StringResolver.ResolveString(-1776981280))
        Else
            MsgBox(StringResolver.ResolveString(-1776981366), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, StringResolver.ResolveString(-1776981430))
        End If

    End Sub


    ''' <summary>
    ''' An item whose text equals the resolved string is ignored. Otherwise, once loading is
    ''' complete and _isLoading is False, the chosen port is opened and the result is reported.
    ''' </summary>
    Private Sub ValidatePortSelection(ByVal sender As Object, ByVal e As EventArgs)


        If GetPortCombo().SelectedItem.DisplayText <> StringResolver.ResolveString(-1777003854) Then

            If _isLoading = False And IsLoadComplete Then
                If TryOpenPort(GetPortCombo().SelectedItem.DisplayText) Then
                    ' These messages check the IsLoading property, not the _isLoading field, so
                    ' opening still happens even when the report is suppressed.
                    If IsLoading = False Then
                        MsgBox(StringResolver.ResolveString(-1776981378), MsgBoxStyle.Information, StringResolver.ResolveString(-1776981280))
                    End If
                Else
                    If IsLoading = False Then
                        MsgBox(StringResolver.ResolveString(-1776981443), MsgBoxStyle.Exclamation, StringResolver.ResolveString(-1776981430))
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The click goes straight to TmCommClient without checking _commPortOpen first.
    ''' </summary>
    Private Sub SendForwardCreep(ByVal sender As Object, ByVal e As EventArgs)

        TmCommClient.SendForwardCreepAdj()
    End Sub
    ''' <summary>
    ''' Like SendForwardCreep, this sends without checking whether a port is open.
    ''' </summary>
    Private Sub SendReverseCreep(ByVal sender As Object, ByVal e As EventArgs)

        TmCommClient.SendReverseCreepAdj()
    End Sub
End Class

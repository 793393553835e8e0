''' <summary>
''' Shows, for each of seven unit kinds (sample rate, pace, vertical distance, distance, speed,
''' work, weight), the value stored with a result beside the current one. Callers get each label
''' through its accessor, fill it in before showing the dialog, then read DialogResult once it
''' closes. OK reports OK and Cancel reports Cancel, and both close the form.
''' </summary>
Public Class ConfirmDialog

    ''' <summary>The units stored with a result (middle column) and the current ones (right column), one row each.</summary>
    Friend Function GetStoredSampleRateLabel() As Label
        ' Each accessor returns one fixed designer control, so this mapping alone decides which
        ' label holds which value, whatever the control's name.
        Return lblStationID
    End Function

    Friend Function GetCurrentSampleRateLabel() As Label
        Return lblTerminationThreshold
    End Function

    Friend Function GetStoredPaceUnitsLabel() As Label
        Return lblResultCodeType
    End Function

    Friend Function GetCurrentPaceUnitsLabel() As Label
        Return lblActualThreshold
    End Function

    Friend Function GetStoredVertDistUnitsLabel() As Label
        Return lblMeasurement
    End Function

    Friend Function GetCurrentVertDistUnitsLabel() As Label
        Return lblUnitOfMeasureValueType
    End Function

    Friend Function GetStoredDistanceUnitsLabel() As Label
        Return lblStationType
    End Function

    Friend Function GetCurrentDistanceUnitsLabel() As Label
        Return lblOptimalThreshold
    End Function

    Friend Function GetStoredSpeedUnitsLabel() As Label
        Return lblCompletionTime
    End Function

    Friend Function GetCurrentSpeedUnitsLabel() As Label
        Return lblCurrentSampleSizeCount
    End Function

    Friend Function GetStoredWorkUnitsLabel() As Label
        Return lblYes
    End Function

    Friend Function GetCurrentWorkUnitsLabel() As Label
        Return lblMinimumSampleSizeReached
    End Function

    Friend Function GetStoredWeightUnitsLabel() As Label
        Return lblStatisticalStatusCodeType
    End Function

    Friend Function GetCurrentWeightUnitsLabel() As Label
        Return lblPromptVerification
    End Function

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Must precede Close, which would otherwise report Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape also triggers this handler.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Close alone would also report Cancel from ShowDialog, so the caller sees the same result
        ' either way.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class

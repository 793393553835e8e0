<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class ConfirmDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblStationID = New System.Windows.Forms.Label()
        Me.lblResultCodeType = New System.Windows.Forms.Label()
        Me.lblStationType = New System.Windows.Forms.Label()
        Me.lblCompletionTime = New System.Windows.Forms.Label()
        Me.lblYes = New System.Windows.Forms.Label()
        Me.lblNo = New System.Windows.Forms.Label()
        Me.lblTconace = New System.Windows.Forms.Label()
        Me.lblTconaceValue = New System.Windows.Forms.Label()
        Me.lblMinimumSampleSizeReached = New System.Windows.Forms.Label()
        Me.lblCurrentSampleSizeCount = New System.Windows.Forms.Label()
        Me.lblOptimalThreshold = New System.Windows.Forms.Label()
        Me.lblActualThreshold = New System.Windows.Forms.Label()
        Me.lblTerminationThreshold = New System.Windows.Forms.Label()
        Me.lblThresholdMean = New System.Windows.Forms.Label()
        Me.lblNistTolerance = New System.Windows.Forms.Label()
        Me.lblMeanTestTime = New System.Windows.Forms.Label()
        Me.lblTestTimeSD = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPromptVerification = New System.Windows.Forms.Label()
        Me.lblStatisticalStatusCodeType = New System.Windows.Forms.Label()
        Me.lblDefaultUnitOfMeasureValueType = New System.Windows.Forms.Label()
        Me.lblMeasurement = New System.Windows.Forms.Label()
        Me.lblUnitOfMeasureValueType = New System.Windows.Forms.Label()
        Me.lblAnalogMeanTestTime = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OKButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(287, 251)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OKButton
        '
        Me.OKButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OKButton.Location = New System.Drawing.Point(3, 3)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(67, 23)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "CancelButton"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 9)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(421, 48)
        Me.lblMessage.TabIndex = 1
        Me.lblMessage.Text = "Edit EventID 123 changing values as needed. Only one value can be edited at a tim" & _
    "e.  When complete, press the OK button."
        '
        'lblStationID
        '
        Me.lblStationID.Location = New System.Drawing.Point(122, 80)
        Me.lblStationID.Name = "lblStationID"
        Me.lblStationID.Size = New System.Drawing.Size(121, 14)
        Me.lblStationID.TabIndex = 2
        Me.lblStationID.Text = "Label2"
        '
        'lblResultCodeType
        '
        Me.lblResultCodeType.Location = New System.Drawing.Point(122, 96)
        Me.lblResultCodeType.Name = "lblResultCodeType"
        Me.lblResultCodeType.Size = New System.Drawing.Size(121, 14)
        Me.lblResultCodeType.TabIndex = 3
        Me.lblResultCodeType.Text = "Label3"
        '
        'lblStationType
        '
        Me.lblStationType.Location = New System.Drawing.Point(122, 128)
        Me.lblStationType.Name = "lblStationType"
        Me.lblStationType.Size = New System.Drawing.Size(121, 14)
        Me.lblStationType.TabIndex = 5
        Me.lblStationType.Text = "Label5"
        '
        'lblCompletionTime
        '
        Me.lblCompletionTime.Location = New System.Drawing.Point(122, 144)
        Me.lblCompletionTime.Name = "lblCompletionTime"
        Me.lblCompletionTime.Size = New System.Drawing.Size(121, 14)
        Me.lblCompletionTime.TabIndex = 6
        Me.lblCompletionTime.Text = "Label6"
        '
        'lblYes
        '
        Me.lblYes.Location = New System.Drawing.Point(122, 160)
        Me.lblYes.Name = "lblYes"
        Me.lblYes.Size = New System.Drawing.Size(121, 14)
        Me.lblYes.TabIndex = 7
        Me.lblYes.Text = "Yes"
        '
        'lblNo
        '
        Me.lblNo.Location = New System.Drawing.Point(15, 203)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(418, 43)
        Me.lblNo.TabIndex = 8
        Me.lblNo.Text = "Optional Values not used by specification, if an entry is required, enter ""N/A"""
        '
        'lblTconace
        '
        Me.lblTconace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTconace.Location = New System.Drawing.Point(122, 57)
        Me.lblTconace.Name = "lblTconace"
        Me.lblTconace.Size = New System.Drawing.Size(80, 21)
        Me.lblTconace.TabIndex = 9
        Me.lblTconace.Text = " TCONACE"
        '
        'lblTconaceValue
        '
        Me.lblTconaceValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTconaceValue.Location = New System.Drawing.Point(277, 57)
        Me.lblTconaceValue.Name = "lblTconaceValue"
        Me.lblTconaceValue.Size = New System.Drawing.Size(80, 21)
        Me.lblTconaceValue.TabIndex = 10
        Me.lblTconaceValue.Text = "Value"
        '
        'lblMinimumSampleSizeReached
        '
        Me.lblMinimumSampleSizeReached.Location = New System.Drawing.Point(277, 160)
        Me.lblMinimumSampleSizeReached.Name = "lblMinimumSampleSizeReached"
        Me.lblMinimumSampleSizeReached.Size = New System.Drawing.Size(126, 14)
        Me.lblMinimumSampleSizeReached.TabIndex = 16
        Me.lblMinimumSampleSizeReached.Text = "Yes"
        '
        'lblCurrentSampleSizeCount
        '
        Me.lblCurrentSampleSizeCount.Location = New System.Drawing.Point(277, 144)
        Me.lblCurrentSampleSizeCount.Name = "lblCurrentSampleSizeCount"
        Me.lblCurrentSampleSizeCount.Size = New System.Drawing.Size(126, 14)
        Me.lblCurrentSampleSizeCount.TabIndex = 15
        Me.lblCurrentSampleSizeCount.Text = "Yes"
        '
        'lblOptimalThreshold
        '
        Me.lblOptimalThreshold.Location = New System.Drawing.Point(277, 128)
        Me.lblOptimalThreshold.Name = "lblOptimalThreshold"
        Me.lblOptimalThreshold.Size = New System.Drawing.Size(126, 14)
        Me.lblOptimalThreshold.TabIndex = 14
        Me.lblOptimalThreshold.Text = "Yes"
        '
        'lblActualThreshold
        '
        Me.lblActualThreshold.Location = New System.Drawing.Point(277, 96)
        Me.lblActualThreshold.Name = "lblActualThreshold"
        Me.lblActualThreshold.Size = New System.Drawing.Size(126, 14)
        Me.lblActualThreshold.TabIndex = 12
        Me.lblActualThreshold.Text = "Yes"
        '
        'lblTerminationThreshold
        '
        Me.lblTerminationThreshold.Location = New System.Drawing.Point(277, 80)
        Me.lblTerminationThreshold.Name = "lblTerminationThreshold"
        Me.lblTerminationThreshold.Size = New System.Drawing.Size(126, 14)
        Me.lblTerminationThreshold.TabIndex = 11
        Me.lblTerminationThreshold.Text = "Yes"
        '
        'lblThresholdMean
        '
        Me.lblThresholdMean.Location = New System.Drawing.Point(12, 80)
        Me.lblThresholdMean.Name = "lblThresholdMean"
        Me.lblThresholdMean.Size = New System.Drawing.Size(112, 14)
        Me.lblThresholdMean.TabIndex = 17
        Me.lblThresholdMean.Text = "Value"
        '
        'lblNistTolerance
        '
        Me.lblNistTolerance.Location = New System.Drawing.Point(12, 96)
        Me.lblNistTolerance.Name = "lblNistTolerance"
        Me.lblNistTolerance.Size = New System.Drawing.Size(112, 14)
        Me.lblNistTolerance.TabIndex = 18
        Me.lblNistTolerance.Text = "Value"
        '
        'lblMeanTestTime
        '
        Me.lblMeanTestTime.Location = New System.Drawing.Point(12, 128)
        Me.lblMeanTestTime.Name = "lblMeanTestTime"
        Me.lblMeanTestTime.Size = New System.Drawing.Size(112, 14)
        Me.lblMeanTestTime.TabIndex = 20
        Me.lblMeanTestTime.Text = "Value"
        '
        'lblTestTimeSD
        '
        Me.lblTestTimeSD.Location = New System.Drawing.Point(12, 160)
        Me.lblTestTimeSD.Name = "lblTestTimeSD"
        Me.lblTestTimeSD.Size = New System.Drawing.Size(112, 14)
        Me.lblTestTimeSD.TabIndex = 22
        Me.lblTestTimeSD.Text = "Value"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 14)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Value"
        '
        'lblPromptVerification
        '
        Me.lblPromptVerification.Location = New System.Drawing.Point(277, 174)
        Me.lblPromptVerification.Name = "lblPromptVerification"
        Me.lblPromptVerification.Size = New System.Drawing.Size(126, 14)
        Me.lblPromptVerification.TabIndex = 23
        Me.lblPromptVerification.Text = "Yes"
        '
        'lblStatisticalStatusCodeType
        '
        Me.lblStatisticalStatusCodeType.Location = New System.Drawing.Point(122, 174)
        Me.lblStatisticalStatusCodeType.Name = "lblStatisticalStatusCodeType"
        Me.lblStatisticalStatusCodeType.Size = New System.Drawing.Size(121, 14)
        Me.lblStatisticalStatusCodeType.TabIndex = 24
        Me.lblStatisticalStatusCodeType.Text = "Label3"
        '
        'lblDefaultUnitOfMeasureValueType
        '
        Me.lblDefaultUnitOfMeasureValueType.Location = New System.Drawing.Point(12, 174)
        Me.lblDefaultUnitOfMeasureValueType.Name = "lblDefaultUnitOfMeasureValueType"
        Me.lblDefaultUnitOfMeasureValueType.Size = New System.Drawing.Size(112, 14)
        Me.lblDefaultUnitOfMeasureValueType.TabIndex = 25
        Me.lblDefaultUnitOfMeasureValueType.Text = "Value"
        '
        'lblMeasurement
        '
        Me.lblMeasurement.Location = New System.Drawing.Point(122, 112)
        Me.lblMeasurement.Name = "lblMeasurement"
        Me.lblMeasurement.Size = New System.Drawing.Size(121, 14)
        Me.lblMeasurement.TabIndex = 4
        Me.lblMeasurement.Text = "Label4"
        '
        'lblUnitOfMeasureValueType
        '
        Me.lblUnitOfMeasureValueType.Location = New System.Drawing.Point(277, 112)
        Me.lblUnitOfMeasureValueType.Name = "lblUnitOfMeasureValueType"
        Me.lblUnitOfMeasureValueType.Size = New System.Drawing.Size(126, 14)
        Me.lblUnitOfMeasureValueType.TabIndex = 13
        Me.lblUnitOfMeasureValueType.Text = "Yes"
        '
        'lblAnalogMeanTestTime
        '
        Me.lblAnalogMeanTestTime.Location = New System.Drawing.Point(12, 112)
        Me.lblAnalogMeanTestTime.Name = "lblAnalogMeanTestTime"
        Me.lblAnalogMeanTestTime.Size = New System.Drawing.Size(112, 14)
        Me.lblAnalogMeanTestTime.TabIndex = 19
        Me.lblAnalogMeanTestTime.Text = "Value"
        '
        'ConfirmDialog
        '
        Me.AcceptButton = Me.OKButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(445, 292)
        Me.Controls.Add(Me.lblDefaultUnitOfMeasureValueType)
        Me.Controls.Add(Me.lblStatisticalStatusCodeType)
        Me.Controls.Add(Me.lblPromptVerification)
        Me.Controls.Add(Me.lblTestTimeSD)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMeanTestTime)
        Me.Controls.Add(Me.lblAnalogMeanTestTime)
        Me.Controls.Add(Me.lblNistTolerance)
        Me.Controls.Add(Me.lblThresholdMean)
        Me.Controls.Add(Me.lblMinimumSampleSizeReached)
        Me.Controls.Add(Me.lblCurrentSampleSizeCount)
        Me.Controls.Add(Me.lblOptimalThreshold)
        Me.Controls.Add(Me.lblUnitOfMeasureValueType)
        Me.Controls.Add(Me.lblActualThreshold)
        Me.Controls.Add(Me.lblTerminationThreshold)
        Me.Controls.Add(Me.lblTconaceValue)
        Me.Controls.Add(Me.lblTconace)
        Me.Controls.Add(Me.lblNo)
        Me.Controls.Add(Me.lblYes)
        Me.Controls.Add(Me.lblCompletionTime)
        Me.Controls.Add(Me.lblStationType)
        Me.Controls.Add(Me.lblMeasurement)
        Me.Controls.Add(Me.lblResultCodeType)
        Me.Controls.Add(Me.lblStationID)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditEventIDForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit EventID Values"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblStationID As System.Windows.Forms.Label
    Friend WithEvents lblResultCodeType As System.Windows.Forms.Label
    Friend WithEvents lblStationType As System.Windows.Forms.Label
    Friend WithEvents lblCompletionTime As System.Windows.Forms.Label
    Friend WithEvents lblYes As System.Windows.Forms.Label
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents lblTconace As System.Windows.Forms.Label
    Friend WithEvents lblTconaceValue As System.Windows.Forms.Label
    Friend WithEvents lblMinimumSampleSizeReached As System.Windows.Forms.Label
    Friend WithEvents lblCurrentSampleSizeCount As System.Windows.Forms.Label
    Friend WithEvents lblOptimalThreshold As System.Windows.Forms.Label
    Friend WithEvents lblActualThreshold As System.Windows.Forms.Label
    Friend WithEvents lblTerminationThreshold As System.Windows.Forms.Label
    Friend WithEvents lblThresholdMean As System.Windows.Forms.Label
    Friend WithEvents lblNistTolerance As System.Windows.Forms.Label
    Friend WithEvents lblMeanTestTime As System.Windows.Forms.Label
    Friend WithEvents lblTestTimeSD As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPromptVerification As System.Windows.Forms.Label
    Friend WithEvents lblStatisticalStatusCodeType As System.Windows.Forms.Label
    Friend WithEvents lblDefaultUnitOfMeasureValueType As System.Windows.Forms.Label
    Friend WithEvents lblMeasurement As System.Windows.Forms.Label
    Friend WithEvents lblUnitOfMeasureValueType As System.Windows.Forms.Label
    Friend WithEvents lblAnalogMeanTestTime As System.Windows.Forms.Label
End Class

''' <summary>
''' Shown while the treadmill reports the safety stop or does not answer; OnCommsCheck closes it
''' when communication returns.
''' </summary>
Public Class ConnectionFailure
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Name = "ConnectionFailure"
        Me.ClientSize = New Size(320, 80)
        Me.ControlBox = False
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter,
                                        .Text = "Treadmill communication lost"})
    End Sub
End Class

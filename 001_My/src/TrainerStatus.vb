''' <summary>The targets the gauge demo has reached (MainForm.TrainerState), read by its stop tests.</summary>
Friend Structure TrainerStatus
    Public Target1Speed As Single
    Public Target2Speed As Single
End Structure

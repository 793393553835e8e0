''' <summary>
''' The forms under the names the code asks for them by. Each accessor gives the default instance
''' of the form that does the job (My.Forms), so all names of one form reach the same instance:
''' GetSettingsDialog the About box, GetCommanderForm the options form; GetProgressDialog,
''' GetWaitForm and ProgressForm the progress dialog.
''' Declared in the global namespace, so the name wins over System.AppContext.
''' </summary>
Friend NotInheritable Class AppContext
    Private Shared ReadOnly _forms As New FormSet()

    Public Shared Function GetForms() As FormSet
        Return _forms
    End Function

    Public Shared ReadOnly Property Forms As FormSet
        Get
            Return _forms
        End Get
    End Property

    Public Shared ReadOnly Property FormCache As FormSet
        Get
            Return _forms
        End Get
    End Property

    Friend NotInheritable Class FormSet
        ''' <summary>Edits the user of the selected node.</summary>
        Public Function GetEditDialog() As UserEditForm
            Return My.Forms.UserEditForm
        End Function

        ''' <summary>Picks the users a workout is given to.</summary>
        Public Function GetNewDialog() As NodePickerForm
            Return My.Forms.NodePickerForm
        End Function

        Public Function GetSettingsDialog() As AboutDialog
            Return My.Forms.AboutDialog
        End Function

        Public Function GetCommanderForm() As OptionsForm
            Return My.Forms.OptionsForm
        End Function

        Public Function GetMessageForm() As MessageDialog
            Return My.Forms.MessageDialog
        End Function

        ''' <summary>Compares the units stored with a result with the current ones.</summary>
        Public Function GetUnitsDialog() As ConfirmDialog
            Return My.Forms.ConfirmDialog
        End Function

        Public Function GetSaveWorkoutDialog() As SaveWorkoutDialog
            Return My.Forms.SaveWorkoutDialog
        End Function

        Public Function GetProgressDialog() As SplashForm
            Return My.Forms.SplashForm
        End Function

        Public Function GetWaitForm() As SplashForm
            Return My.Forms.SplashForm
        End Function

        Public ReadOnly Property ProgressForm As SplashForm
            Get
                Return My.Forms.SplashForm
            End Get
        End Property
    End Class
End Class

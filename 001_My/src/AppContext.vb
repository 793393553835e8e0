''' <summary>
''' The application under the names the code calls it by: fi() and Application are My.Application.
''' Declared in the global namespace, so the name wins over System.AppContext. The forms it gives
''' (GetForms, Forms, FormCache) are in AppContext.Forms.vb.
''' </summary>
Partial Friend NotInheritable Class AppContext
    Public Shared Function fi() As My.MyApplication
        Return My.Application
    End Function

    Public Shared ReadOnly Property Application As My.MyApplication
        Get
            Return My.Application
        End Get
    End Property
End Class

''' <summary>Constants the main form's pieces use by name.</summary>
Friend Module AppConstants
    ''' <summary>Two decimals, for the averages and peaks of a result.</summary>
    Friend Const gcstrDoubleFormat As String = "0.00"
    ''' <summary>The log tag the other pieces pass as the third argument of WriteLogEntry.</summary>
    Friend ReadOnly AppException As String = StringResolver.ResolveString(-1777008623)
    ''' <summary>The program's key under the current user, where the save-session dialog keeps its layout.</summary>
    Friend ReadOnly PROGRAM_REGISTRY_ROOT As String = StringResolver.ResolveString(-1776976181)
End Module

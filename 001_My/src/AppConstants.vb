''' <summary>Constants the main form's pieces use by name.</summary>
Friend Module AppConstants
    ''' <summary>Two decimals, for the averages and peaks of a result.</summary>
    Friend Const gcstrDoubleFormat As String = "0.00"
    ''' <summary>The log tag the other pieces pass as the third argument of WriteLogEntry.</summary>
    Friend ReadOnly AppException As String = StringResolver.ResolveString(-1777008623)
End Module

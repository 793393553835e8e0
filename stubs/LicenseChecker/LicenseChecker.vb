' Stand-in for the licence library (LicenseChecker). No licence is ever found: every check
' answers -1, the negative result with which the program's licence steps end refused.
Public NotInheritable Class LicenseChecker

    Public Shared Function CheckLicense() As Integer
        Return -1
    End Function

    Public Shared Function CheckLicense(product As Integer, code As Integer, index As Integer) As Integer
        Return -1
    End Function

End Class

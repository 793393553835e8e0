''' <summary>Gives the program's texts by id. Their table is not part of the sources: each id reads as its decimal text.</summary>
Friend NotInheritable Class StringResolver
    Public Shared Function ResolveString(ByVal id As Integer) As String
        Return id.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Class

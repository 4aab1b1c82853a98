Public Class Utility
    ''' <summary>
    ''' Doubles each single quote so that the value can stand inside a quoted SQL literal.
    ''' </summary>
    Public Shared Function SQLEscape(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
End Class

''' <summary>DB's helpers through SqlClient against the SQL Server stand-in.</summary>
<Collection("Database")>
Public Class DBTests

    <Fact>
    Public Sub FailingStatementReachesTheCallerWithTheServersMessage()
        Dim ex As Exception = Assert.Throws(Of Exception)(Sub() DB.ExecDB("INSERT INTO NoSuchTable (Name) VALUES ('x')"))
        Assert.Contains("NoSuchTable", ex.Message)
    End Sub

End Class

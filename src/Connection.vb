''' <summary>
''' Holds one SqlConnection to the propertydb database on the server named in mdlGlobal.DATA_SOURCE.
''' Callers open it, use SqlCon, then close it. Closing also disposes it, so an instance serves one
''' open-close cycle.
''' </summary>
Public Class Connection

    Public DbName As String = "propertydb"

    Public SqlCon As SqlClient.SqlConnection

    Public Sub New()
        Dim SqlDb As String = "Server=" & mdlGlobal.DATA_SOURCE & ";Database=propertydb ;User Id=propertyuser;Password=YOUR_PASSWORD;"
        SqlCon = New SqlClient.SqlConnection(SqlDb)
    End Sub

    Public Function openConnection() As Boolean
        openConnection = False
        ' Closed (0) converts to False and any other state to True, so Open is attempted only on a
        ' closed connection.
        If Convert.ToBoolean(SqlCon.State) = False Then
            Try
                SqlCon.Open()
                openConnection = True
            Catch exc As Exception
                MsgBox("Could not connect to the selected Academic Session database" & vbNewLine & "Please check Database and Session settings", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, Application.ProductName)
                ' Open failures never reach the caller, because the process ends with exit code 1.
                Environment.Exit(1)
            End Try
        Else
            openConnection = False
        End If
    End Function

    Public Function closeConnection() As Boolean
        If Convert.ToBoolean(SqlCon.State) = True Then
            SqlCon.Close()
            SqlCon.Dispose()
            closeConnection = True
        Else
            closeConnection = False
        End If
    End Function

End Class

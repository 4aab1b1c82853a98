' Holds one OleDbConnection to a password-protected Jet database file in the application's startup
' folder. It opens and closes like Connection, except that Open errors propagate to the caller.
Imports System.Data.OleDb
Public Class Connection1

    Public DBConnection As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" + Application.StartupPath + "\" + mdlGlobal.DB_NAME + "; Jet OLEDB:Database Password=" + mdlGlobal.DB_PASSWORD + ";"
    Public Con As New System.Data.OleDb.OleDbConnection(DBConnection)

    Public Function openConnection() As Boolean

        openConnection = False
        If Convert.ToBoolean(Con.State) = False Then
            Con.Open()
            openConnection = True
        Else
            openConnection = False
        End If

    End Function

    Public Function closeConnection() As Boolean
        ' Closing also disposes Con, so use a new instance for each open-close cycle.
        If Convert.ToBoolean(Con.State) = True Then
            Con.Close()
            Con.Dispose()
            closeConnection = True
        Else
            closeConnection = False
        End If

    End Function

End Class

' Static helpers that run SQL text against the Jet database file through Connection1, following
' the same pattern as DB's text methods. Each call builds a new connection, opens it, runs the
' command, and closes and disposes it in Finally. Unlike DB, a failed open throws from Connection1
' and is rethrown here as a plain Exception holding the message.
Imports System.Data.OleDb

Public Class DBAccess

    ''' <summary>
    ''' True only when ExecuteNonQuery reports one or more affected rows; statements that change
    ''' nothing return False.
    ''' </summary>
    Public Shared Function ExecDB(ByVal strSql As String) As Boolean
        Dim n As Integer
        Dim ObjCon As New Connection1
        Dim ObjCmd As New OleDbCommand

        ObjCmd.Connection = ObjCon.Con
        ObjCmd.CommandType = CommandType.Text
        ObjCmd.CommandText = strSql

        Try
            ObjCon.openConnection()
            n = ObjCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Open failures also land here, since Connection1 does not catch them.
            Throw New Exception(ex.Message)
        Finally
            ObjCmd.Dispose()
            ObjCon.closeConnection()
        End Try
        If n > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True when the first result set has any row; the DataSet is discarded after the count.
    ''' </summary>
    Public Shared Function RecordExists(ByVal strSql As String) As Boolean
        Dim ObjCon As New Connection1
        Dim ObjDa As New OleDbDataAdapter(strSql, ObjCon.Con)
        Dim ObjDs As New DataSet

        Try
            ObjCon.openConnection()
            ObjDa.Fill(ObjDs)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ObjDa.Dispose()
            ObjCon.closeConnection()
        End Try

        If ObjDs.Tables(0).Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Returns the default view of the first table filled from strSql. The rows are held in memory,
    ''' so the view works after the connection is closed.
    ''' </summary>
    Public Shared Function ReturnDataView(ByVal strSql As String) As DataView
        Dim ObjCon As New Connection1
        Dim objDa As New OleDbDataAdapter
        Dim objCmd As New OleDbCommand
        Dim ObjDs As New DataSet

        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSql
        objCmd.Connection = ObjCon.Con
        objDa.SelectCommand = objCmd

        Try
            ObjCon.openConnection()
            objDa.Fill(ObjDs)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            objCmd.Dispose()
            objDa.Dispose()
            ObjCon.closeConnection()
        End Try

        Return ObjDs.Tables(0).DefaultView

    End Function


    ''' <summary>
    ''' Like ReturnDataView, but returns the filled DataTable itself.
    ''' </summary>
    Public Shared Function ReturnDataTable(ByVal strSql As String) As DataTable
        Dim ObjCon As New Connection1
        Dim objDa As New OleDbDataAdapter()
        Dim objCmd As New OleDbCommand()
        Dim objDt As New DataTable()

        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSql
        objCmd.Connection = ObjCon.Con
        objDa.SelectCommand = objCmd

        Try
            ObjCon.openConnection()
            objDa.Fill(objDt)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            objCmd.Dispose()
            objDa.Dispose()
            ObjCon.closeConnection()
        End Try

        Return objDt

    End Function


    ''' <summary>
    ''' Returns the first column of the first row as a string; a database NULL and an empty result
    ''' both leave it Nothing.
    ''' </summary>
    Public Shared Function ReturnScaler(ByVal strSql As String) As String
        Dim ObjCon As New Connection1
        Dim objCmd As New OleDbCommand()
        Dim objScalar As String = Nothing
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSql
        objCmd.Connection = ObjCon.Con
        Try
            ObjCon.openConnection()
            If Not IsDBNull(objCmd.ExecuteScalar()) = True Then
                objScalar = objCmd.ExecuteScalar()
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            objCmd.Dispose()
            ObjCon.closeConnection()
        End Try
        Return objScalar
    End Function
End Class

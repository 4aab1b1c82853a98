' Static helpers that run stored procedures, SQL text and parameterized statements on SQL Server.
' Each call creates its own Connection, opens it before the command, and closes and disposes it in
' Finally. Write helpers return True when more than zero rows are affected. Read helpers return
' in-memory tables, views or a scalar string, except ReturnReader, which leaves its connection
' open for the returned reader. Command errors are rethrown as plain Exceptions that carry only
' the message.
Imports System.Data.SqlClient

Public Class DB
    ''' <summary>
    ''' Runs the named stored procedure. A procedure that changes no rows, or that suppresses row
    ''' counts so ExecuteNonQuery returns -1, yields False.
    ''' </summary>
    Public Shared Function ExecProc(ByVal ProcName As String, ByVal ObjParam() As SqlParameter) As Boolean

        Dim n As Integer
        Dim ObjCon As New Connection
        Dim ObjCmd As New SqlCommand

        ObjCmd.Connection = ObjCon.SqlCon
        ObjCmd.CommandType = CommandType.StoredProcedure
        ObjCmd.CommandText = ProcName
        ' The SqlParameter objects stay attached to this command, so the same objects cannot be
        ' added to another call's command; build fresh ones each time.
        ObjCmd.Parameters.AddRange(ObjParam)
        Try
            ObjCon.openConnection()
            n = ObjCmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Callers see a plain Exception holding the message text only, not the SqlException
            ' type or its error number.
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

    Public Shared Function ExecDB(ByVal ProcName As String, ByVal ParamName As ArrayList, ByVal ParamType As ArrayList, ByVal ParamValue As ArrayList, ByVal ParamWidth As ArrayList) As Boolean

        Dim ij As Integer
        Dim n As Integer
        Dim ObjCon As New Connection
        Dim ObjCmd As New SqlCommand
        ObjCmd.Connection = ObjCon.SqlCon
        ObjCmd.CommandType = CommandType.StoredProcedure
        ObjCmd.CommandText = ProcName

        ' ParamName.Count drives the loop, so ParamType needs at least that many entries;
        ' ParamValue and ParamWidth are read only inside a matching type branch.
        For ij = 0 To ParamName.Count - 1

            Dim sqlUserNamePara As New SqlParameter
            sqlUserNamePara.ParameterName = "@" & Convert.ToString(ParamName(ij))

            ' Type names are compared exactly and case-sensitively; a name matching none of the
            ' seven branches adds the parameter with no type or value set.
            If Convert.ToString(ParamType(ij)) = "BigInt" Then
                sqlUserNamePara.SqlDbType = SqlDbType.BigInt
                ' Conversions run before the Try, so a value that cannot convert, such as "x" for
                ' BigInt, throws FormatException directly rather than the rewrapped Exception.
                sqlUserNamePara.Value = Convert.ToInt64(ParamValue(ij))
            End If
            If Convert.ToString(ParamType(ij)) = "Bit" Then
                sqlUserNamePara.SqlDbType = SqlDbType.Bit
                sqlUserNamePara.Value = Convert.ToBoolean(ParamValue(ij))
                sqlUserNamePara.Size = Convert.ToInt16(ParamWidth(ij))
            End If
            If Convert.ToString(ParamType(ij)) = "Char" Then
                sqlUserNamePara.SqlDbType = SqlDbType.Char
                ' Convert.ToChar accepts only a one-character string, so a Char value is a single
                ' character whatever width is given.
                sqlUserNamePara.Value = Convert.ToChar(ParamValue(ij))
                sqlUserNamePara.Size = Convert.ToInt16(ParamWidth(ij))
            End If
            If Convert.ToString(ParamType(ij)) = "DateTime" Then
                sqlUserNamePara.SqlDbType = SqlDbType.DateTime
                sqlUserNamePara.Value = Convert.ToDateTime(ParamValue(ij))
            End If
            If Convert.ToString(ParamType(ij)) = "Decimal" Then
                sqlUserNamePara.SqlDbType = SqlDbType.Decimal
                sqlUserNamePara.Value = Convert.ToDecimal(ParamValue(ij))
            End If
            If Convert.ToString(ParamType(ij)) = "Int" Then
                sqlUserNamePara.SqlDbType = SqlDbType.Int
                sqlUserNamePara.Value = Convert.ToInt32(ParamValue(ij))
            End If
            If Convert.ToString(ParamType(ij)) = "VarChar" Then
                sqlUserNamePara.SqlDbType = SqlDbType.VarChar
                sqlUserNamePara.Value = Convert.ToString(ParamValue(ij))
                sqlUserNamePara.Size = Convert.ToInt16(ParamWidth(ij))
            End If
            ObjCmd.Parameters.Add(sqlUserNamePara)

        Next
        Try
            ObjCon.openConnection()
            n = ObjCmd.ExecuteNonQuery()
        Catch ex As Exception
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
    ''' Runs a complete SQL statement given as text, values included, with no parameters.
    ''' </summary>
    Public Shared Function ExecDB(ByVal strSql As String) As Boolean
        Dim n As Integer
        Dim ObjCon As New Connection
        Dim ObjCmd As New SqlCommand

        ObjCmd.Connection = ObjCon.SqlCon
        ObjCmd.CommandType = CommandType.Text
        ObjCmd.CommandText = strSql

        Try
            ObjCon.openConnection()
            n = ObjCmd.ExecuteNonQuery()
        Catch ex As Exception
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
    ''' True when the first result set of the query has at least one row; the rows themselves are
    ''' discarded.
    ''' </summary>
    Public Shared Function RecordExists(ByVal strSql As String) As Boolean
        Dim ObjCon As New Connection
        Dim ObjDa As New SqlDataAdapter(strSql, ObjCon.SqlCon)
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
    ''' Returns the first table's default view. Its rows are held in memory, so the view stays
    ''' usable after the connection closes.
    ''' </summary>
    Public Shared Function ReturnDataView(ByVal strSql As String) As DataView
        Dim ObjCon As New Connection
        Dim objDa As New SqlDataAdapter
        Dim objCmd As New SqlCommand
        Dim ObjDs As New DataSet
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSql
        objCmd.Connection = ObjCon.SqlCon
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

    Public Shared Function ReturnDataTable(ByVal strSql As String) As DataTable
        Dim ObjCon As New Connection
        Dim objDa As New SqlDataAdapter()
        Dim objCmd As New SqlCommand()
        Dim objDt As New DataTable()
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSql
        objCmd.Connection = ObjCon.SqlCon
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
    ''' Returns the first column of the first row as a string, or Nothing for both an empty result
    ''' and a database NULL. The Object-to-String assignment converts by value, so an integer 42
    ''' comes back as "42".
    ''' </summary>
    Public Shared Function ReturnScaler(ByVal strSql As String) As String
        Dim ObjCon As New Connection
        Dim objCmd As New SqlCommand()
        Dim objScalar As String = Nothing
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSql
        objCmd.Connection = ObjCon.SqlCon
        Try
            ObjCon.openConnection()
            Dim result As Object = objCmd.ExecuteScalar()
            If Not IsDBNull(result) = True Then
                objScalar = result
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            objCmd.Dispose()
            ObjCon.closeConnection()
        End Try
        Return objScalar
    End Function

    ''' <summary>
    ''' Returns an open reader whose connection closes only when the caller closes the reader,
    ''' through CommandBehavior.CloseConnection. Finally disposes just the command, so a reader left
    ''' open keeps its connection open.
    ''' </summary>
    Public Shared Function ReturnReader(ByVal strSql As String) As SqlDataReader
        Dim ObjCon As New Connection
        Dim objCmd As New SqlCommand
        objCmd.Connection = ObjCon.SqlCon
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = strSql
        Dim objDr As SqlDataReader
        Try
            ObjCon.openConnection()
            objDr = objCmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            objCmd.Dispose()
        End Try
        Return objDr
    End Function


    ''' <summary>
    ''' ExecDB and ReturnDataTable with the values handed in as parameters of the statement.
    ''' </summary>
    Public Shared Function ExecDB(ByVal strSql As String, ByVal ObjParam() As SqlParameter) As Boolean
        ' Runs as text with @-named placeholders bound from ObjParam; True when at least one row
        ' is affected.
        Dim n As Integer
        Dim ObjCon As New Connection
        Dim ObjCmd As New SqlCommand(strSql, ObjCon.SqlCon)
        ObjCmd.Parameters.AddRange(ObjParam)
        Try
            ObjCon.openConnection()
            n = ObjCmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        Finally
            ObjCmd.Dispose()
            ObjCon.closeConnection()
        End Try
        Return n > 0
    End Function

    ''' <summary>
    ''' The adapter uses objCmd as its select command, so the parameters added below apply to the
    ''' fill.
    ''' </summary>
    Public Shared Function ReturnDataTable(ByVal strSql As String, ByVal ObjParam() As SqlParameter) As DataTable
        Dim ObjCon As New Connection
        Dim objCmd As New SqlCommand(strSql, ObjCon.SqlCon)
        Dim objDa As New SqlDataAdapter(objCmd)
        Dim objDt As New DataTable()
        objCmd.Parameters.AddRange(ObjParam)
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

End Class

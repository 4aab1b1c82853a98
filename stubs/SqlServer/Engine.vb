' The SQL side of the SQL Server stand-in (see Program.vb): runs T-SQL on one SQLite database, changing only
' what SQLite takes differently from T-SQL:
' - N'...' literals lose their N; "--" comments are dropped; statements are split at ";" (and GO lines
'   in the schema file); SCOPE_IDENTITY() is SQLite's last_insert_rowid();
' - CREATE TABLE: INT IDENTITY(1,1) PRIMARY KEY becomes INTEGER PRIMARY KEY AUTOINCREMENT, text columns
'   compare as SQL Server's default collation does (case and trailing spaces ignored), datetime columns
'   compare as dates; triggers then convert what is written to the table's typed columns as SQL Server
'   converts it (e.g. '04-25-2026' into a datetime column is stored as '2026-04-25 00:00:00', '' into an
'   int column as 0), or fail with SQL Server's message;
' - result columns take SQL Server types from the declared column types, or from the values.

''' <summary>One column of a result set and the SQL Server type it is sent as.</summary>
Public Class ResultColumn
    Public Name As String
    ''' <summary>int, decimal, datetime or nvarchar.</summary>
    Public Kind As String
    Public Scale As Integer
    ''' <summary>nvarchar(max): some value is longer than 4000 characters.</summary>
    Public IsMax As Boolean
End Class

''' <summary>What one statement gave: a result set (Columns is set) or an affected-row count (-1: none).</summary>
Public Class StatementResult
    Public Columns As List(Of ResultColumn)
    Public Rows As New List(Of Object())
    Public Affected As Integer = -1
End Class

Public Module Engine

    Private conn As SqliteConnection
    Private ReadOnly gate As New Object
    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly DateFormats As String() =
        {"M-d-yyyy", "yyyy-M-d", "yyyy-M-d H:m:s", "yyyy-M-d H:m:s.FFFFFFF"}

    Public Sub Open(dbFile As String, schemaFile As String)
        SqliteFunction.RegisterFunction(GetType(ConvertFunction))
        SqliteFunction.RegisterFunction(GetType(TextCollation))
        SqliteFunction.RegisterFunction(GetType(DateCollation))
        Dim isNew As Boolean = Not File.Exists(dbFile)
        conn = New SqliteConnection("Data Source=" & dbFile)
        conn.Open()
        Using cmd As New SqliteCommand("PRAGMA synchronous = OFF", conn)
            cmd.ExecuteNonQuery()
        End Using
        If isNew AndAlso schemaFile <> "" Then
            For Each batch In Regex.Split(File.ReadAllText(schemaFile), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                Dim errorMessage As String = Nothing
                Execute(batch, Nothing, errorMessage)
                If errorMessage IsNot Nothing Then Throw New Exception(schemaFile & ": " & errorMessage)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the statements of a batch in turn, with the named parameters (@name), and returns what each
    ''' gave; the first failure stops the batch and its message is returned in errorMessage.
    ''' </summary>
    Public Function Execute(batch As String, parameters As List(Of KeyValuePair(Of String, Object)), ByRef errorMessage As String) As List(Of StatementResult)
        Dim results As New List(Of StatementResult)
        SyncLock gate
            For Each statement In SplitStatements(batch)
                Try
                    results.Add(Run(statement, parameters))
                Catch ex As Exception
                    ' Mono.Data.Sqlite puts "SQLite error" on a line before SQLite's own message.
                    errorMessage = ex.Message.Split(ChrW(10)).Last().Trim()
                    Exit For
                End Try
            Next
        End SyncLock
        Return results
    End Function

    Private Function Run(statement As String, parameters As List(Of KeyValuePair(Of String, Object))) As StatementResult
        Dim result As New StatementResult
        Dim create As Match = Regex.Match(statement, "^\s*CREATE\s+TABLE\s+(\[[^\]]+\]|\w+)", RegexOptions.IgnoreCase)
        If create.Success Then statement = CreateTable(statement)
        statement = Regex.Replace(statement, "\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()", RegexOptions.IgnoreCase)
        Using cmd As New SqliteCommand(statement, conn)
            If parameters IsNot Nothing Then
                For Each p In parameters
                    cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
            End If
            Using reader = cmd.ExecuteReader()
                If reader.FieldCount > 0 Then
                    result.Columns = New List(Of ResultColumn)
                    For i = 0 To reader.FieldCount - 1
                        Dim column As New ResultColumn With {.Name = reader.GetName(i)}
                        column.Kind = KindOf(reader.GetDataTypeName(i), column.Scale)
                        result.Columns.Add(column)
                    Next
                    While reader.Read()
                        Dim row(reader.FieldCount - 1) As Object
                        reader.GetValues(row)
                        result.Rows.Add(row)
                    End While
                    For i = 0 To result.Columns.Count - 1
                        SetClientValues(result.Columns(i), result.Rows, i)
                    Next
                End If
                If Regex.IsMatch(statement, "^\s*(INSERT|UPDATE|DELETE)\b", RegexOptions.IgnoreCase) Then result.Affected = reader.RecordsAffected
            End Using
        End Using
        If create.Success Then AddConversionTriggers(create.Groups(1).Value.Trim("["c, "]"c))
        Return result
    End Function

    ''' <summary>
    ''' Gives an expression's column (no declared type) its type from the values, and converts the
    ''' column's values to the .NET type SqlClient reads for that type.
    ''' </summary>
    Private Sub SetClientValues(column As ResultColumn, rows As List(Of Object()), i As Integer)
        If column.Kind = "" Then
            Dim anyText, anyReal As Boolean
            For Each row In rows
                Dim v = row(i)
                If TypeOf v Is Double Then
                    anyReal = True
                    column.Scale = Math.Max(column.Scale, (Decimal.GetBits(CDec(v))(3) >> 16) And 255)
                ElseIf v IsNot DBNull.Value AndAlso Not TypeOf v Is Long Then
                    anyText = True
                End If
            Next
            column.Kind = If(anyText, "nvarchar", If(anyReal, "decimal", "int"))
        End If
        For Each row In rows
            Dim v = row(i)
            If v Is DBNull.Value Then Continue For
            Select Case column.Kind
                Case "int" : v = Convert.ToInt32(v, Invariant)
                Case "decimal" : v = Math.Round(Convert.ToDecimal(v, Invariant), column.Scale, MidpointRounding.AwayFromZero)
                Case "datetime" : v = If(TypeOf v Is DateTime, v, ParseDate(Convert.ToString(v, Invariant)))
                Case Else
                    v = Convert.ToString(v, Invariant)
                    column.IsMax = column.IsMax OrElse v.Length > 4000
            End Select
            row(i) = v
        Next
    End Sub

    ''' <summary>The SQL Server type a declared column type is sent as ("" when not declared), and its scale.</summary>
    Public Function KindOf(declared As String, ByRef scale As Integer) As String
        Dim t As String = declared.ToLowerInvariant()
        scale = 0
        If t.Contains("dec") Then
            Dim m As Match = Regex.Match(t, ",\s*(\d+)")
            If m.Success Then scale = CInt(m.Groups(1).Value)
            Return "decimal"
        End If
        If t.Contains("int") Then Return "int"
        If t.Contains("date") Then Return "datetime"
        If t.Contains("char") Then Return "nvarchar"
        Return ""
    End Function

    ''' <summary>Splits a batch at ";", dropping "--" comments and the N of N'...' literals.</summary>
    Private Function SplitStatements(batch As String) As List(Of String)
        Dim statements As New List(Of String)
        Dim sb As New StringBuilder
        Dim i As Integer = 0
        While i < batch.Length
            Dim c As Char = batch(i)
            Dim nextChar As Char = If(i + 1 < batch.Length, batch(i + 1), ChrW(0))
            If c = "'"c OrElse c = """"c OrElse c = "["c Then
                ' A quoted literal or name, where a doubled closing character stays inside.
                Dim close As Char = If(c = "["c, "]"c, c)
                Dim j As Integer = i + 1
                While j < batch.Length
                    If batch(j) = close Then
                        If j + 1 < batch.Length AndAlso batch(j + 1) = close Then j += 1 Else Exit While
                    End If
                    j += 1
                End While
                j = Math.Min(j, batch.Length - 1)
                sb.Append(batch, i, j - i + 1)
                i = j + 1
            ElseIf c = "-"c AndAlso nextChar = "-"c Then
                While i < batch.Length AndAlso batch(i) <> vbLf
                    i += 1
                End While
            ElseIf (c = "N"c OrElse c = "n"c) AndAlso nextChar = "'"c AndAlso (i = 0 OrElse Not (Char.IsLetterOrDigit(batch(i - 1)) OrElse batch(i - 1) = "_"c)) Then
                i += 1
            ElseIf c = ";"c Then
                statements.Add(sb.ToString())
                sb.Clear()
                i += 1
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        statements.Add(sb.ToString())
        Return statements.Where(Function(s) s.Trim() <> "").ToList()
    End Function

    Private Function CreateTable(sql As String) As String
        sql = Regex.Replace(sql, "\bINT\s+IDENTITY\s*\(1,1\)\s+PRIMARY\s+KEY", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
        ' Each column definition: its name, then its type with an optional size.
        Return Regex.Replace(sql, "([(,]\s*)(\[[^\]]+\]|\w+)(\s+)(\w+)(\s*\(\s*\d+(\s*,\s*\d+)?\s*\))?",
            Function(m As Match)
                Dim type As String = m.Groups(4).Value.ToLowerInvariant()
                Dim size As String = m.Groups(5).Value
                Dim collate As String = ""
                If type.Contains("char") Then collate = " COLLATE TSQL_TEXT"
                If type.Contains("date") Then collate = " COLLATE TSQL_DATE"
                Return m.Groups(1).Value & m.Groups(2).Value & m.Groups(3).Value & m.Groups(4).Value & size & collate
            End Function, RegexOptions.IgnoreCase)
    End Function

    ''' <summary>After each INSERT or UPDATE, the table's typed columns get their values as SQL Server converts them.</summary>
    Private Sub AddConversionTriggers(table As String)
        Dim sets As New List(Of String)
        Using cmd As New SqliteCommand("PRAGMA table_info([" & table & "])", conn), reader = cmd.ExecuteReader()
            While reader.Read()
                Dim name As String = CStr(reader("name")), declared As String = CStr(reader("type"))
                Dim kind As String = KindOf(declared, 0)
                If kind <> "" AndAlso kind <> "nvarchar" AndAlso Convert.ToInt64(reader("pk")) = 0 Then
                    sets.Add("[" & name & "] = tsql_convert([" & name & "], '" & declared & "')")
                End If
            End While
        End Using
        If sets.Count = 0 Then Return
        For Each evt In {"INSERT", "UPDATE"}
            Dim sql As String = "CREATE TRIGGER [tsql_" & evt & "_" & table & "] AFTER " & evt & " ON [" & table & "] BEGIN UPDATE [" & table &
                                "] SET " & String.Join(", ", sets) & " WHERE rowid = NEW.rowid; END"
            Using cmd As New SqliteCommand(sql, conn)
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>A value written to a column of the declared type, as SQL Server converts it.</summary>
    Public Function ToStored(value As Object, declared As String) As Object
        Dim scale As Integer
        Dim kind As String = KindOf(declared, scale)
        If value Is DBNull.Value OrElse value Is Nothing Then Return DBNull.Value
        Dim s As String = TryCast(value, String)
        If s IsNot Nothing Then s = s.Trim()
        Select Case kind
            Case "datetime"
                If s Is Nothing Then Return value
                Return DateText(If(s = "", New DateTime(1900, 1, 1), ParseDate(s)))
            Case "int"
                Dim n As Long
                If s Is Nothing Then
                    n = CLng(Math.Truncate(Convert.ToDecimal(value)))
                ElseIf s = "" Then
                    n = 0
                ElseIf Not Long.TryParse(s, NumberStyles.AllowLeadingSign, Invariant, n) Then
                    Throw New Exception("Conversion failed when converting the varchar value '" & s & "' to data type int.")
                End If
                Return n
            Case "decimal"
                If TypeOf value Is Long Then Return value
                Dim d As Decimal
                If s Is Nothing Then
                    d = Convert.ToDecimal(value)
                ElseIf Not Decimal.TryParse(s, NumberStyles.Float, Invariant, d) Then
                    Throw New Exception("Error converting data type varchar to numeric.")
                End If
                Return CDbl(Math.Round(d, scale, MidpointRounding.AwayFromZero))
        End Select
        Return value
    End Function

    ''' <summary>Reads a date as SQL Server (us_english, month first) reads it from text.</summary>
    Public Function TryParseDate(s As String, ByRef d As DateTime) As Boolean
        Return DateTime.TryParseExact(s.Trim(), DateFormats, Invariant, DateTimeStyles.AllowWhiteSpaces, d)
    End Function

    Public Function ParseDate(s As String) As DateTime
        Dim d As DateTime
        If Not TryParseDate(s, d) Then Throw New Exception("Conversion failed when converting date and/or time from character string.")
        Return d
    End Function

    ''' <summary>The sortable text a datetime is stored as.</summary>
    Public Function DateText(d As DateTime) As String
        Return d.ToString(If(d.Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), Invariant)
    End Function

    ''' <summary>A datetime text in the stored form: kept when it is already, else read and rewritten.</summary>
    Public Function SortableDate(s As String) As String
        If s.Length >= 19 AndAlso s(4) = "-"c AndAlso s(7) = "-"c AndAlso s(10) = " "c AndAlso s(13) = ":"c Then Return s
        Dim d As DateTime
        Return If(TryParseDate(s, d), DateText(d), s)
    End Function

End Module

<SqliteFunction(Name:="tsql_convert", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class ConvertFunction
    Inherits SqliteFunction

    Public Overrides Function Invoke(args As Object()) As Object
        Try
            Return Engine.ToStored(args(0), CStr(args(1)))
        Catch ex As Exception
            ' Mono.Data.Sqlite reports a returned exception as the statement's error.
            Return ex
        End Try
    End Function
End Class

''' <summary>Text compared as SQL Server's default collation does: case and trailing spaces ignored.</summary>
<SqliteFunction(Name:="TSQL_TEXT", FuncType:=FunctionType.Collation)>
Public Class TextCollation
    Inherits SqliteFunction

    Public Overrides Function Compare(param1 As String, param2 As String) As Integer
        Return String.Compare(param1.TrimEnd(" "c), param2.TrimEnd(" "c), CultureInfo.InvariantCulture,
                              CompareOptions.IgnoreCase Or CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth)
    End Function
End Class

''' <summary>Datetime column values compared with date texts in the forms the program writes, as dates.</summary>
<SqliteFunction(Name:="TSQL_DATE", FuncType:=FunctionType.Collation)>
Public Class DateCollation
    Inherits SqliteFunction

    Public Overrides Function Compare(param1 As String, param2 As String) As Integer
        Return String.CompareOrdinal(Engine.SortableDate(param1), Engine.SortableDate(param2))
    End Function
End Class

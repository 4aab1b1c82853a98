' The TDS side of the SQL Server stand-in (see Program.vb): one client connection, answered as SQL Server
' answers SqlClient (TDS 7.4, no encryption): PRELOGIN, LOGIN7, SQL batches and RPC sp_executesql.
Public Class TdsSession

    Private ReadOnly client As TcpClient
    Private ReadOnly stream As NetworkStream
    Private ReadOnly spid As Integer
    Private packetSize As Integer = 4096
    ''' <summary>SQL_Latin1_General_CP1_CI_AS: LCID 0x409, case-insensitive, sort id 52.</summary>
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}
    Private Shared ReadOnly SqlDateZero As New DateTime(1900, 1, 1)

    Public Sub New(client As TcpClient, spid As Integer)
        Me.client = client
        Me.stream = client.GetStream()
        Me.spid = spid
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte
                Dim message As Byte() = ReadMessage(type)
                If message Is Nothing Then Exit Do
                Dim reply As New MemoryStream
                Dim w As New BinaryWriter(reply)
                Select Case type
                    Case &H12 : PreLogin(w)
                    Case &H10 : Login(message, w)
                    Case &H1 : Batch(message, w)
                    Case &H3 : Rpc(message, w)
                    Case &H6 : Done(w, &HFD, &H20, 0, 0)  ' attention: acknowledged
                End Select
                Send(reply.ToArray())
            Loop
        Catch ex As IOException
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        Finally
            client.Close()
        End Try
    End Sub

    ''' <summary>One message: the packets up to the one marked end of message. Nothing when the client has gone.</summary>
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim body As New MemoryStream
        Dim header(7) As Byte
        Do
            If Not ReadFully(header) Then Return Nothing
            type = header(0)
            Dim data(CInt(header(2)) * 256 + header(3) - 9) As Byte
            If Not ReadFully(data) Then Return Nothing
            body.Write(data, 0, data.Length)
            If (header(1) And 1) <> 0 Then Return body.ToArray()
        Loop
    End Function

    Private Function ReadFully(buffer As Byte()) As Boolean
        Dim done As Integer = 0
        While done < buffer.Length
            Dim n As Integer = stream.Read(buffer, done, buffer.Length - done)
            If n = 0 Then Return False
            done += n
        End While
        Return True
    End Function

    ''' <summary>Sends a reply as tabular-result packets of the agreed size.</summary>
    Private Sub Send(data As Byte())
        Dim offset As Integer = 0
        Dim packetId As Integer = 1
        Do
            Dim size As Integer = Math.Min(packetSize - 8, data.Length - offset)
            Dim packet(size + 7) As Byte
            packet(0) = 4
            packet(1) = If(offset + size >= data.Length, 1, 0)
            packet(2) = CByte((size + 8) >> 8)
            packet(3) = CByte((size + 8) And 255)
            packet(4) = CByte(spid >> 8)
            packet(5) = CByte(spid And 255)
            packet(6) = CByte(packetId And 255)
            Array.Copy(data, offset, packet, 8, size)
            stream.Write(packet, 0, packet.Length)
            offset += size
            packetId += 1
        Loop While offset < data.Length
    End Sub

    ''' <summary>
    ''' The client's PRELOGIN options are not read: the same fixed answer goes back every time,
    ''' declining encryption, whereas SQL Server answers from what the client asked and can encrypt
    ''' the connection.
    ''' </summary>
    Private Sub PreLogin(w As BinaryWriter)
        ' Options VERSION (6 bytes at 21), ENCRYPTION (1 byte at 27: 2, not supported), INSTOPT, MARS (off).
        w.Write(New Byte() {0, 0, 21, 0, 6, 1, 0, 27, 0, 1, 2, 0, 28, 0, 1, 4, 0, 29, 0, 1, &HFF,
                            14, 0, 12, 28, 0, 0, 2, 0, 0})
    End Sub

    ''' <summary>
    ''' Any user name and password are accepted, and the database the client names is reported as
    ''' current whether or not it exists, whereas SQL Server checks the login and rejects a database
    ''' it does not have.
    ''' </summary>
    Private Sub Login(message As Byte(), w As BinaryWriter)
        packetSize = BitConverter.ToInt32(message, 8)
        ' The database the connection string names (offset and length at 68 and 70) is the one database.
        Dim database As String = Encoding.Unicode.GetString(message, BitConverter.ToUInt16(message, 68), BitConverter.ToUInt16(message, 70) * 2)
        EnvChange(w, 1, database, "master")
        w.Write(CByte(&HE3))
        w.Write(CUShort(8))
        w.Write(CByte(7))
        w.Write(CByte(5))
        w.Write(Collation)
        w.Write(CByte(0))
        Dim name As String = "SqlServer stand-in"
        w.Write(CByte(&HAD))                                   ' LOGINACK: TDS 7.4, server version 14.0.3100
        w.Write(CUShort(1 + 4 + 1 + name.Length * 2 + 4))
        w.Write(CByte(1))
        w.Write(New Byte() {&H74, 0, 0, 4})
        BVarChar(w, name)
        w.Write(New Byte() {14, 0, 12, 28})
        EnvChange(w, 4, packetSize.ToString(), "4096")
        Done(w, &HFD, 0, 0, 0)
    End Sub

    Private Sub Batch(message As Byte(), w As BinaryWriter)
        Dim headers As Integer = BitConverter.ToInt32(message, 0)
        Dim errorMessage As String = Nothing
        Dim results = Engine.Execute(Encoding.Unicode.GetString(message, headers, message.Length - headers), Nothing, errorMessage)
        WriteResults(w, results, errorMessage, &HFD, True)
    End Sub

    ''' <summary>A remote procedure call: sp_executesql with its statement, declarations and named parameters.</summary>
    Private Sub Rpc(message As Byte(), w As BinaryWriter)
        Dim results As New List(Of StatementResult)
        Dim errorMessage As String = Nothing
        Try
            Dim r As New BinaryReader(New MemoryStream(message))
            r.ReadBytes(BitConverter.ToInt32(message, 0))
            Dim nameLength As Integer = r.ReadUInt16()
            Dim name As String = If(nameLength = &HFFFF, If(r.ReadUInt16() = 10, "sp_executesql", "?"), Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2)))
            r.ReadUInt16()
            Dim values As New List(Of KeyValuePair(Of String, Object))
            While r.BaseStream.Position < message.Length
                Dim parameterName As String = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2))
                r.ReadByte()
                values.Add(New KeyValuePair(Of String, Object)(parameterName, ReadValue(r)))
            End While
            ' Only sp_executesql runs in this stub; any other procedure, given by name or by id,
            ' fails with the not-found error, while SQL Server runs whatever procedure the
            ' database holds.
            If name.ToLowerInvariant() <> "sp_executesql" Then Throw New Exception("Could not find stored procedure '" & name & "'.")
            results = Engine.Execute(CStr(values(0).Value), values.Skip(2).ToList(), errorMessage)
        Catch ex As Exception
            errorMessage = ex.Message
        End Try
        WriteResults(w, results, errorMessage, &HFF, False)
        w.Write(CByte(&H79))                                   ' RETURNSTATUS 0
        w.Write(0)
        Done(w, &HFE, If(errorMessage Is Nothing, 0, 2), &HE0, 0)
    End Sub

    ''' <summary>One parameter value (TYPE_INFO, then the value), as SQLite takes it.</summary>
    Private Function ReadValue(r As BinaryReader) As Object
        Dim type As Byte = r.ReadByte()
        ' Only these five parameter types are read; any other type ends the call with an error,
        ' whereas SQL Server accepts every TDS parameter type.
        Select Case type
            Case &H26, &H6D, &H6F                              ' INTN, FLTN (Val's Double), DATETIMN
                r.ReadByte()
                Dim n As Byte = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Select Case type
                    Case &H26 : Return If(n = 4, CLng(r.ReadInt32()), r.ReadInt64())
                    Case &H6D : Return r.ReadDouble()
                    Case Else
                        Dim days As Integer = r.ReadInt32()
                        Return Engine.DateText(SqlDateZero.AddDays(days).AddMilliseconds(Math.Round(r.ReadUInt32() / 0.3)))
                End Select
            Case &H6A                                          ' DECIMALN
                r.ReadByte()
                Dim precision As Byte = r.ReadByte(), scale As Byte = r.ReadByte()
                Dim n As Byte = r.ReadByte()
                If n = 0 Then Return DBNull.Value
                Dim positive As Boolean = r.ReadByte() = 1
                Dim parts(3) As Integer
                For i = 0 To (n - 1) \ 4 - 1
                    parts(i) = r.ReadInt32()
                Next
                Return CDbl(New SqlDecimal(precision, scale, positive, parts).Value)
            Case &HE7                                          ' NVARCHAR
                Dim max As Integer = r.ReadUInt16()
                r.ReadBytes(5)
                Dim data As Byte() = Nothing
                If max = &HFFFF Then
                    ' PLP: total length (all ones for NULL), then chunks up to a zero length.
                    If r.ReadUInt64() <> ULong.MaxValue Then
                        Dim chunks As New MemoryStream
                        Dim chunk As Integer = r.ReadInt32()
                        While chunk > 0
                            chunks.Write(r.ReadBytes(chunk), 0, chunk)
                            chunk = r.ReadInt32()
                        End While
                        data = chunks.ToArray()
                    End If
                Else
                    Dim n As Integer = r.ReadUInt16()
                    If n <> &HFFFF Then data = r.ReadBytes(n)
                End If
                If data Is Nothing Then Return DBNull.Value
                Return Encoding.Unicode.GetString(data)
        End Select
        Throw New Exception("Parameter type 0x" & type.ToString("X2") & " is not supported.")
    End Function

    ''' <summary>
    ''' Each statement's result set (COLMETADATA, ROWs, DONE with the row count) or affected-row count
    ''' (DONE), then the error if one stopped the batch. With last the final DONE ends the reply.
    ''' </summary>
    Private Sub WriteResults(w As BinaryWriter, results As List(Of StatementResult), errorMessage As String, token As Byte, last As Boolean)
        For i = 0 To results.Count - 1
            Dim more As Integer = If(i < results.Count - 1 OrElse errorMessage IsNot Nothing OrElse Not last, 1, 0)
            Dim result As StatementResult = results(i)
            If result.Columns IsNot Nothing Then
                w.Write(CByte(&H81))
                w.Write(CUShort(result.Columns.Count))
                For Each column In result.Columns
                    w.Write(0)                                 ' user type
                    w.Write(CUShort(1))                        ' nullable
                    WriteTypeInfo(w, column)
                    BVarChar(w, column.Name)
                Next
                For Each row In result.Rows
                    w.Write(CByte(&HD1))
                    For c = 0 To result.Columns.Count - 1
                        WriteValue(w, result.Columns(c), row(c))
                    Next
                Next
                Done(w, token, &H10 Or more, &HC1, result.Rows.Count)
            Else
                Done(w, token, If(result.Affected >= 0, &H10, 0) Or more, &HC3, Math.Max(result.Affected, 0))
            End If
        Next
        ' Every failure goes out as error 50000 with state 1 and class 16, whereas SQL Server
        ' gives each kind of error its own number and severity.
        If errorMessage IsNot Nothing Then
            Dim body As New MemoryStream
            Dim b As New BinaryWriter(body)
            b.Write(50000)                                     ' number, state 1, class 16
            b.Write(CByte(1))
            b.Write(CByte(16))
            b.Write(CUShort(errorMessage.Length))
            b.Write(Encoding.Unicode.GetBytes(errorMessage))
            BVarChar(b, "SqlServer")
            BVarChar(b, "")
            b.Write(1)
            w.Write(CByte(&HAA))
            w.Write(CUShort(body.Length))
            w.Write(body.ToArray())
            Done(w, token, 2 Or If(last, 0, 1), 0, 0)
        ElseIf results.Count = 0 Then
            Done(w, token, If(last, 0, 1), 0, 0)
        End If
    End Sub

    Private Sub WriteTypeInfo(w As BinaryWriter, column As ResultColumn)
        ' Decimal columns are always declared with precision 38 and text columns as nvarchar(8000)
        ' or max, whereas SQL Server reports each column's actual precision and length.
        Select Case column.Kind
            Case "int" : w.Write(New Byte() {&H26, 4})
            Case "decimal" : w.Write(New Byte() {&H6A, 17, 38, CByte(column.Scale)})
            Case "datetime" : w.Write(New Byte() {&H6F, 8})
            Case Else
                w.Write(CByte(&HE7))
                w.Write(CUShort(If(column.IsMax, &HFFFF, 8000)))
                w.Write(Collation)
        End Select
    End Sub

    Private Sub WriteValue(w As BinaryWriter, column As ResultColumn, v As Object)
        Dim isNull As Boolean = v Is DBNull.Value
        Select Case column.Kind
            Case "nvarchar", ""
                Dim data As Byte() = If(isNull, Nothing, Encoding.Unicode.GetBytes(CStr(v)))
                If Not column.IsMax Then
                    w.Write(CUShort(If(isNull, &HFFFF, data.Length)))
                    If Not isNull Then w.Write(data)
                ElseIf isNull Then
                    w.Write(ULong.MaxValue)
                Else
                    w.Write(CULng(data.Length))
                    If data.Length > 0 Then
                        w.Write(data.Length)
                        w.Write(data)
                    End If
                    w.Write(0)
                End If
                Return
        End Select
        If isNull Then
            w.Write(CByte(0))
            Return
        End If
        Select Case column.Kind
            Case "int"
                w.Write(CByte(4))
                w.Write(CInt(v))
            Case "decimal"
                Dim d As SqlDecimal = SqlDecimal.ConvertToPrecScale(New SqlDecimal(CDec(v)), 38, column.Scale)
                w.Write(CByte(17))
                w.Write(CByte(If(d.IsPositive, 1, 0)))
                For Each part In d.Data
                    w.Write(part)
                Next
            Case "datetime"
                Dim t As DateTime = CDate(v)
                Dim days As Integer = (t.Date - SqlDateZero).Days
                Dim ticks As Integer = CInt(Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3))
                If ticks >= 25920000 Then                       ' rounded up to the next midnight
                    days += 1
                    ticks = 0
                End If
                w.Write(CByte(8))
                w.Write(days)
                w.Write(ticks)
        End Select
    End Sub

    Private Shared Sub Done(w As BinaryWriter, token As Byte, status As Integer, command As Integer, count As Long)
        w.Write(token)
        w.Write(CUShort(status))
        w.Write(CUShort(command))
        w.Write(count)
    End Sub

    Private Shared Sub EnvChange(w As BinaryWriter, type As Byte, newValue As String, oldValue As String)
        w.Write(CByte(&HE3))
        w.Write(CUShort(3 + 2 * (newValue.Length + oldValue.Length)))
        w.Write(type)
        BVarChar(w, newValue)
        BVarChar(w, oldValue)
    End Sub

    Private Shared Sub BVarChar(w As BinaryWriter, s As String)
        w.Write(CByte(s.Length))
        w.Write(Encoding.Unicode.GetBytes(s))
    End Sub

End Class

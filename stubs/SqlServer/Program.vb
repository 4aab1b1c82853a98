' A small working replacement for Microsoft SQL Server, for this program's tests and runs.
' It listens on 127.0.0.1, answers Mono's SqlClient over TDS (TdsSession.vb) and keeps the data in one
' SQLite database file (Engine.vb). Any login is accepted; every database name means the same database.
'
'   mono SqlServer.exe --port N --db FILE [--schema FILE]
'
' A new (absent) database file gets the schema file's statements. "ready" is printed once listening.
Module Program

    Sub Main(args As String())
        Dim port As Integer = 14330
        Dim dbFile As String = "propertydb.sqlite"
        Dim schemaFile As String = ""
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--db" : dbFile = args(i + 1)
                Case "--schema" : schemaFile = args(i + 1)
            End Select
        Next

        Engine.Open(dbFile, schemaFile)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("ready")
        Console.Out.Flush()

        Dim spid As Integer = 51
        Do
            Dim session As New TdsSession(listener.AcceptTcpClient(), spid)
            spid += 1
            Dim worker As New Thread(AddressOf session.Run)
            worker.IsBackground = True
            worker.Start()
        Loop
    End Sub

End Module

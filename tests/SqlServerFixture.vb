Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer, from its build output) on a free port with a fresh
''' database file and src/Schema.sql, points mdlGlobal.DATA_SOURCE at it, and stops it at the end.
''' Test classes that use the database join the collection "Database".
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    Private ReadOnly server As Process
    Private ReadOnly dbFile As String = Path.Combine(Path.GetTempPath(), "pm-tests-" & Guid.NewGuid().ToString("N") & ".db")

    Public Sub New()
        ' The tests run from tests/bin/<Configuration>/net48; the stand-in is built to the same configuration.
        Dim binDir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Dim root As DirectoryInfo = binDir
        While Not Directory.Exists(Path.Combine(root.FullName, "stubs"))
            root = root.Parent
        End While
        Dim exe As String = Path.Combine(root.FullName, "stubs", "SqlServer", "bin", binDir.Parent.Name, "net48", "SqlServer.exe")
        Dim schema As String = Path.Combine(root.FullName, "src", "Schema.sql")

        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()

        Dim arguments As String = """" & exe & """ --port " & port & " --db """ & dbFile & """"
        arguments &= " --schema """ & schema & """"
        server = Process.Start(New ProcessStartInfo("mono", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim line As String = server.StandardOutput.ReadLine()
        If line <> "ready" Then Throw New Exception("The SQL Server stand-in did not start (see its output above).")
        mdlGlobal.DATA_SOURCE = "127.0.0.1," & port
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
        server.WaitForExit()
        File.Delete(dbFile)
    End Sub
End Class

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class

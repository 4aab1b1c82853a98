Imports System.Data.SqlClient

<Collection("Database")>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub LoginRefusesEmptyAndWrongEntriesAndOpensTheMainWindowForTheSeededAdmin()
        Dim login As New frmLogin
        ' The login form is shown directly; the seeded admin account must exist in the fresh
        ' schema.
        login.Show()
        login.txtUserName.Text = "admin"
        Ui.Run(Sub() login.btnLogin.PerformClick())
        ' A user name without a password is refused before any lookup.
        Assert.Equal({"Please enter the user name and the password!"}, Ui.Messages)
        login.txtPassword.Text = "wrong"
        Ui.Run(Sub() login.btnLogin.PerformClick())
        Assert.Equal({"Invalid user name or password!"}, Ui.Messages)
        ' A wrong password leaves no main window open.
        Assert.Null(Ui.OpenForm(Of frmMain)())

        login.txtPassword.Text = "admin"
        Ui.Run(Sub() login.btnLogin.PerformClick())
        Dim main As frmMain = Ui.OpenForm(Of frmMain)()
        Assert.Equal(1, main.UserId)
        ' The seeded admin has UserId 1, and Label2 shows the name of the logged-in user.
        Assert.Equal("admin", main.Label2.Text)
        Assert.False(login.Visible)
        main.Close()
        ' Login hides itself rather than closing, and closing the main window disposes it as well.
        Assert.True(login.IsDisposed, "login closed")
    End Sub

    <Fact>
    Public Sub AUserOfRoleOneIsRefusedAMasterAdminModule()
        ' The user of role 1 is inserted straight into Login, and its id read back gives the main
        ' form that user.
        DB.ExecDB("Insert Into Login (UserName, Password, Role) Values (@UserName, 'clerk', 1)", New SqlParameter() {New SqlParameter("@UserName", "clerk1")})
        Dim main As New frmMain With {.UserId = CInt(DB.ReturnScaler("Select UserId From Login Where UserName = 'clerk1'"))}
        main.Show()
        Ui.Run(Sub() main.UsersToolStripMenuItem.PerformClick())
        ' The message is compared word for word as the program shows it, and neither the users
        ' list nor the tax update form opens.
        Assert.Equal({"Only Master Admin can can use this module!"}, Ui.Messages)
        Assert.Null(Ui.OpenForm(Of frmListUser)())
        Ui.Run(Sub() main.UpdateTaxesToolStripMenuItem.PerformClick())
        Assert.Equal({"Only Master Admin can can use this module!"}, Ui.Messages)
        Assert.Null(Ui.OpenForm(Of frmUpdateTaxes)())
    End Sub
End Class

''' <summary>
''' Logout ends the whole process, so the test runs itself again in a child test runner and
''' watches that runner end before it can report.
''' </summary>
Public Class LogoutTests
    <Fact>
    Public Sub LogoutEndsTheProgram()
        ' Only the child runner has PM_DATA_SOURCE set; there Logout should end the process, so
        ' the line after it must never be written.
        If Environment.GetEnvironmentVariable("PM_DATA_SOURCE") IsNot Nothing Then
            mdlGlobal.DATA_SOURCE = Environment.GetEnvironmentVariable("PM_DATA_SOURCE")
            Dim main As New frmMain With {.UserId = 1}
            main.Show()
            main.LogoutToolStripMenuItem.PerformClick()
            Console.WriteLine("still running after Logout")
            Return
        End If
        ' LogoutTests is not in the "Database" collection, so the parent starts a server of its
        ' own for the child to use.
        Using server As New SqlServerFixture
            ' The same runner executable reruns just this method under mono against this test
            ' assembly.
            Dim runner As New ProcessStartInfo("mono", """" & Environment.GetCommandLineArgs()(0) & """ """ & GetType(LogoutTests).Assembly.Location & """ -noshadow -method PropertyManager.Tests.LogoutTests.LogoutEndsTheProgram") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            runner.EnvironmentVariables("PM_DATA_SOURCE") = mdlGlobal.DATA_SOURCE
            Dim child As Process = Process.Start(runner)
            Dim output As String = child.StandardOutput.ReadToEnd()
            ' The child must end within 60 seconds.
            Assert.True(child.WaitForExit(60000))
            Assert.DoesNotContain("still running", output)
            ' The assert fails if the child's output contains "Total: 1", and the output is shown
            ' as the failure message.
            Assert.True(Not output.Contains("Total: 1"), output)
        End Using
    End Sub
End Class

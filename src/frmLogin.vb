Imports System.Data.SqlClient

''' <summary>
''' Signs a user in against the Login table and hands control to frmMain with that UserId. This form
''' stays hidden meanwhile and closes itself when frmMain's FormClosed fires.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' Checks the user name and password against Login and opens frmMain for that UserId. The
    ''' program keeps running until frmMain closes.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If txtUserName.Text.Trim = "" Or txtPassword.Text = "" Then
            MessageBox.Show("Please enter the user name and the password!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim sql As String = "Select UserId From Login Where UserName = @UserName And Password = @Password"
        Dim dtLogin As DataTable = DB.ReturnDataTable(sql, New SqlParameter() {New SqlParameter("@UserName", txtUserName.Text.Trim), New SqlParameter("@Password", txtPassword.Text)})
        If dtLogin.Rows.Count = 0 Then
            MessageBox.Show("Invalid user name or password!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Only the password is cleared, so the name can be retried.
            txtPassword.Clear()
            Exit Sub
        End If
        Dim frmMainWindow As New frmMain
        ' If several rows match, the UserId of row 0 is used.
        frmMainWindow.UserId = dtLogin.Rows(0)("UserId")
        ' The handler is attached before Show, so closing frmMain also closes this hidden form.
        AddHandler frmMainWindow.FormClosed, AddressOf MainWindow_FormClosed
        Me.Hide()
        frmMainWindow.Show()
    End Sub

    Private Sub MainWindow_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class

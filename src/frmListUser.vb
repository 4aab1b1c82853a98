Imports System.Data.SqlClient

''' <summary>
''' Lists, adds and deletes users in the Login table. Load offers roles 0 to 3 and fills the grid.
''' After each add or confirmed delete, FillUsers re-reads the table so the grid matches the
''' database.
''' </summary>
Public Class frmListUser
    Private Sub FillUsers()
        dgvUsers.DataSource = DB.ReturnDataTable("Select UserId, UserName, Role From Login")
    End Sub

    Private Sub frmListUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbRole.Items.AddRange(New Object() {"0", "1", "2", "3"})
        ' Index 0 makes role 0 the default, so CInt(cmbRole.Text) in btnAdd always gets a number.
        cmbRole.SelectedIndex = 0
        FillUsers()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Only the name is trimmed. The password is stored exactly as typed, spaces included,
        ' which is how frmLogin compares it.
        If txtUserName.Text.Trim = "" Or txtPassword.Text = "" Then
            MessageBox.Show("Please enter the user name and the password!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim sql As String = "Insert Into Login (UserName, Password, Role) Values (@UserName, @Password, @Role)"
        DB.ExecDB(sql, New SqlParameter() {New SqlParameter("@UserName", txtUserName.Text.Trim), New SqlParameter("@Password", txtPassword.Text), New SqlParameter("@Role", CInt(cmbRole.Text))})
        MessageBox.Show("User added successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        txtUserName.Clear()
        txtPassword.Clear()
        FillUsers()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If dgvUsers.CurrentRow Is Nothing Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If MessageBox.Show("Delete a User?", "INFO", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            ' The "UserId" cell name comes from FillUsers' query, so renaming that column breaks
            ' this lookup.
            DB.ExecDB("Delete From Login Where UserId = @UserId", New SqlParameter() {New SqlParameter("@UserId", dgvUsers.CurrentRow.Cells("UserId").Value)})
            FillUsers()
        End If
    End Sub
End Class

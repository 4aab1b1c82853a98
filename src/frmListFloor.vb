''' <summary>
''' Shows one property's floors in a grid and lets the user delete the selected floor. On load it
''' fills the grid from Property_Floor rows matching PropertyID, then reads the Login row for UserId
''' and hides the delete button when its role is "3". Both values must be set before the form loads.
''' Deleting asks for confirmation, runs the DELETE, then reloads the grid.
''' </summary>
Public Class frmListFloor
    Public UserId As Integer
    Dim _propertyId As Integer
    Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property

    Private Sub FillPropertyNo()
        Try
            Dim strQuery As String
            Dim dt As New DataTable
            strQuery = "SELECT * From Property_Floor Where PropertyId =" & PropertyID
            dt = DB.ReturnDataTable(strQuery)
            ' The grid's columns follow the table's columns, and the delete handler reads column 0
            ' as the floor id.
            dgvPropertyList.DataSource = dt

        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" + vbCrLf + ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub frmListProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillPropertyNo()
        Dim dt As New DataTable
        Dim str As String = "Select * from Login Where UserId = " & UserId
        dt = DB.ReturnDataTable(str)
        If (dt.Rows(0)("role") = "3") Then
            btndel.Visible = False
        End If

    End Sub

    Private Sub btndel_Click(sender As System.Object, e As System.EventArgs) Handles btndel.Click
        ' With no current row this gives 0, which counts as no selection.
        Dim floorId As Integer = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If floorId = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim str As String

            str = "DELETE FROM Property_Floor Where FloorID=" & floorId
            If MessageBox.Show("Delete a Floor?", "INFO", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                DB.ExecDB(str)
                MessageBox.Show("Floor Deleted Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                FillPropertyNo()
            Else
                FillPropertyNo()
            End If
        End If
    End Sub


End Class

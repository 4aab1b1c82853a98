''' <summary>
''' A form that lists second objections joined to their property's ward number, property number and
''' address, filters that list by typed values, and opens edit, delete and RV-entry actions for the
''' selected grid row. On load it fills the grid and hides Edit and Delete when the Login row for
''' UserId has role "3". Edit and Delete read the objection id from grid column 0, while the RV
''' button reads the PropertyId column by name, so each action depends on the column layout the
''' shared query produces.
''' </summary>
Public Class frmListSecondObjection
    ''' <summary>
    ''' Must hold a valid id before the form loads, since Load looks up the role with it; Edit also
    ''' passes it on to the edit form.
    ''' </summary>
    Public UserId As Integer
    Private _propertyId As Integer
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(value As Integer)
            _propertyId = value
        End Set
    End Property
    ''' <summary>
    ''' Filled by Edit from grid column 0; 0 means no row was selected.
    ''' </summary>
    Public ObjectionId As Integer
    Private Sub FillPropertyNo()
        Try
            Dim dt As New DataTable
            Dim strQuery As String
            ' SecondObjection.* comes first so the grid's column 0 is the objection id that Edit
            ' and Delete read. This loads every second objection with no filter.
            strQuery = "Select SecondObjection.*, Property_Master.NewWardNo, Property_Master.NewPropertyNumber, Property_Master.Address From Property_Master Inner Join SecondObjection on Property_Master.PropertyId = SecondObjection.PropertyId"
            dt = DB.ReturnDataTable(strQuery)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmListProperty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillPropertyNo()
        Dim dt As New DataTable
        Dim strQuery = "Select * from Login Where UserId = " & UserId
        dt = DB.ReturnDataTable(strQuery)
        ' The role is compared as the string "3"; any other role keeps both buttons visible.
        If dt.Rows(0)("role") = "3" Then
            btndel.Visible = False
            btnEdit.Visible = False
        End If

    End Sub


    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            Dim dt As New DataTable
            Dim strQuery As String
            ' The IN subquery matches every property, so it only supplies a WHERE clause that each
            ' filter below can extend with AND.
            strQuery = "Select SecondObjection.*, Property_Master.NewWardNo, Property_Master.NewPropertyNumber, Property_Master.Address From Property_Master Inner Join SecondObjection on Property_Master.PropertyId = SecondObjection.PropertyId" & " " & "where Property_Master.PropertyID in (select PropertyID from Property_Master)"

            ' Each non-empty box adds one AND condition, with single quotes doubled, so O'Neil
            ' becomes 'O''Neil'. With all three boxes empty the result matches FillPropertyNo.
            If Not String.IsNullOrEmpty(txtPropertyNo.Text) Then
                strQuery = strQuery & " " & "AND NewPropertyNumber ='" & txtPropertyNo.Text.Replace("'", "''") & "'"
            End If

            If Not String.IsNullOrEmpty(txtOwnerName.Text) Then
                ' This box's text is matched against NewWardNo.
                strQuery = strQuery & " " & "AND NewWardNo ='" & txtOwnerName.Text.Replace("'", "''") & "'"
            End If
            If Not String.IsNullOrEmpty(txtOldPropertyNo.Text) Then
                strQuery = strQuery & " " & "AND OldPropertyNumber='" & txtOldPropertyNo.Text.Replace("'", "''") & "'"
            End If
            dt = DB.ReturnDataTable(strQuery)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception

            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' A missing current row and a cell value of 0 both give 0, which counts as no selection.
        ObjectionId = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If ObjectionId = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim frm As New frmAddSecondObjection
            Dim dt As New DataTable
            Dim propSearch As String
            propSearch = "select * from  SecondObjection Where SObjectionId=" & ObjectionId
            dt = DB.ReturnDataTable(propSearch)
            ' The PropertyId is fetched from the database by objection id rather than read from
            ' the grid.
            Dim _property_id = CInt(dt.Rows(0)("PropertyId"))
            frm.Text = "Edit Objection Details"
            frm.PropertyID = _property_id
            frm.ObjectionId = ObjectionId
            frm.UserId = UserId
            ' The grid is not reloaded after the dialog closes.
            frm.ShowDialog()
        End If
    End Sub

    Private Sub btndel_Click(sender As Object, e As EventArgs) Handles btndel.Click
        ' The objection id from column 0 is stored in PropertyID here, and the DELETE below uses
        ' it as SObjectionId.
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim sqlstring As String
            sqlstring = "DELETE FROM SecondObjection Where SObjectionId=" & PropertyID
            ' Answering No closes the whole list form rather than only cancelling the delete.
            If MessageBox.Show("Delete a Objection?", "INFO", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DB.ExecDB(sqlstring)
                MessageBox.Show("Objection Deleted Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The reload uses the unfiltered query, so any search filter is dropped.
                FillPropertyNo()
            Else
                Me.Close()
            End If


        End If

    End Sub

    Private Sub btnafterobjRV_Click(sender As Object, e As EventArgs) Handles btnafterobjRV.Click
        ' Unlike Edit and Delete, this reads the PropertyId column by name, so it gets the
        ' property id rather than the objection id.
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells("PropertyId").Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim frm As New frmAddRVafterObjection
            frm.Text = "Add RV Details"
            frm.PropertyID = PropertyID
            frm.ShowDialog()
        End If
    End Sub

End Class

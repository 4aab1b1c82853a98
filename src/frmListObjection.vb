''' <summary>
''' Lists objection records in a grid, each joined to its property's ward number, new property
''' number and address, and lets the user filter them and act on the selected row. On load the grid
''' is filled, and edit and delete are hidden when the login role is "3", so UserId must be set
''' before the form is shown. Each row action reads an id from the current row into PropertyID,
''' treats 0 as no selection, and then passes it to a modal dialog or to a delete statement.
''' </summary>
Public Class frmListObjection

    ''' <summary>
    ''' Read by the load handler's Login lookup and passed on to the edit dialog.
    ''' </summary>
    Public UserId As Integer

    ''' <summary>
    ''' Overwritten by every row action. Edit and delete read grid cell 0, and delete uses that
    ''' value as an ObjectionId, while the RV action reads the PropertyId column.
    ''' </summary>
    Private _propertyId As Integer
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property

    ''' <summary>
    ''' Loads every objection with no filter; it is called on load and again after a delete to
    ''' refresh the grid.
    ''' </summary>
    Private Sub FillPropertyNo()
        Try
            Dim dtPropertyNo As New DataTable
            Dim sQuery As String

            sQuery = "Select Objection.*, Property_Master.NewWardNo, Property_Master.NewPropertyNumber, Property_Master.Address From Property_Master Inner Join Objection on Property_Master.PropertyId = Objection.PropertyId"
            dtPropertyNo = DB.ReturnDataTable(sQuery)
            dgvPropertyList.DataSource = dtPropertyNo

        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmListProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillPropertyNo()
        Dim DtLoginAccess As New DataTable
        ' UserId must match a Login row, because Rows(0) is read below without checking the row
        ' count.
        Dim sqlLogin As String = "Select * from Login Where UserId = " & UserId
        DtLoginAccess = DB.ReturnDataTable(sqlLogin)
        ' The role is compared as the text "3".
        If DtLoginAccess.Rows(0).Item("role") = "3" Then
            btndel.Visible = False
            btnEdit.Visible = False
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Try
            Dim dtPropertyNo As New DataTable
            Dim sQuery As String

            ' The always-true IN clause gives a WHERE to build on, so each filter below can start
            ' with " AND", whichever boxes are filled.
            sQuery = "Select Objection.*, Property_Master.NewWardNo, Property_Master.NewPropertyNumber, Property_Master.Address From Property_Master Inner Join Objection on Property_Master.PropertyId = Objection.PropertyId where Property_Master.PropertyID in (select PropertyID from Property_Master)"

            If Not String.IsNullOrEmpty(txtPropertyNo.Text) Then
                ' Single quotes are doubled so the text stays inside the literal. For example,
                ' 12'A becomes '12''A'.
                sQuery = sQuery & " AND NewPropertyNumber ='" & txtPropertyNo.Text.Replace("'", "''") & "'"
            End If


            If Not String.IsNullOrEmpty(txtOwnerName.Text) Then
                ' The owner-name box filters on NewWardNo.
                sQuery = sQuery & " AND NewWardNo ='" & txtOwnerName.Text.Replace("'", "''") & "'"
            End If

            If Not String.IsNullOrEmpty(txtOldPropertyNo.Text) Then
                sQuery = sQuery & " AND OldPropertyNumber='" & txtOldPropertyNo.Text.Replace("'", "''") & "'"
            End If

            dtPropertyNo = DB.ReturnDataTable(sQuery)
            dgvPropertyList.DataSource = dtPropertyNo

        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If dgvPropertyList.CurrentRow Is Nothing Then
            PropertyID = 0
        Else
            ' Cell 0 must convert to an integer; a null cell gives 0, which counts as no
            ' selection.
            PropertyID = System.Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value)
        End If
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim frmadd As New Form1
            frmadd.Text = "Edit Objection Details"
            frmadd.PropertyID = PropertyID
            frmadd.UserId = UserId
            ' The dialog is modal, and the grid is not reloaded when it closes.
            frmadd.ShowDialog()
        End If
    End Sub

    Private Sub btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndel.Click
        If dgvPropertyList.CurrentRow Is Nothing Then
            PropertyID = 0
        Else
            PropertyID = System.Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value)
        End If
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim sQuery As String
            ' The selected value is deleted as an ObjectionId.
            sQuery = "DELETE FROM Objection Where ObjectionId=" & PropertyID
            If MessageBox.Show("Delete a Objection?", "INFO", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                DB.ExecDB(sQuery)
                MessageBox.Show("Objection Deleted Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Reloads the unfiltered list, which drops any search filter.
                FillPropertyNo()
            Else
                ' Answering No closes the whole list form, not only the prompt.
                Me.Close()
            End If
        End If
    End Sub

    Private Sub btnafterobjRV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnafterobjRV.Click
        If dgvPropertyList.CurrentRow Is Nothing Then
            PropertyID = 0
        Else
            PropertyID = System.Convert.ToInt32(dgvPropertyList.CurrentRow.Cells("PropertyId").Value)
        End If
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim frm1 As New frmAddRVafterObjection
            frm1.Text = "Add RV Details"
            frm1.PropertyID = PropertyID
            frm1.ShowDialog()
        End If

    End Sub
End Class

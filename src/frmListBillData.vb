''' <summary>
''' Lists bill records in a grid where the user can filter them, delete one, open its bill report,
''' or edit cells that are saved straight back to the table. Loading the form and the refresh button
''' fill the grid with every bill, and the search button fills it from a query narrowed by whichever
''' text boxes are filled. Delete and edit use the first cell of the current row as the BillId and
''' keep it in PropertyID between steps. The role check before a delete looks up the Login row for
''' UserId, so that field has to be set before the button is used.
''' </summary>
Public Class frmListBillData
    Public UserId As Integer
    Private _propertyId As Integer
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property

    Private Sub FillZoneNo()
        Dim dt As New DataTable
    End Sub
    ''' <summary>
    ''' Loads every bill with the highest BillId first. If anything throws, a message box is shown
    ''' and the grid keeps its previous contents.
    ''' </summary>
    Private Sub FillPropertyNo()
        Try
            Dim dt As New Data.DataTable
            Dim str As String
            str = "Select * From BillData Order By BillId Desc"
            dt = DB.ReturnDataTable(str)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" + vbCrLf + ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' FillZoneNo runs first, but only FillPropertyNo changes the grid.
    ''' </summary>
    Private Sub frmListBillData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillZoneNo()
        FillPropertyNo()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim dt As Data.DataTable
        Dim str As String
        Try
            dt = New DataTable
            ' The subquery matches every bill, so the WHERE clause starts out true and each filter
            ' below can be added with a plain AND, whichever boxes are empty.
            str = "Select * From BillData " & "where BillId in (select BillId from BillData)"
            If Not String.IsNullOrEmpty(txtBillId.Text) Then
                ' Doubling single quotes keeps a quote typed in the box inside the SQL text
                ' literal.
                str = str & " AND BillId=" & "'" & txtBillId.Text.Replace("'", "''") & "'"
            End If
            If Not String.IsNullOrEmpty(txtDate.Text) Then
                ' CDate parses the entry in the current culture, so text that is not a date throws
                ' into the Catch below. The date is then written month first, so the fifth of
                ' March becomes 03-05 followed by the year.
                Dim selectedDate As DateTime = CDate(txtDate.Text)
                Dim str1 As String = selectedDate.ToString("MM-dd-yyyy")
                str = str & " AND BillDate=" & "'" & str1 & "'"
            End If
            If Not String.IsNullOrEmpty(txtPaymentId.Text) Then
                ' The trailing % makes this a prefix match on PropertyId, so typing 12 also finds
                ' 120 and 1234.
                str = str & " AND PropertyId " & " Like " & "'" & txtPaymentId.Text.Replace("'", "''") & "%'"
            End If
            dt = DB.ReturnDataTable(str)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" + vbCrLf + ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only role "0" may delete. If UserId has no Login row, Rows(0) throws, and there is no
        ' Try around it here.
        Dim str_role1 = "Select * From Login Where UserId = " & UserId
        Dim dt1 = DB.ReturnDataTable(str_role1)
        Dim role As String = CStr(dt1.Rows(0).Item("role"))
        If role = "0" Then
            ' If no row is selected, or the first cell holds 0, PropertyID is 0 and the check
            ' below stops the delete.
            PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))

            If PropertyID = 0 Then
                MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If


            Dim str1 = "DELETE FROM BillData Where BillId=" & PropertyID
            ' Answering No closes the whole form instead of going back to the list.
            If MessageBox.Show("Delete a Bill?", "INFO", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                DB.ExecDB(str1)

                Dim Entrydate As Date = Date.Now
                ' The action time is stored as text, day first, with 24-hour time.
                Dim DateTime1 As String = Entrydate.ToString("dd-MM-yyyy HH:mm")

                Dim action = "BillDeleted"
                ' The log entry is written only after the delete has run; it names the bill's property.
                Dim queryAdd = "Insert into PropertyAction (PropertyId, Action, UserId, Actiondate) Values (" & dgvPropertyList.CurrentRow.Cells("PropertyId").Value & ",'" & action & "', " & UserId & ", '" & DateTime1 & "' )"
                DB.ExecDB(queryAdd)

                MessageBox.Show("Bill Deleted Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Me.Close()
            End If
        Else
            MessageBox.Show("Only Master Admin can delete a bill!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        FillPropertyNo()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' The bill's PropertyId is looked up first and its NewWardNo second. If either lookup
        ' finds nothing, a message is shown and no report opens.
        PropertyID = Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value)

        Dim str_proumber As String
        str_proumber = "Select PropertyId From BillData Where BillId =" & PropertyID
        Dim dt_proNumber As DataTable = DB.ReturnDataTable(str_proumber)
        If dt_proNumber.Rows.Count = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        Dim str_prabhagid As String
        Dim dt2_prabhagid As DataTable
        str_prabhagid = "Select NewWardNo From Property_Master Where PropertyId =" & dt_proNumber.Rows(0)("PropertyID")
        dt2_prabhagid = DB.ReturnDataTable(str_prabhagid)
        If dt2_prabhagid.Rows.Count = 0 Then
            MessageBox.Show("No property found for this bill", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Dim reportform As New frmBill
        reportform.StartPosition = FormStartPosition.CenterScreen
        ' FormNumber and FormNumberFrom both get the same PropertyId.
        reportform.PrabhagNo = CStr(dt2_prabhagid.Rows(0)("NewWardNo"))
        reportform.FormNumber = CStr(dt_proNumber.Rows(0)("PropertyID"))
        reportform.FormNumberFrom = CStr(dt_proNumber.Rows(0)("PropertyID"))
        reportform.ReportType = "PropertyID"
        reportform.Show()
    End Sub
    ''' <summary>
    ''' A cell edited in the grid is saved to the same column of that bill.
    ''' </summary>
    Private Sub dgvPropertyList_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvPropertyList.CellValueChanged
        ' The bound column name is put in brackets in the SQL text, while the new value and the
        ' BillId are passed as parameters. Every single cell change runs its own update and shows
        ' its own message.
        Dim ColumnName As String = dgvPropertyList.Columns(e.ColumnIndex).DataPropertyName
        Dim DatabaseUpdate As String = "Update BillData Set [" & ColumnName & "] = @Value Where BillId = @BillId"
        DB.ExecDB(DatabaseUpdate, New Data.SqlClient.SqlParameter() {New Data.SqlClient.SqlParameter("@Value", dgvPropertyList.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), New Data.SqlClient.SqlParameter("@BillId", dgvPropertyList.Rows(e.RowIndex).Cells("BillId").Value)})
        MessageBox.Show("Data Updated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class

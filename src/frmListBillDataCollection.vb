Imports System.Data.SqlClient
Public Class frmListBillDataCollection
    ''' <summary>
    ''' Id of the signed-in user, which the opening code must set before use; the delete and edit
    ''' handlers look up this user's role with it, and the delete log records it.
    ''' </summary>
    Public UserId As Integer

    Private _propertyId As Integer
    ''' <summary>
    ''' Every handler fills this from the first grid column, which both list queries select as
    ''' PaymentData.PaymentId, so it holds a payment id rather than a property id.
    ''' </summary>
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property
    Private Sub FillZoneNo() '' from frmZoneMaster
        Dim dtZoneMaster As New DataTable

    End Sub
    Private Sub FillPropertyNo()
        Try

            Dim dtPropertyMaster As New DataTable
            Dim sqlQuery As String

            ' Lists every payment joined to its property's ward and number, oldest payment first;
            ' the search query selects the same columns plus CollectionBy.
            sqlQuery = "Select PaymentData.PaymentId, Property_Master.NewWardNo, Property_Master.NewPropertyNumber, PaymentData.PropertyTax,PaymentData.EducationCess,PaymentData.VEducationCess,PaymentData.ServiceTax,PaymentData.FireTax, PaymentData.TreeTax, PaymentData.SwachtaTax,PaymentData.PaidAmount, PaymentData.PaidDate, PaymentData.PaymentMode, PaymentData.PaymentOption, PaymentData.ChequeNo, PaymentData.ChequeDate, PaymentData.UserId, PaymentData.ManualReceiptNo From Property_Master Inner Join PaymentData on Property_Master.PropertyId = PaymentData.PropertyId  Order By PaidDate ASC"

            dtPropertyMaster = DB.ReturnDataTable(sqlQuery)

            ' Binding replaces whatever the grid showed, including earlier search results.
            dgvPropertyList.DataSource = dtPropertyMaster

        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString(), "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    Private Sub frmListBillData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillZoneNo()
        FillPropertyNo()

        'List User in Dropdown
        Dim con As New SqlConnection("Server= " & mdlGlobal.DATA_SOURCE & " ;Database= valsavia_aldenor; User Id= valsavia_aldenor;Password=YOUR_PASSWORD;")
        ' Loads all login names in alphabetical order to fill the user filter.
        Dim CMD As New SqlDataAdapter("SELECT username AS USERNAME From Login Order By username", con)
        Dim DT As New DataTable
        CMD.Fill(DT)
        ' Display and value members are both the username column, so SelectedValue is the username
        ' string that the search and report handlers read.
        cmbUser.DataSource = DT
        cmbUser.DisplayMember = "USERNAME"
        cmbUser.ValueMember = "USERNAME"
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            Dim ShowBillTypeSql As String
            Dim ShowBillTypeInfo As DataTable = New DataTable
            Dim ShowUserInfo As DataTable
            Dim ShowUserSql As String
            ' This local variable hides the form's UserId field, so the filter below uses the
            ' chosen user's id, not the signed-in user's id.
            Dim UserId As Integer

            Dim User As String
            User = cmbUser.SelectedValue
            ShowUserSql = "Select * From Login Where username = '" + Utility.SQLEscape(User) + "'"
            ShowUserInfo = DB.ReturnDataTable(ShowUserSql)
            ' With no matching login row, Rows(0) throws, and the Catch below shows the error
            ' instead of running the search.
            UserId = ShowUserInfo.Rows(0)("UserId")
            ShowBillTypeSql = "Select PaymentData.PaymentId, Property_Master.NewWardNo, Property_Master.NewPropertyNumber, PaymentData.PropertyTax,PaymentData.EducationCess,PaymentData.VEducationCess,PaymentData.ServiceTax,PaymentData.FireTax, PaymentData.TreeTax, PaymentData.SwachtaTax,PaymentData.PaidAmount, PaymentData.PaidDate, PaymentData.PaymentMode, PaymentData.PaymentOption, PaymentData.ChequeNo, PaymentData.ChequeDate, PaymentData.UserId, PaymentData.CollectionBy, PaymentData.ManualReceiptNo From Property_Master Inner Join PaymentData on Property_Master.PropertyId = PaymentData.PropertyId"

            ' Each non-empty filter adds one more condition, so filters combine. Escaping the
            ' typed text keeps a quote in it from ending the SQL string.
            If Not String.IsNullOrEmpty(txtBillId.Text) Then
                ShowBillTypeSql &= " AND NewPropertyNumber='" & Utility.SQLEscape(txtBillId.Text) & "'"
            End If

            If Not String.IsNullOrEmpty(txtPaymentId.Text) Then
                ShowBillTypeSql &= " AND PaymentData.NewWardNo='" & Utility.SQLEscape(txtPaymentId.Text) & "'"
            End If


            ' A "Cheque" selection compares against PaymentMode. Any other non-empty selection
            ' compares against Mode, and no selection adds no condition.
            If (cmbCollectionMode.SelectedItem = "Cheque") Then
                If Not String.IsNullOrEmpty(cmbCollectionMode.SelectedItem) Then

                    ShowBillTypeSql &= " AND PaymentMode='" & cmbCollectionMode.SelectedItem & "'"
                End If

            Else
                If Not String.IsNullOrEmpty(cmbCollectionMode.SelectedItem) Then

                    ShowBillTypeSql &= " AND Mode='" & cmbCollectionMode.SelectedItem & "'"
                End If
            End If
            ' Choosing "All" skips the user condition, so payments from every user are listed.
            If User <> "All" Then
                ShowBillTypeSql &= " AND UserId='" & UserId & "'"
            End If

            ' Value is a Date and always converts to a non-empty string, so both date bounds are
            ' always added. The yyyy-MM-dd text, such as "2023-04-05", gives the database one
            ' fixed date format whatever the PC's culture.
            If Not String.IsNullOrEmpty(DateTimePicker1.Value) Then
                Dim date7 As String = DateTimePicker1.Value.ToString("yyyy-MM-dd") ''Format For Search
                ShowBillTypeSql &= " AND PaidDate >='" & date7 & "'"
            End If

            If Not String.IsNullOrEmpty(DateTimePicker2.Value) Then
                Dim date7 As String = DateTimePicker2.Value.ToString("yyyy-MM-dd") ''Format For Search
                ShowBillTypeSql &= " AND PaidDate <='" & date7 & "'"
            End If

            ShowBillTypeInfo = DB.ReturnDataTable(ShowBillTypeSql)
            dgvPropertyList.DataSource = ShowBillTypeInfo

        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString(), "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub btndel_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim getRole As String
        ' Reads the role of the signed-in user from the form's UserId field; only role "0" may
        ' delete.
        Dim ShowUserSql As String = "Select * From Login Where UserId = " & UserId
        Dim ShowUserInfo As DataTable = DB.ReturnDataTable(ShowUserSql)
        getRole = ShowUserInfo.Rows(0)("role")
        If getRole = "0" Then
            ' No current row gives 0, which the check below treats as "nothing selected".
            PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))

            If (PropertyID = 0) Then
                MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim PaymentDeleteCommand As String
                PaymentDeleteCommand = "DELETE FROM PaymentData Where PaymentId=" & CStr(PropertyID)

                ' Answering No closes the whole form, not just the prompt.
                If MessageBox.Show("Delete a payment record?", "INFO", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ' The log names the property the payment was made for.
                    Dim PaymentPropertyId As Object = DB.ReturnDataTable("SELECT PropertyId FROM PaymentData Where PaymentId = @PaymentId", {New SqlParameter("@PaymentId", PropertyID)}).Rows(0)(0)
                    DB.ExecDB(PaymentDeleteCommand)

                    Dim strAction As String
                    Dim sqlAction As String
                    Dim dtNow As Date = Date.Now
                    ' The log time is stored as text in day-month-year form with hours and
                    ' minutes, for example "05-04-2023 14:30".
                    Dim strNow As String = dtNow.ToString("dd-MM-yyyy HH:mm")

                    strAction = "PaymentDeleted"

                    ' One PropertyAction row is written per deleted payment, with the property,
                    ' the action name, the signed-in user and the time.
                    sqlAction = "Insert into PropertyAction (PropertyId, Action, UserId, Actiondate) Values (" & CStr(PaymentPropertyId) & ",'" & strAction & "', " & CStr(UserId) & ", '" & strNow & "' )"
                    DB.ExecDB(sqlAction)

                    MessageBox.Show("Payment Deleted Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Me.Close()
                End If
            End If
        Else
            MessageBox.Show("Only Master Admin can delete a payment record!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' A selected row is required, but the report receives only the current filter values, not
        ' the selected payment.
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))

        If (PropertyID = 0) Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            Dim frmReport As New frmCollectionReport
            frmReport.Text = "Collection Report"
            Dim StrUserName As String
            ' This is the username string, because the combo's value member is the username
            ' column.
            StrUserName = cmbUser.SelectedValue()
            frmReport.UserName = StrUserName
            frmReport.PrabhagNo = txtPaymentId.Text
            ' CStr formats the dates in the PC's culture, unlike the fixed yyyy-MM-dd format used
            ' by the search.
            frmReport.FromDate = CStr(DateTimePicker1.Value)
            frmReport.ToDate = CStr(DateTimePicker2.Value)
            frmReport.Mode = cmbCollectionMode.SelectedItem
            frmReport.ShowDialog()


        End If

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click


        ' This line assumes a current row. The selected payment id is passed on as PrabhagNo, and
        ' the receipt form is shown without blocking this one.
        PropertyID = Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value)

        Dim frmReceiptPrint = New frmBillReceipt
        frmReceiptPrint.StartPosition = FormStartPosition.CenterScreen

        frmReceiptPrint.PrabhagNo = PropertyID

        frmReceiptPrint.Show()
    End Sub

    Private Sub dgvPropertyList_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvPropertyList.CellValueChanged
        ' As with deleting, only the master admin may change a payment.
        If DB.ReturnDataTable("Select role From Login Where UserId = @UserId", {New SqlParameter("@UserId", UserId)}).Rows(0)(0).ToString <> "0" Then
            MessageBox.Show("Only Master Admin can edit a payment record!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        PropertyID = Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value)
        ' The column's header text becomes the SQL column name, so each header must match a
        ' PaymentData column for the update to work.
        Dim ColumnName As String = sender.columns(e.ColumnIndex).headercell.value
        Dim UserValue As String = dgvPropertyList.CurrentCell.Value
        Dim DatabaseUpdate As String

        ' The new value is escaped and quoted as text, and only the row whose PaymentId matches
        ' the edited row's first cell is changed.
        DatabaseUpdate = "Update PaymentData Set " & ColumnName & " =  '" & Utility.SQLEscape(UserValue) & "'  Where PaymentId = " & PropertyID

        DB.ExecDB(DatabaseUpdate)

        MessageBox.Show("Data Updated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Reloads the full, unfiltered list, discarding the current search results.
        FillPropertyNo()
    End Sub
End Class

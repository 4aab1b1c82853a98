''' <summary>
''' Lets a user search properties by property number, ward and ID, pick one from the grid, view its
''' current value for a chosen revaluation type, and record the requested change as a pending
''' action. Button1 fills the grid. Button2 reads the selected row's first cell into PropertyID,
''' then either shows the current owner name, area or address in txtOldValue or opens a
''' chkNewAssessment dialog. Button3 re-reads PropertyID from the current row and inserts a
''' PropertyAction row with the old value, new value and remark.
''' </summary>
Public Class frmRevaluation
    Public UserId As Integer
    Public Username As String
    Public Property PropertyID As Integer

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a '...' literal in the built SQL, so O'Neil
    ''' becomes O''Neil; Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dt As New DataTable
        Dim sql As String

        ' The IN subquery matches every row and only gives a WHERE clause that each optional
        ' filter below can extend with AND.
        sql = "SELECT * From Property_Master where PropertyID in (select PropertyID from Property_Master)"

        ' An empty box adds no filter, so with all three empty every property is listed.
        If Not String.IsNullOrEmpty(txtPropNo.Text) Then
            sql = sql & " AND NewPropertyNumber ='" & SqlText(txtPropNo.Text) & "'"
        End If
        
        If Not String.IsNullOrEmpty(txtWardNo.Text) Then
            sql = sql & " AND NewWardNo ='" & SqlText(txtWardNo.Text) & "'"
        End If

        If Not String.IsNullOrEmpty(txtPropertyId.Text) Then
            sql = sql & " AND PropertyId='" & SqlText(txtPropertyId.Text) & "'"
        End If
        dt = DB.ReturnDataTable(sql)
        dgvPropertyList.DataSource = dt

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If dgvPropertyList.CurrentRow Is Nothing Then Return
        ' The first grid column is taken as the property ID, and the rest of this handler uses
        ' that value.
        PropertyID = Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value)

        ' SelectedItem is compared with the item text, so an item not named in these branches does
        ' nothing beyond setting PropertyID.
        If cmbRevaluation.SelectedItem = "Owner Name Change" Then
            Dim dt As New DataTable
            Dim sql As String

            sql = "Select OwnerName From Property_Master Where PropertyId = " & PropertyID
            dt = DB.ReturnDataTable(sql)

            txtOldValue.Text = dt.Rows(0)("OwnerName")

        ElseIf cmbRevaluation.SelectedItem = "Area Change" Then
            ' Same single-column lookup as the other branches, but the ID is passed as a
            ' parameter.
            Dim dt As DataTable = DB.ReturnDataTable("Select Area From Property_Master Where PropertyId = @PropertyId", {New SqlClient.SqlParameter("@PropertyId", PropertyID)})

            txtOldValue.Text = dt.Rows(0)("Area")

        ElseIf cmbRevaluation.SelectedItem = "Address Change" Then
            Dim dt As New DataTable
            Dim sql As String

            sql = "Select Address From Property_Master Where PropertyId = " & PropertyID
            dt = DB.ReturnDataTable(sql)

            txtOldValue.Text = dt.Rows(0)("Address")

        ElseIf cmbRevaluation.SelectedItem = "Partition" Then
            ' Both dialog cases open the same form and are told apart only by its Text caption;
            ' ShowDialog blocks until it closes.
            Dim Partition As New chkNewAssessment
            Partition.Text = "Partition"
            Partition.PropertyID = PropertyID
            Partition.UserId = UserId
            Partition.ShowDialog()

        ElseIf cmbRevaluation.SelectedItem = "Const Change & Usage Change" Then
            Dim ConstChangeUsageChange As New chkNewAssessment
            ConstChangeUsageChange.Text = "Const Change & Usage Change"
            ConstChangeUsageChange.PropertyID = PropertyID
            ConstChangeUsageChange.UserId = UserId
            ConstChangeUsageChange.ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        PropertyID = Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value)

        Dim action As String = cmbRevaluation.SelectedItem
        Dim todaydate = DateTime.Now
        ' The action date is stored as month-day-year text.
        Dim dt1 As String = todaydate.ToString("MM-dd-yyyy")
        Dim dt As New DataTable
        Dim SQL As String

        SQL = "Insert Into PropertyAction (PropertyId, Action, Username, Actiondate, OldVersion, Newchange, Remark) " & _
        "Values (" & PropertyID & ", '" & SqlText(action) & "', '" & SqlText(Username) & "', '" & dt1 & "', N'" & SqlText(txtOldValue.Text) & "', N'" & SqlText(txtNewValue.Text) & "', N'" & SqlText(txtRemark.Text) & "' )"

        ' The statement is built first but runs only when a remark or order number has been
        ' entered.
        If txtRemark.Text = "" Then
            MessageBox.Show("Add remark / order no.", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            DB.ExecDB(SQL)
            MessageBox.Show("Changes done. Approval pending.", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Old and new values are cleared for the next change, while the remark is kept.
            txtOldValue.Text = ""
            txtNewValue.Text = ""
        End If
    End Sub
End Class

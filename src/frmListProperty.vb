''' <summary>
''' A form that lists Property_Master records in a grid, narrows the list with exact-match filters,
''' and acts on the selected row. The caller sets UserId before the form loads. Load uses it to hide
''' deletion for role "3", the audit rows in PropertyAction record it, and the edit and floor-list
''' dialogs receive it. The row-based handlers read the selected row's first cell into PropertyID
''' and treat 0 as "nothing selected". They then either open a child dialog modally with that id or
''' run SQL through DB and log the change. FillPropertyNo reloads the whole grid after load and
''' after a delete attempt.
''' </summary>
Public Class frmListProperty
    ''' <summary>
    ''' The handlers overwrite this from the current grid row before each use. A value set from
    ''' outside is therefore replaced on the next button press.
    ''' </summary>
    Public Property PropertyID() As Integer
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
        Get
            Return _propertyId
        End Get
    End Property
    Private _propertyId As Integer

    ''' <summary>
    ''' The caller must assign this before Show, because the Load handler reads it at once to look
    ''' up the user's role.
    ''' </summary>
    Public UserId As Integer


    ''' <summary>
    ''' Replaces the grid's data source with every Property_Master row, ordered by ward and then
    ''' form number. Any filter applied through btnSearch is discarded.
    ''' </summary>
    Private Sub FillPropertyNo()

        Try
            Dim dt As New DataTable
            Dim sqlSelect As String = "SELECT * From Property_Master Order By NewWardNo,FormNumber"
            dt = DB.ReturnDataTable(sqlSelect)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception
            ' Failures from DB are reported and swallowed, so the grid keeps its previous data
            ' source.
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString(), "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The grid is filled before the role check, so the list still appears if the Login lookup
    ''' below throws.
    ''' </summary>
    Private Sub frmListProperty_Load(sender As Object, e As EventArgs) Handles Me.Load
        FillPropertyNo()
        Dim dt As New DataTable
        Dim sql As String = "Select * from Login Where UserId = " & UserId
        dt = DB.ReturnDataTable(sql)
        ' This expects exactly one matching Login row. With none, Rows(0) throws, and nothing here
        ' catches it. Only role "3" loses the delete button, and every other role keeps it.
        If dt.Rows(0).Item("role") = "3" Then
            btndel.Visible = False
        End If
    End Sub


    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            Dim dt As New DataTable
            ' The subquery matches every row with a non-null PropertyID. The base statement is
            ' therefore "all rows", and each filter below can be appended with a plain AND.
            Dim sqlSelect As String = "SELECT * From Property_Master where PropertyID in (select PropertyID from Property_Master)"
            If Not String.IsNullOrEmpty(txtPropertyNo.Text) Then
                ' Single quotes are doubled to keep the literal intact, for example A'1 becomes
                ' 'A''1'. Every filter is an exact equality, and filled boxes combine with AND.
                sqlSelect = sqlSelect + " AND NewPropertyNumber ='" + txtPropertyNo.Text.Replace("'", "''") + "'"
            End If
            If Not String.IsNullOrEmpty(txtOwnerName.Text) Then
                ' Despite the box's name, its text filters NewWardNo.
                sqlSelect = sqlSelect + " AND NewWardNo ='" + txtOwnerName.Text.Replace("'", "''") + "'"
            End If
            If Not String.IsNullOrEmpty(txtTaxonRent.Text) Then
                sqlSelect = sqlSelect + " AND TaxonRent='" + txtTaxonRent.Text.Replace("'", "''") + "'"
            End If
            If Not String.IsNullOrEmpty(txtOldPropertyNo.Text) Then
                sqlSelect = sqlSelect + " AND OldPropertyNumber='" + txtOldPropertyNo.Text.Replace("'", "''") + "'"
            End If
            ' Unlike FillPropertyNo, this result has no ORDER BY, so the row order is whatever the
            ' database returns.
            dt = DB.ReturnDataTable(sqlSelect)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString(), "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' The first grid column is assumed to hold PropertyID. With no current row the id is 0,
        ' which the next line treats as "no selection".
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The dialog is modal, and the grid is not reloaded afterwards, so edits show only
            ' after a search or a later reload.
            Dim frmNewAssessment = New chkNewAssessment
            frmNewAssessment.Text = "Edit Property Details"
            frmNewAssessment.PropertyID = PropertyID
            frmNewAssessment.UserId = UserId
            frmNewAssessment.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' This is reachable only when Load left btndel visible, that is, for any role other than "3".
    ''' </summary>
    Private Sub btndel_Click(sender As Object, e As EventArgs) Handles btndel.Click
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Both statements are built before the confirmation, but they run only on Yes.
            Dim sqlQuery As String = "DELETE FROM Property_Master Where PropertyID=" & PropertyID
            Dim sqlQuery2 As String = "DELETE FROM Property_Floor Where PropertyID=" & PropertyID
            If MessageBox.Show("Delete a property?", "INFO", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' The master row is deleted first, then its Property_Floor rows. The two run as
                ' separate calls, so a failure in the second leaves the floors behind.
                DB.ExecDB(sqlQuery)
                DB.ExecDB(sqlQuery2)
                MessageBox.Show("Property Deleted Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim now As Date = Date.Now
                ' The timestamp is day-month-year with a 24-hour hour and minute, for example
                ' 05-03-yyyy 14:07 in this pattern. It is formatted with the invariant culture, so
                ' the text does not vary with the machine's locale.
                Dim timeStamp As String = now.ToString("dd-MM-yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)
                Dim Action As String = "PropertyDelete"
                ' The audit row stores the deleted id, the fixed action name and the current user.
                Dim sql = "Insert into PropertyAction (PropertyId, Action, UserId, Actiondate) Values (" & PropertyID & ",'" & Action & "', " & UserId & ", '" & timeStamp & "' )"
                DB.ExecDB(sql)
                ' This reload removes the deleted row from the grid and also clears any active
                ' search filter.
                FillPropertyNo()
            Else
                ' The list is reloaded even on No, which also resets any search filter.
                FillPropertyNo()
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' This opens the floor-adding dialog modally for the selected property. Only the id is
            ' passed, not UserId.
            Dim frmAddFloor = New frmAddFloor
            frmAddFloor.Text = "Add New Floor"
            frmAddFloor.PropertyID = PropertyID
            frmAddFloor.ShowDialog()
        End If
    End Sub

    Private Sub btnTaxonRent_Click(sender As Object, e As EventArgs) Handles btnTaxonRent.Click
        ' This toggles the TaxOnRent flag of the selected property after asking the user. The
        ' current value is read fresh from the database rather than from the grid.
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim dtPropert As DataTable
            Dim sqlPropertyMaster As String = "Select * From Property_Master Where PropertyId =" & PropertyID
            dtPropert = DB.ReturnDataTable(sqlPropertyMaster)
            ' This assumes the id still exists in Property_Master. A row deleted elsewhere leaves
            ' Rows(0) out of range.
            Dim tphrent As Integer = dtPropert.Rows(0).Item("TaxOnRent")
            ' A value of 0 offers to apply the flag and 1 offers to remove it. Any other value
            ' matches neither branch, so nothing happens and no message is shown.
            If tphrent = 0 Then
                If MessageBox.Show("Tax on rent is not applied for this property. Do you want to apply?", "INFO", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim sql As String = "Update Property_Master Set TaxonRent = 1 Where PropertyId =" & PropertyID
                    DB.ExecDB(sql)
                    Dim now As Date = Date.Now
                    Dim timeStamp As String = now.ToString("dd-MM-yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)
                    Dim Action As String = "TaxOnRent"
                    ' The same action name, "TaxOnRent", is logged for both apply and removal, so
                    ' the log alone does not tell the two apart.
                    Dim sql1 = "Insert into PropertyAction (PropertyId, Action, UserId, Actiondate) Values (" & PropertyID & ",'" & Action & "', " & UserId & ", '" & timeStamp & "' )"
                    DB.ExecDB(sql1)
                    MessageBox.Show("Tax on rent is applied Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Tax on rent is not applied", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf tphrent = 1 Then
                ' The grid is not refreshed after either update, so its TaxonRent column shows the
                ' old value until the next search or reload.
                If MessageBox.Show("Tax on rent is already applied. Do you want to remove it?", "INFO", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim sql As String = "Update Property_Master Set TaxonRent = 0 Where PropertyId =" & PropertyID
                    DB.ExecDB(sql)
                    Dim now As Date = Date.Now
                    Dim timeStamp As String = now.ToString("dd-MM-yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)
                    Dim Action As String = "TaxOnRent"
                    Dim sql1 = "Insert into PropertyAction (PropertyId, Action, UserId, Actiondate) Values (" & PropertyID & ",'" & Action & "', " & UserId & ", '" & timeStamp & "' )"
                    DB.ExecDB(sql1)
                    MessageBox.Show("Tax on rent removed Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Declining the removal leaves the flag at 1, which this message reports.
                    MessageBox.Show("Tax on Rent is already applied", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        End If
    End Sub

    Private Sub btnTaxRebate_Click(sender As Object, e As EventArgs) Handles btnTaxRebate.Click
        ' This mirrors btnTaxOnRent_Click but toggles TotalTaxRebate between 0 and 1. Here apply
        ' and removal log distinct action names.
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim dtPropert As DataTable
            Dim sqlPropertyMaster As String = "Select * From Property_Master Where PropertyId =" & PropertyID
            dtPropert = DB.ReturnDataTable(sqlPropertyMaster)
            ' Values other than 0 or 1 fall through both branches silently.
            Dim tphrent As Integer = dtPropert.Rows(0).Item("TotalTaxRebate")
            If tphrent = 0 Then
                If MessageBox.Show("No Rebate on property. Do you want to add rebate?", "INFO", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim sql As String = "Update Property_Master Set TotalTaxRebate = 1 Where PropertyId =" & PropertyID
                    DB.ExecDB(sql)
                    Dim now As Date = Date.Now
                    Dim timeStamp As String = now.ToString("dd-MM-yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)
                    Dim Action As String = "TotalRebateApplied"
                    Dim sql1 = "Insert into PropertyAction (PropertyId, Action, UserId, Actiondate) Values (" & PropertyID & ",'" & Action & "', " & UserId & ", '" & timeStamp & "' )"
                    DB.ExecDB(sql1)
                    MessageBox.Show("Rebate applied Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("No Rebate applied", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf tphrent = 1 Then
                If MessageBox.Show("Rebate already on property. Do you want to remove rebate?", "INFO", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Dim sql As String = "Update Property_Master Set TotalTaxRebate = 0 Where PropertyId =" & PropertyID
                    DB.ExecDB(sql)
                    Dim now As Date = Date.Now
                    Dim timeStamp As String = now.ToString("dd-MM-yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)
                    Dim Action As String = "TotalRebateRemoved"
                    Dim sql1 = "Insert into PropertyAction (PropertyId, Action, UserId, Actiondate) Values (" & PropertyID & ",'" & Action & "', " & UserId & ", '" & timeStamp & "' )"
                    DB.ExecDB(sql1)
                    MessageBox.Show("Rebate removed Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' Declining removal keeps the rebate, so the flag stays at 1.
                    MessageBox.Show("Rebate already applied", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' This opens an objection form modally with only the selected property id.
            Dim newchkOwnerAndProperty = New Form1
            newchkOwnerAndProperty.Text = "Add Objection"
            newchkOwnerAndProperty.PropertyID = PropertyID
            newchkOwnerAndProperty.ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' This opens modally with only the property id, and the grid is not refreshed
            ' afterwards.
            Dim frmAddThakbaki = New frmAddThakbaki
            frmAddThakbaki.Text = "Add Thakbaki"
            frmAddThakbaki.PropertyID = PropertyID
            frmAddThakbaki.ShowDialog()
        End If
    End Sub

    Private Sub btnEditFloor_Click(sender As Object, e As EventArgs) Handles btnEditFloor.Click
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The floor list receives both the property id and UserId, so that form can use the
            ' current user.
            Dim frmListFloor = New frmListFloor
            frmListFloor.Text = "List Floor"
            frmListFloor.PropertyID = PropertyID
            frmListFloor.UserId = UserId
            frmListFloor.ShowDialog()
        End If
    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' This opens the rebate dialog modally. It is separate from the TotalTaxRebate flag
            ' toggled by btnTaxRebate.
            Dim frmRebate = New frmRebate
            frmRebate.Text = "Add Rebate"
            frmRebate.PropertyID = PropertyID
            frmRebate.ShowDialog()
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then
            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The dialog is created before the lookup so that the edit-or-add branch below can
            ' configure it.
            Dim frmAddSObjection = New frmAddSecondObjection
            Dim dt As New DataTable
            Dim Sql As String = "select * from  SecondObjection Where PropertyId=" & PropertyID
            dt = DB.ReturnDataTable(Sql)
            ' If any SecondObjection row exists for this property, the dialog opens in edit mode
            ' with the first row's SObjectionId. Otherwise it opens in add mode, with no objection
            ' id set.
            If dt.Rows.Count > 0 Then
                Dim ObjectionId As Integer = dt.Rows(0).Item("SObjectionId")
                frmAddSObjection.Text = "Edit Objection Details"
                frmAddSObjection.ObjectionId = ObjectionId
            Else
                frmAddSObjection.Text = "Add Objection"
            End If
            frmAddSObjection.PropertyID = PropertyID
            frmAddSObjection.ShowDialog()
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' This ignores the grid selection and always writes to one fixed local file.
        Dim FromPath As String = "D:/.Net version/SampleProject/bin/Debug/Images/1.jpg"
        ' The base address comes from the IMAGE_STORE_URL app setting, and a fixed object path and
        ' query are appended to it. A missing setting leaves only that fixed suffix.
        Dim url As String = System.Configuration.ConfigurationManager.AppSettings("IMAGE_STORE_URL") & "/v0/b/sample-bucket.appspot.com/o/uploads%2F2_5766_1_2_1.jpg?alt=media&token=YOUR_ACCESS_TOKEN"
        ' The arguments are empty credentials, no progress UI, a 100000 ms timeout, and overwrite
        ' set to True, so an existing file at the destination is replaced.
        My.Computer.Network.DownloadFile(url, FromPath, "", "", False, 100000, True)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)

    End Sub
End Class

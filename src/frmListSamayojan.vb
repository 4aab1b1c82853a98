' Lists Samayojan records in a grid, filters them and approves the selected one. On load the grid
' shows all rows ordered by SamayojanId, and the search button replaces it with a filtered query.
' Approval takes the SamayojanId from the selected row and marks that record approved by UserId
' with a timestamp. It then replaces the penalty on the linked BillData row, shifts TotalTax to
' match, and reloads the grid.
Imports System.Data.SqlClient

Public Class frmListSamayojan
    ''' <summary>
    ''' UserId is not assigned anywhere in this form, so the code that opens the form must set it.
    ''' It is written as ApprovedBy on approval and is passed on to the rebate dialog.
    ''' </summary>
    Public UserId As Integer


    Private Sub FillZoneNo()
        Dim dt As New DataTable
    End Sub

    Private Sub FillPropertyNo()
        Try


            Dim dt As New DataTable
            ' Loads every row without a filter. It also runs after an approval, so the grid shows
            ' the updated Approve column.
            Dim sql As String = "Select * From Samayojan Order By SamayojanId ASC"
            dt = DB.ReturnDataTable(sql)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private _propertyId As Integer
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property
    Private Sub frmListSamayojan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        FillZoneNo()
        FillPropertyNo()

    End Sub


    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try


            Dim sql As String

            ' The IN subquery matches every row whose BillId is not null. It serves as a base
            ' condition, so each filter below can simply be appended with " AND".
            sql = "Select * From Samayojan where BillId in (select BillId from Samayojan)"

            If Not String.IsNullOrEmpty(txtBillId.Text) Then
                ' Single quotes are doubled so the typed text stays inside the SQL string literal.
                sql = sql & " AND BillId='" + txtBillId.Text.Replace("'", "''") + "'"
            End If
            If Not String.IsNullOrEmpty(txtPaymentId.Text) Then
                ' Prefix match on PropertyId, fed from txtPaymentId: typing 12 finds 12, 120, 1234
                ' and so on.
                sql = sql & " AND PropertyId Like '" + txtPaymentId.Text.Replace("'", "''") + "%'"
            End If

            Dim dt As New DataTable
            dt = DB.ReturnDataTable(sql)
            dgvPropertyList.DataSource = dt
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Cell 0 is read as the SamayojanId, the first column returned by Select *. If there is no
        ' current row the value is 0, which counts as no selection.
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))

        If PropertyID = 0 Then

            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else


            ' Re-reads the record from the database, so the amounts come from stored values rather
            ' than the grid.
            Dim sql As String = "Select * From Samayojan Where SamayojanId=" & PropertyID
            Dim dt As DataTable = DB.ReturnDataTable(sql)

            Dim cc_SamayojanId As Integer = dt.Rows(0)("SamayojanId")
            Dim cc_BillId As Integer = dt.Rows(0)("BillId")
            Dim cc_ActualAmount As Decimal = dt.Rows(0)("ActualAmount")
            Dim cc_SamayojanAmount As Decimal = dt.Rows(0)("SamayojanAmount")
            ' The bill's new penalty is ActualAmount less the SamayojanAmount rebate, e.g. 300 - 50 = 250.
            Dim cc_UpdateTax As Decimal = cc_ActualAmount - cc_SamayojanAmount


            Dim cc_Now As Date = DateTime.Now
            ' Month-day-year with 24-hour time, embedded as text in the update.
            Dim cc_NowStr As String = cc_Now.ToString("MM-dd-yyyy HH:mm")

            Dim sql2 = "Update Samayojan Set Approve = 'Yes', ApprovedBy =" & UserId & ", ApprovedDate ='" & cc_NowStr & "' Where SamayojanId =" & PropertyID
            DB.ExecDB(sql2)

            MessageBox.Show("Samayojan Approved Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        

            Dim sql8 As String = "Select * From BillData Where BillId =" & cc_BillId
            Dim dt4 As DataTable = DB.ReturnDataTable(sql8)
            Dim cc_TotalTax_2 As Decimal = dt4.Rows(0)("TotalTax")
            Dim cc_Penalty_2 As Decimal = dt4.Rows(0)("Penalty")

            Dim totalTax As Decimal
            ' The penalty is swapped, not added: TotalTax 1300 with Penalty 300 and a new penalty
            ' of 250 gives 1300 - 300 + 250 = 1250.
            totalTax = cc_TotalTax_2 - cc_Penalty_2 + cc_UpdateTax

            ' Invariant culture keeps a dot as the decimal separator, so the values form valid SQL
            ' numbers under any locale.
            Dim sql9 As String = "Update BillData Set Penalty =" & cc_UpdateTax.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", TotalTax =" & totalTax.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where BillId =" & cc_BillId
            DB.ExecDB(sql9)
                  
            MessageBox.Show("BillData Updated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
      
            FillPropertyNo()


        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        ' Uses the same selection rule as approval, then opens frmPenaltyRebate modally with the
        ' selected id and the current user.
        PropertyID = If(dgvPropertyList.CurrentRow Is Nothing, 0, Convert.ToInt32(dgvPropertyList.CurrentRow.Cells(0).Value))
        If PropertyID = 0 Then

            MessageBox.Show("Please select a row to proceed", "PropertyManager", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim frm As New frmPenaltyRebate()
            frm.PropertyId = PropertyID
            frm.UserId = UserId
            frm.ShowDialog()

        End If
    End Sub
End Class

''' <summary>
''' Records a rebate against a bill's penalty. On load it reads the BillData row whose BillId equals
''' PropertyId and fills the bill, penalty and property boxes. Leaving the rebate box shows the
''' penalty minus the rebate. The button inserts one Samayojan row for the bill unless one already
''' exists, then closes the form.
''' </summary>
Public Class frmPenaltyRebate
    ''' <summary>
    ''' Must be set before Load runs, because the load query compares it with the BillId column.
    ''' </summary>
    Public PropertyId As Integer
    Public UserId As Integer
    Private Sub frmPenaltyRebate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Dim Str As String
        Str = "Select * from  BillData Where BillId=" & PropertyId
        dt = DB.ReturnDataTable(Str)
        ' Rows(0) throws if no BillData row matches.
        txtBillId.Text = dt.Rows(0).Item("BillId")
        txtPenalty.Text = dt.Rows(0).Item("Penalty")
        txtPropertyId.Text = dt.Rows(0).Item("PropertyId")

    End Sub
    Private Sub txtSamayojanAmount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSamayojanAmount.LostFocus
        Dim Penalty As Decimal = Convert.ToDecimal(txtPenalty.Text)
        Dim AfterSamayojanAmount As Decimal
        Dim SamayojanAmount As Decimal = CDec(txtSamayojanAmount.Text)
        ' Empty or non-numeric input makes the conversion throw. Example: penalty 120.50 minus
        ' rebate 30 shows 90.50.
        AfterSamayojanAmount = Penalty - SamayojanAmount
        txtAfterSamayojanAmount.Text = CStr(AfterSamayojanAmount)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dt As DataTable

        ' Stored as the ActionDate text in month-day-year order with 24-hour time.
        Dim currentdate As String = DateTime.Now.ToString("MM-dd-yyyy HH:mm")
        Dim Str As String
        dt = New DataTable()
        Str = "Select * From Samayojan Where BillId =" & txtBillId.Text
        dt = DB.ReturnDataTable(Str)
        If dt.Rows.Count > 0 Then
            MessageBox.Show("Samayojan Already applied", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            Dim sql As String
            ' The penalty is written with the invariant culture, so 120.50 keeps its dot under any
            ' locale. Single quotes in text values are doubled.
            sql = "Insert into Samayojan (PropertyId, BillId, ActualAmount, SamayojanAmount, UserId, ActionDate) Values (" & CLng(txtPropertyId.Text) & ",'" & txtBillId.Text.Replace("'", "''") & "', " & CDec(txtPenalty.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '" & txtSamayojanAmount.Text.Replace("'", "''") & "', '" & UserId & "','" & currentdate & "'  )"
            DB.ExecDB(sql)
            MessageBox.Show("Rebate applied Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Runs in both branches, so a refused duplicate also closes the form.
        Me.Close()
    End Sub
End Class

' Records a back-dated tax payment against a property. Button1 finds the property by new property
' number and ward, sums TotalTax over its bill rows (skipping the 2019-2020 bill year), subtracts
' every PaymentData amount for that property, and fills the form with the outstanding amount and
' the property details. Leaving the amount-being-paid box shows what would remain. Button2 repeats
' the lookup with a total for each tax head and refuses to go on unless the property matches the
' id Button1 displayed. It then splits the amount being paid across the heads, inserts one
' PaymentData row dated from DateTimePicker1 and opens the receipt form on the new row. Button1
' must therefore run before Button2, which reads txtPropertyId and txtAmountPayable as Button1
' left them.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared

Public Class frmBillCollectionBackDate
    ''' <summary>
    ''' Button2 reads the login row for this id and also writes the id into the payment row's UserId
    ''' column.
    ''' </summary>
    Public UserId As Integer
    Private Sub frmBillCollectionBackDate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting the index to 0 raises ComboBox1_SelectedIndexChanged, so the cheque fields start
        ' hidden. It also gives both combos a SelectedItem for the insert in Button2.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            Dim dtPropertyData As New DataTable
            ' The join returns one row per bill of the matching property. Bills for the 2019-2020
            ' year are left out of the amount owed. SqlText doubles quotes in both typed values
            ' before they go into the literals.
            Dim Sql As String = "SELECT BillData.*, Property_Master.PropertyId, Property_Master.OldPropertyNumber,Property_Master.NewPropertyNumber,Property_Master.OwnerName " &
            " from Property_Master Inner Join BillData On Property_Master.PropertyID = BillData.PropertyId " &
            " where Property_Master.NewPropertyNumber = '" & SqlText(txtPropertyNo.Text) & "' And NewWardNo = '" _
            & SqlText(txtWardNo.Text) & "' And BillYear <> '2019-2020'"
            dtPropertyData = DB.ReturnDataTable(Sql)
            Dim AmountPayable As Decimal = 0.0
            ' The amount owed is the plain sum of TotalTax over the bill rows. For example, bills
            ' of 1200 and 800 give 2000.
            If dtPropertyData.Rows.Count > 0 Then
                For Each oRow As DataRow In dtPropertyData.Rows
                    Dim TotalTax As Decimal = CType(oRow("TotalTax"), Decimal)
                    AmountPayable = AmountPayable + TotalTax
                Next
            Else
                MessageBox.Show("No Record Found !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            ' Read from the first row. The later payment lookup and txtPropertyId both use this
            ' id.
            Dim PropertyId As Integer = CType(dtPropertyData.Rows(0)("PropertyId"), Integer)
            Dim dtPaymentData As New DataTable
            ' This query has no bill-year filter, so every payment ever recorded for the property
            ' is subtracted from the bills summed above.
            Dim Sql1 As String = "SELECT * From PaymentData Where PropertyId = " & PropertyId
            dtPaymentData = DB.ReturnDataTable(Sql1)
            Dim AmountPaid As Decimal = 0.0
            If dtPaymentData.Rows.Count > 0 Then
                For Each oRow As DataRow In dtPaymentData.Rows
                    Dim PaidAmount As Decimal = CType(oRow("PaidAmount"), Decimal)
                    AmountPaid = AmountPaid + PaidAmount
                Next
            Else
                AmountPaid = 0.0
            End If

            ' Example: 2000 owed minus 500 paid shows 1500. The amount being paid is prefilled
            ' with that full figure, which is the case where Button2 settles each head exactly.
            txtAmountPayable.Text = AmountPayable - AmountPaid
            txtAmountBeingPaid.Text = txtAmountPayable.Text
            Dim aDate As Date = Date.Now
            Dim myDate As String = aDate.ToString("dd-MM-yyyy")
            ' Button2 compares its own lookup against this box to detect that the search fields
            ' changed after the search.
            txtPropertyId.Text = PropertyId
            txtPropertyNumber.Text = dtPropertyData.Rows(0)("OldPropertyNumber")
            txtNewPropertyNumber.Text = dtPropertyData.Rows(0)("NewPropertyNumber")
            txtOwnerName.Text = dtPropertyData.Rows(0)("OwnerName")
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub txtAmountBeingPaid_Leave(sender As Object, e As EventArgs) Handles txtAmountBeingPaid.Leave
        ' An empty box only prompts; the balance box keeps whatever it showed before.
        If txtAmountBeingPaid.Text = "" Then
            MessageBox.Show("Please enter amount being paid !")
            Exit Sub
        End If
        ' The balance is for display only and is recomputed at payment. Empty or non-numeric input
        ' shows a prompt and leaves the old balance.
        Dim PayableValue As Double
        Dim PayingValue As Double
        If Not Double.TryParse(txtAmountPayable.Text, PayableValue) OrElse Not Double.TryParse(txtAmountBeingPaid.Text, PayingValue) Then
            MessageBox.Show("Please enter amount being paid !")
            Exit Sub
        End If
        ' Example: payable 1500 and paying 1000 shows a balance of 500.
        txtBalanceAmount.Text = PayableValue - PayingValue
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Try

            Dim dtPropertyData As New DataTable
            ' Same lookup as Button1, plus NewWardNo, which is stored on the payment row.
            Dim Sql As String = "SELECT BillData.*, Property_Master.PropertyId,Property_Master.NewWardNo, Property_Master.OldPropertyNumber,Property_Master.NewPropertyNumber,Property_Master.OwnerName " &
            " from Property_Master Inner Join BillData On Property_Master.PropertyID = BillData.PropertyId " &
            " where Property_Master.NewPropertyNumber = '" & SqlText(txtPropertyNo.Text) & "' And NewWardNo = '" _
            & SqlText(txtWardNo.Text) & "' And BillData.BillYear <>'2019-2020'"
            dtPropertyData = DB.ReturnDataTable(Sql)
            Dim NewWardNo As Integer = CType(dtPropertyData.Rows(0)("NewWardNo"), Integer)
            Dim PropertyTaxPayable As Decimal = 0.0
            Dim EducationCessPayable As Decimal = 0.0
            Dim VEducationCessPayable As Decimal = 0.0
            Dim ServiceTaxPayable As Decimal = 0.0
            Dim FireTaxPayable As Decimal = 0.0
            Dim TreeTaxPayable As Decimal = 0.0
            Dim SwachtaTaxPayable As Decimal = 0.0
            Dim AmountPayable As Decimal = 0.0
            ' Each tax head is totalled separately so that a partial payment can be split in
            ' proportion to what is still owed on each head.
            If dtPropertyData.Rows.Count > 0 Then
                For Each oRow As DataRow In dtPropertyData.Rows
                    Dim TotalTax As Decimal = CType(oRow("TotalTax"), Decimal)
                    Dim PropertyTax As Decimal = CType(oRow("PropertyTax"), Decimal)
                    Dim SwachtaTax As Decimal = CType(oRow("SwachtaTax"), Decimal)
                    Dim EducationCessTax As Decimal = CType(oRow("EducationCess"), Decimal)
                    Dim VEducationCessTax As Decimal = CType(oRow("VEducationCess"), Decimal)
                    Dim FireTax As Decimal = CType(oRow("FireTax"), Decimal)
                    Dim TreeTax As Decimal = CType(oRow("TreeTax"), Decimal)
                    Dim ServiceTax As Decimal = CType(oRow("ServiceTax"), Decimal)
                    PropertyTaxPayable = PropertyTaxPayable + PropertyTax
                    SwachtaTaxPayable = SwachtaTaxPayable + SwachtaTax
                    EducationCessPayable = EducationCessPayable + EducationCessTax
                    VEducationCessPayable = VEducationCessPayable + VEducationCessTax
                    FireTaxPayable = FireTaxPayable + FireTax
                    TreeTaxPayable = TreeTaxPayable + TreeTax
                    ServiceTaxPayable = ServiceTaxPayable + ServiceTax
                    AmountPayable = AmountPayable + TotalTax
                Next
            Else
                MessageBox.Show("No Record Found !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Dim PropertyId As Integer = CType(dtPropertyData.Rows(0)("PropertyId"), Integer)
            ' If the property number or ward was edited after searching, the figures on screen
            ' belong to another property. The ids are compared as text and the payment is stopped.
            If PropertyId.ToString() <> txtPropertyId.Text Then
                MessageBox.Show("Please search the property again !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim dtPaymentData As New DataTable
            Dim Sql1 As String = "SELECT * From PaymentData Where PropertyId = " & PropertyId
            dtPaymentData = DB.ReturnDataTable(Sql1)
            Dim AmountPaid As Decimal = 0
            Dim PropertyTaxPaid As Decimal = 0
            Dim ServiceTaxPaid As Decimal = 0
            Dim SwachtaTaxPaid As Decimal = 0
            Dim EducationCessPaid As Decimal = 0
            Dim VEducationCessPaid As Decimal = 0
            Dim FireTaxPaid As Decimal = 0
            Dim TreeTaxPaid As Decimal = 0
            ' Payments are totalled by head in the same way, giving the per-head balances below.
            If dtPaymentData.Rows.Count > 0 Then
                For Each oRow As DataRow In dtPaymentData.Rows
                    Dim PaidAmount As Decimal = CType(oRow("PaidAmount"), Decimal)
                    Dim PropertyTax As Decimal = CType(oRow("PropertyTax"), Decimal)
                    Dim ServiceTax As Decimal = CType(oRow("ServiceTax"), Decimal)
                    Dim SwachtaTax As Decimal = CType(oRow("SwachtaTax"), Decimal)
                    Dim EducationCess As Decimal = CType(oRow("EducationCess"), Decimal)
                    Dim VEducationCess As Decimal = CType(oRow("VEducationCess"), Decimal)
                    Dim FireTax As Decimal = CType(oRow("FireTax"), Decimal)
                    Dim TreeTax As Decimal = CType(oRow("TreeTax"), Decimal)
                    AmountPaid = AmountPaid + PaidAmount
                    PropertyTaxPaid = PropertyTaxPaid + PropertyTax
                    EducationCessPaid = EducationCessPaid + EducationCess
                    ServiceTaxPaid = ServiceTaxPaid + ServiceTax
                    SwachtaTaxPaid = SwachtaTaxPaid + SwachtaTax
                    FireTaxPaid = FireTaxPaid + FireTax
                    TreeTaxPaid = TreeTaxPaid + TreeTax
                    VEducationCessPaid = VEducationCessPaid + VEducationCess
                Next
            Else
                AmountPaid = 0.0
            End If

            ' Each head's balance is its billed total minus its paid total. TotalBalance and
            ' BalanceAmount are the same figure computed from the database.
            Dim PropertyTaxBalance As Decimal = PropertyTaxPayable - PropertyTaxPaid
            Dim ServiceTaxBalance As Decimal = ServiceTaxPayable - ServiceTaxPaid
            Dim EducationCessBalance As Decimal = EducationCessPayable - EducationCessPaid
            Dim VEducationCessBalance As Decimal = VEducationCessPayable - VEducationCessPaid
            Dim FireTaxBalance As Decimal = FireTaxPayable - FireTaxPaid
            Dim TreeTaxBalance As Decimal = TreeTaxPayable - TreeTaxPaid
            Dim SwachtaTaxBalance As Decimal = SwachtaTaxPayable - SwachtaTaxPaid
            Dim TotalBalance As Decimal = AmountPayable - AmountPaid
            Dim BalanceAmount As Decimal = AmountPayable - AmountPaid
            Dim dtLoginInfo As New DataTable
            Dim urdf As String = "SELECT * From login Where UserId = " & UserId
            dtLoginInfo = DB.ReturnDataTable(urdf)
            Dim Username As String = dtLoginInfo.Rows(0)("username")
            ' Amount is the payable figure Button1 put on screen, not the figure recomputed above.
            ' The proportions below are taken against it.
            Dim Amount As Decimal = CType(txtAmountPayable.Text, Decimal)
            Dim AmountPaidNow As Decimal = CType(txtAmountBeingPaid.Text, Decimal)
            ' Paying more than the displayed payable is refused before any split or insert.
            If AmountPaidNow > Amount Then
                MessageBox.Show("Amount being paid is more than amount payable !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim PropertyTaxPaidNow As Decimal
            Dim EducationCessPaidNow As Decimal
            Dim VEducationCessPaidNow As Decimal
            Dim SwachtaTaxPaidNow As Decimal
            Dim ServiceTaxPaidNow As Decimal
            Dim FireTaxPaidNow As Decimal
            Dim TreeTaxPaidNow As Decimal
            Dim TotalPaid As Decimal

            ' A full payment takes each head's balance exactly, so no rounding is involved.
            If Amount = AmountPaidNow Then
                PropertyTaxPaidNow = PropertyTaxBalance
                EducationCessPaidNow = EducationCessBalance
                ServiceTaxPaidNow = ServiceTaxBalance
                VEducationCessPaidNow = VEducationCessBalance
                FireTaxPaidNow = FireTaxBalance
                TreeTaxPaidNow = TreeTaxBalance
                SwachtaTaxPaidNow = SwachtaTaxBalance
            Else

                ' A partial payment takes the same fraction of each head's balance, rounded to
                ' whole units. Math.Round on Decimal rounds halves to even. Property tax then
                ' takes the remainder, so the heads add up exactly to the amount paid. Example:
                ' paying 500 of 2000 gives 0.25, and an education cess balance of 130 gives 32.5,
                ' which rounds to 32. If the other heads total 90, property tax gets 410.
                Dim Percent As Decimal = AmountPaidNow / Amount
                EducationCessPaidNow = Math.Round((EducationCessBalance * Percent), 0)
                VEducationCessPaidNow = Math.Round((VEducationCessBalance * Percent), 0)
                ServiceTaxPaidNow = Math.Round((ServiceTaxBalance * Percent), 0)
                TreeTaxPaidNow = Math.Round((TreeTaxBalance * Percent), 0)
                FireTaxPaidNow = Math.Round((FireTaxBalance * Percent), 0)
                SwachtaTaxPaidNow = Math.Round((SwachtaTaxBalance * Percent), 0)
                TotalPaid = EducationCessPaidNow + VEducationCessPaidNow + ServiceTaxPaidNow + FireTaxPaidNow + TreeTaxPaidNow + SwachtaTaxPaidNow
                PropertyTaxPaidNow = AmountPaidNow - TotalPaid
            End If


            ' This check uses the balance recomputed from the database. When nothing is owed
            ' there, no row is inserted and no receipt is shown.
            If BalanceAmount <= 0 Then
                MessageBox.Show("Nothing to pay !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim paiddatenow As Date
                Dim myDate1 As String
                ' The picker's date is what makes the payment back-dated. It is written
                ' month-day-year into PaidDate, unlike the day-month-year format used in Button1.
                If Not String.IsNullOrEmpty(DateTimePicker1.Value) Then
                    paiddatenow = DateTimePicker1.Value
                    myDate1 = paiddatenow.ToString("MM-dd-yyyy")
                End If


                ' TotalAmount and PaidAmount both receive the typed amount, and Mode is always
                ' 'Desktop'. The cheque boxes are written whatever their visibility, and the combo
                ' items are inserted without SqlText.
                Dim Sql2 As String = "Insert Into PaymentData (PropertyId, NewWardNo, PropertyTax, EducationCess, VEducationCess, ServiceTax, TreeTax, FireTax, SwachtaTax,TotalAmount, PaidAmount, PaidDate, PaymentMode, PaymentOption, ChequeNo, ChequeDate, ChequeBank, UserId, Mode, PaidBy, MobileNo, IdProof, ManualReceiptNo) " & _
                "Values ('" & SqlText(txtPropertyId.Text) & "','" & NewWardNo & "','" & PropertyTaxPaidNow & "','" & EducationCessPaidNow & "','" & VEducationCessPaidNow & "','" & ServiceTaxPaidNow _
                & "','" & TreeTaxPaidNow & "','" & FireTaxPaidNow & "','" & SwachtaTaxPaidNow & "','" & SqlText(txtAmountBeingPaid.Text) & "','" & SqlText(txtAmountBeingPaid.Text) & "', '" & _
                myDate1 & "', '" & ComboBox1.SelectedItem & "', '" & ComboBox2.SelectedItem & "', '" & SqlText(txtChequeNo.Text) & "', '" & SqlText(txtChequeDate.Text) & "', '" & SqlText(txtBankName.Text) & _
                "', '" & UserId & "', 'Desktop', '" & SqlText(txtPaidBy.Text) & "', '" & SqlText(txtMobileNo.Text) & "', '" & SqlText(txtIdProof.Text) & "', '" & SqlText(txtManualReceiptNo.Text) & "')"

                ' SCOPE_IDENTITY is sent in the same batch as the insert, so it returns the
                ' identity made by this insert rather than one from another session's insert.
                Dim ReceiptId As Integer = CType(DB.ReturnScaler(Sql2 & "; SELECT SCOPE_IDENTITY()"), Integer)
                MessageBox.Show("Bill Paid Sucessfully !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The PaymentId of the row just inserted is taken as this receipt's id and passed to
                ' the receipt form.
                Dim frmBillReceipt As New frmBillReceipt
                frmBillReceipt.Text = "BillReceipt"
                frmBillReceipt.PrabhagNo = ReceiptId
                frmBillReceipt.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only the second payment-mode entry shows the cheque number, cheque date and bank boxes
        ' with their labels. Every other entry hides them.
        If ComboBox1.SelectedIndex = 1 Then
            txtChequeNo.Visible = True
            txtChequeDate.Visible = True
            txtBankName.Visible = True
            Label33.Visible = True
            Label34.Visible = True
            Label35.Visible = True
        Else
            txtChequeNo.Visible = False
            txtChequeDate.Visible = False
            txtBankName.Visible = False
            Label33.Visible = False
            Label34.Visible = False
            Label35.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so that a value stays inside its quoted SQL literal; for example,
    ''' it's becomes it''s. Only the typed text fields pass through here.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class

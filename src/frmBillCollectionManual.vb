''' <summary>
''' Looks up a property's bill for the current bill period and records a manual payment against it.
''' Button1 finds the property by ward and new property number, totals its bill and this period's
''' payments, and fills the payable and identity boxes. Button2 reads those boxes back and rebuilds
''' a per-head balance from all bill rows, the period's arrears row and all past payments. It then
''' splits the entered amount across the heads in proportion, inserts one PaymentData row and opens
''' the receipt dialog. Button1 must run first, and UserId must be set before Button2 is pressed.
''' </summary>
Public Class frmBillCollectionManual
    ''' <summary>
    ''' Set by the caller; used for the login lookup, the inserted payment row and the query that
    ''' finds the new PaymentId.
    ''' </summary>
    Public UserId As Integer
    Private Sub frmBillCollectionManual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Moving ComboBox1 from -1 to 0 raises its SelectedIndexChanged, so the cheque fields
        ' start hidden. Each combo needs at least one item, or this line throws.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim DtBillPeriod As New DataTable
            Dim StrBillPeriod, BillPeriod As String
            StrBillPeriod = "Select * From Settings"
            ' Only the first Settings row is read. An empty Settings table throws here, and the
            ' Catch reports the error.
            DtBillPeriod = DB.ReturnDataTable(StrBillPeriod)
            BillPeriod = DtBillPeriod.Rows(0).Item("BillPeriod").ToString

            Dim dtDetails As New DataTable
            ' Single quotes in the typed numbers are doubled before they go into the SQL text.
            ' Every BillData row for the period that matches is summed below, so several rows give
            ' one combined total.
            Dim strSearch As String = "SELECT BillData.*, Property_Master.PropertyId, Property_Master.OldPropertyNumber,Property_Master.NewPropertyNumber,Property_Master.OwnerName " & _
                                " from Property_Master Inner Join BillData On Property_Master.PropertyID = BillData.PropertyId " & _
                                " where Property_Master.NewPropertyNumber = '" & txtPropertyNo.Text.Replace("'", "''") & "' And NewWardNo = '" & txtWardNo.Text.Replace("'", "''") & "' And BillData.BillYear = '" & BillPeriod & "'"
            dtDetails = DB.ReturnDataTable(strSearch)
            Dim chkTaxAmount As Decimal = 0
            If dtDetails.Rows.Count > 0 Then
                For Each row As DataRow In dtDetails.Rows
                    Dim TotalTax As Decimal = CType(row("TotalTax"), Decimal)

                    chkTaxAmount += TotalTax
                Next
            Else
                MessageBox.Show("No Record Found !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The PropertyId, numbers and owner shown all come from the first matching row.
            Dim PropertyId As Integer = CType(dtDetails.Rows(0).Item("PropertyId"), Integer)
            Dim dtPaymentData As New DataTable
            ' Only the payments of this period count against its bill, which already holds what
            ' was left unpaid before; the period starts on 1 April of its first year.
            Dim strPaymentData As String = "SELECT * From PaymentData Where PropertyId = " & PropertyId & " And PaidDate >= @PeriodStart"
            ' The start date is built from the first four characters of BillPeriod. A period
            ' beginning with 2023 gives 2023-04-01. A value shorter than four characters throws,
            ' and the Catch reports it.
            dtPaymentData = DB.ReturnDataTable(strPaymentData, {New Data.SqlClient.SqlParameter("@PeriodStart", BillPeriod.Substring(0, 4) & "-04-01")})
            Dim chkPaidAmount As Decimal = 0
            If dtPaymentData.Rows.Count > 0 Then
                For Each row As DataRow In dtPaymentData.Rows
                    Dim PaidAmount As Decimal = CType(row("PaidAmount"), Decimal)

                    chkPaidAmount += PaidAmount
                Next
            Else
                chkPaidAmount = 0
            End If
            ' Payable is the period's billed total minus its payments. For example, 1200 billed
            ' and 200 paid gives 1000. A negative result is shown as it is.
            txtAmountPayable.Text = chkTaxAmount - chkPaidAmount
            ' The amount being paid is pre-filled with the full payable, so an untouched form pays
            ' off the whole balance.
            txtAmountBeingPaid.Text = txtAmountPayable.Text


            Dim xDate As DateTime = DateTime.Now
            Dim CurrentDate As String = xDate.ToString("dd-MM-yyyy")
            txtPropertyId.Text = PropertyId
            txtPropertyNumber.Text = dtDetails.Rows(0).Item("OldPropertyNumber")
            txtNewPropertyNumber.Text = dtDetails.Rows(0).Item("NewPropertyNumber")
            txtOwnerName.Text = dtDetails.Rows(0).Item("OwnerName")
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbCrLf & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtAmountBeingPaid_Leave(sender As Object, e As EventArgs) Handles txtAmountBeingPaid.Leave
        ' Leaving the box empty only shows a warning. Focus still moves on and the balance keeps
        ' its old value.
        If txtAmountBeingPaid.Text = "" Then
            MessageBox.Show("Please enter amount being paid !")
        Else
            Dim Payable, BeingPaid As Double
            ' The balance is updated only when both boxes parse as numbers. For example, 1000
            ' payable and 400 being paid gives 600.
            If Double.TryParse(txtAmountPayable.Text, Payable) AndAlso Double.TryParse(txtAmountBeingPaid.Text, BeingPaid) Then
                txtBalanceAmount.Text = (Payable - BeingPaid).ToString
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim dtPaidBy As New DataTable
        Dim strPaidBy, PaidBy As String
        ' These lookups run before the Try. An unknown UserId or an empty Settings table raises
        ' out of the handler instead of showing the support message.
        strPaidBy = "SELECT * From login Where UserId = " & UserId
        dtPaidBy = DB.ReturnDataTable(strPaidBy)
        PaidBy = dtPaidBy.Rows(0).Item("username")


        Dim dtSettings As DataTable
        Dim strSettings As String = "Select * FRom Settings"
        dtSettings = DB.ReturnDataTable(strSettings)
        Dim BillPeriod As String = dtSettings.Rows(0).Item("BillPeriod")

        Try
            Dim dtProperty As DataTable
            ' txtPropertyId holds what Button1 filled in. If it is empty or not a number, the SQL
            ' fails and the Catch reports it.
            Dim strProperty As String = "Select NewWardNo From Property_Master Where PropertyId =" & txtPropertyId.Text
            dtProperty = DB.ReturnDataTable(strProperty)
            Dim NewWardNo As Integer = CType(dtProperty.Rows(0).Item("NewWardNo"), Integer)


            Dim dtTax As DataTable
            ' Unlike the search, this takes every BillData row for the property with no period
            ' filter. Each tax head is summed separately.
            Dim strTax As String = "Select * From BillData Where PropertyId =" & txtPropertyId.Text
            dtTax = DB.ReturnDataTable(strTax)
            Dim chkPTax As Decimal = 0
            Dim chkECess As Decimal = 0
            Dim chkVECess As Decimal = 0
            Dim chkSTax As Decimal = 0
            Dim chkFTax As Decimal = 0
            Dim chkTTax As Decimal = 0
            Dim chkSTaxx As Decimal = 0
            Dim chkGTax As Decimal = 0
            If dtTax.Rows.Count > 0 Then
                For Each row As DataRow In dtTax.Rows
                    Dim PTax As Decimal = CType(row("PropertyTax"), Decimal)
                    Dim ECess As Decimal = CType(row("EducationCess"), Decimal)
                    Dim VECess As Decimal = CType(row("VEducationCess"), Decimal)
                    Dim STax As Decimal = CType(row("ServiceTax"), Decimal)
                    Dim FTax As Decimal = CType(row("FireTax"), Decimal)
                    Dim TTax As Decimal = CType(row("TreeTax"), Decimal)
                    Dim SToo As Decimal = CType(row("SwachtaTax"), Decimal)
                    Dim GTax As Decimal = CType(row("TotalTax"), Decimal)

                    chkPTax += PTax
                    chkECess += ECess
                    chkVECess += VECess
                    chkSTax += STax
                    chkFTax += FTax
                    chkTTax += TTax
                    chkSTaxx += SToo
                    chkGTax += GTax
                Next
            End If

            Dim dtThakbaki As DataTable
            ' The Thakbaki row for the current period holds per-head arrears. Only its first row
            ' is used. When there is none, every head's arrears count as zero.
            Dim strThakbaki As String = "Select * From Thakbaki Where BillPeriod ='" & BillPeriod & "' And PropertyId =" & txtPropertyId.Text
            dtThakbaki = DB.ReturnDataTable(strThakbaki)
            Dim PTaxThakbaki, ECessThakbaki, VECessThakbaki, STaxThakbaki, TaxThakbaki, FaxThakbaki, SwachhtaThakbaki, gTaxThakbaki As Decimal
            If dtThakbaki.Rows.Count > 0 Then

                PTaxThakbaki = CType(dtThakbaki.Rows(0).Item("PropertyTax").ToString, Decimal)
                ECessThakbaki = CType(dtThakbaki.Rows(0).Item("EducationCess").ToString, Decimal)
                VECessThakbaki = CType(dtThakbaki.Rows(0).Item("VEduCess").ToString, Decimal)
                STaxThakbaki = CType(dtThakbaki.Rows(0).Item("ServiceTax").ToString, Decimal)
                TaxThakbaki = CType(dtThakbaki.Rows(0).Item("TreeTax").ToString, Decimal)
                FaxThakbaki = CType(dtThakbaki.Rows(0).Item("FireTax").ToString, Decimal)
                SwachhtaThakbaki = CType(dtThakbaki.Rows(0).Item("SwachhtaTax").ToString, Decimal)
                gTaxThakbaki = CType(dtThakbaki.Rows(0).Item("GrandTotal").ToString, Decimal)
            Else
                PTaxThakbaki = CType("0.00", Decimal)
                ECessThakbaki = CType("0.00", Decimal)
                VECessThakbaki = CType("0.00", Decimal)
                STaxThakbaki = CType("0.00", Decimal)
                TaxThakbaki = CType("0.00", Decimal)
                FaxThakbaki = CType("0.00", Decimal)
                SwachhtaThakbaki = CType("0.00", Decimal)
                gTaxThakbaki = CType("0.00", Decimal)
            End If

            Dim dtPayment As New DataTable
            ' All payments ever made for the property are read here, with no date limit. Each head
            ' is summed, together with TotalAmount.
            dtPayment = DB.ReturnDataTable("Select * From PaymentData Where PropertyId=" & txtPropertyId.Text & "")


            Dim paidPTax As Decimal = 0
            Dim paidECess As Decimal = 0
            Dim paidVECess As Decimal = 0
            Dim paidSTax As Decimal = 0
            Dim paidFTax As Decimal = 0
            Dim paidTTax As Decimal = 0
            Dim paidSTaxx As Decimal = 0
            Dim paidGTax As Decimal = 0
            If dtTax.Rows.Count > 0 Then
                For Each row As DataRow In dtPayment.Rows
                    Dim PTax As Decimal = CType(row("PropertyTax"), Decimal)
                    Dim ECess As Decimal = CType(row("EducationCess"), Decimal)
                    Dim VECess As Decimal = CType(row("VEducationCess"), Decimal)
                    Dim STax As Decimal = CType(row("ServiceTax"), Decimal)
                    Dim FTax As Decimal = CType(row("FireTax"), Decimal)
                    Dim TTax As Decimal = CType(row("TreeTax"), Decimal)
                    Dim SToo As Decimal = CType(row("SwachtaTax"), Decimal)
                    Dim GTax As Decimal = CType(row("TotalAmount"), Decimal)

                    paidPTax += PTax
                    paidECess += ECess
                    paidVECess += VECess
                    paidSTax += STax
                    paidFTax += FTax
                    paidTTax += TTax
                    paidSTaxx += SToo
                    paidGTax += GTax
                Next
            End If

            ' The balance for each head is arrears plus billed minus paid. For example, 100
            ' arrears, 500 billed and 150 paid gives 450. BGTotal uses the stored grand totals
            ' rather than the sum of the heads.
            Dim BPTax As Decimal = (PTaxThakbaki + chkPTax) - paidPTax
            Dim BECess As Decimal = (ECessThakbaki + chkECess) - paidECess
            Dim BVECess As Decimal = (VECessThakbaki + chkVECess) - paidVECess
            Dim BSTax As Decimal = (STaxThakbaki + chkSTax) - paidSTax
            Dim BTTax As Decimal = (TaxThakbaki + chkTTax) - paidTTax
            Dim BFTax As Decimal = (FaxThakbaki + chkFTax) - paidFTax
            Dim BSTaxx As Decimal = (SwachhtaThakbaki + chkSTaxx) - paidSTaxx
            Dim BGTotal As Decimal = (gTaxThakbaki + chkGTax) - paidGTax

            ' A zero or negative balance stops before anything is written.
            If BGTotal <= 0 Then
                MessageBox.Show("Nothing to pay !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim xDate As DateTime = DateTime.Now
            ' PaidDate is stored as month-day-year text.
            Dim CurrentDate As String = xDate.ToString("MM-dd-yyyy")
            ' A non-numeric or empty amount makes CDec throw, which lands in the Catch.
            Dim AmountPaid As Decimal = CDec(txtAmountBeingPaid.Text)
            If AmountPaid > BGTotal Then
                MessageBox.Show("Amount being paid is more than amount payable !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' The share of the balance this payment covers. For example, 250 paid of 1000 gives
            ' 0.25, and a head balance of 600 is recorded as 150.00.
            Dim PaidShare As Decimal = AmountPaid / BGTotal

            ' Each head is its balance times the share, rounded to two decimals, so the heads need
            ' not add up exactly to AmountPaid. AmountPaid is stored in both TotalAmount and
            ' PaidAmount, and Mode is fixed to Desktop. Text fields have their quotes doubled.
            Dim StrPayment As String = ("Insert Into PaymentData (PropertyId, NewWardNo, PropertyTax, EducationCess, VEducationCess, ServiceTax, TreeTax, FireTax, SwachtaTax," _
                                        & "TotalAmount, PaidAmount, PaidDate, PaymentMode, PaymentOption, ChequeNo, ChequeDate, ChequeBank, UserId, Mode, PaidBy, MobileNo, IdProof) Values ('" _
                                        & txtPropertyId.Text & "','" & NewWardNo & "','" & Math.Round(BPTax * PaidShare, 2) & "','" & Math.Round(BECess * PaidShare, 2) & "','" & Math.Round(BVECess * PaidShare, 2) & "','" & Math.Round(BSTax * PaidShare, 2) & "','" & Math.Round(BTTax * PaidShare, 2) & "','" & Math.Round(BFTax * PaidShare, 2) & "','" & Math.Round(BSTaxx * PaidShare, 2) & "','" & AmountPaid & "','" _
                                        & AmountPaid & "', '" & CurrentDate & "', '" & ComboBox1.SelectedItem & "', '" & ComboBox2.SelectedItem & "', '" & txtChequeNo.Text.Replace("'", "''") & "', '" & txtChequeDate.Text.Replace("'", "''") & "', '" & txtBankName.Text.Replace("'", "''") & "', '" & UserId & "', 'Desktop', '" & txtPaidBy.Text.Replace("'", "''") & "', '" & txtMobileNo.Text.Replace("'", "''") & "', '" & txtIdProof.Text.Replace("'", "''") & "')")
            DB.ExecDB(StrPayment)
            MessageBox.Show("Bill Paid Sucessfully !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The highest PaymentId for this property and user is taken as the row just inserted.
            Dim PaymentId As Integer = CType(DB.ReturnScaler("SELECT MAX(PaymentId) FROM PaymentData Where PropertyId = " & txtPropertyId.Text & " And UserId = " & UserId), Integer)
            Dim FrmPayment As New frmBillReceiptManual()
            FrmPayment.Text = "BillReceipt"
            ' The receipt form receives the payment id through its PrabhagNo member and is shown
            ' modally.
            FrmPayment.PrabhagNo = PaymentId
            FrmPayment.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbCrLf & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 1 shows the cheque number, date and bank fields with their labels. Any other index
        ' hides them, though their text is still written into the payment row.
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

End Class

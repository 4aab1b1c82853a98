' Takes a tax payment for one property in the billing period held in Settings. Button1 finds the
' bill rows by new property number and ward, subtracts payments made since 1 April of the period's
' start year, and fills the property and amount boxes. Button2 runs the same lookup again and
' checks that the property still matches txtPropertyId. It then splits the amount being paid
' across the tax heads, inserts one PaymentData row and opens the receipt using the new PaymentId.
' Button1 must run first, because Button2 reads txtPropertyId, txtAmountPayable and
' txtAmountBeingPaid, and UserId must be set by whoever opens the form.
Imports System.Data.SqlClient
Public Class frmBillCollection
    ''' <summary>
    ''' Set by the code that opens the form. It is used to look up the login row and is written to
    ''' PaymentData.UserId. If it is left at 0 and no login row matches, Rows(0) throws and the
    ''' payment is abandoned with the error message.
    ''' </summary>
    Public UserId As Integer
    Private Sub frmBillCollection_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Setting index 0 on ComboBox1 raises its SelectedIndexChanged handler, so the cheque
        ' fields start hidden. Both combos need at least one item or this line throws.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            Dim SessionDT As New DataTable
            Dim D2 As String = "Select * From Settings"
            ' Only the first Settings row is read for billperiod. An empty Settings table throws,
            ' and the Catch below shows the error.
            SessionDT = DB.ReturnDataTable(D2)
            Dim BillPeriod As String = SessionDT.Rows(0).Item("billperiod").ToString
            Dim BillDT As New DataTable
            ' Single quotes in the typed property and ward numbers are doubled so they stay inside
            ' the SQL string literals. BillPeriod is inserted as read from Settings.
            Dim D1 As String = "SELECT BillData.*, Property_Master.PropertyId, Property_Master.OldPropertyNumber,Property_Master.NewPropertyNumber,Property_Master.OwnerName " _
                     & " from Property_Master Inner Join BillData On Property_Master.PropertyID = BillData.PropertyId " _
                     & " where Property_Master.NewPropertyNumber = '" & txtPropertyNo.Text.Replace("'", "''") & "' And NewWardNo = '" & txtWardNo.Text.Replace("'", "''") & "' And BillYear = '" & BillPeriod & "'"
            BillDT = DB.ReturnDataTable(D1)

            Dim TotalBill As Decimal = 0.0
            ' TotalBill adds TotalTax over every matching bill row. With no rows the user is told
            ' and the whole form closes.
            If BillDT.Rows.Count > 0 Then
                For Each row As DataRow In BillDT.Rows
                    Dim BillTotal As Decimal = row("TotalTax")
                    TotalBill = TotalBill + BillTotal
                Next
            Else
                MessageBox.Show("Bill Not Generated for Session " + BillPeriod + " !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
                Exit Sub
            End If

            ' The period is expected to start with a four-digit year. For example, "2021-2022"
            ' gives "2021", so only payments dated on or after 2021-04-01 are subtracted.
            Dim Year As String = BillPeriod.Substring(0, 4)

            ' Only the first row's PropertyId is used for the payment lookup and display, although
            ' TotalBill summed all matching rows.
            Dim Pid As Integer = BillDT.Rows(0).Item("PropertyId")
            Dim PayDT As New DataTable
            Dim D3 As String = "SELECT * From PaymentData Where PropertyId = " & Pid & " And PaidDate >= '" & Year & "-04-01'"
            PayDT = DB.ReturnDataTable(D3)
            Dim PaidTotal As Decimal = 0.0
            If PayDT.Rows.Count > 0 Then
                For Each r As DataRow In PayDT.Rows
                    Dim PBillTotal As Decimal = r("PaidAmount")
                    PaidTotal = PaidTotal + PBillTotal
                Next
            Else
                PaidTotal = 0.0
            End If
            ' For example, bills totalling 1200 with 500 already paid give 700. The same value
            ' goes into the amount being paid, so a full payment is the default.
            Dim AmountPayable As Decimal = TotalBill - PaidTotal
            txtAmountPayable.Text = AmountPayable
            txtAmountBeingPaid.Text = txtAmountPayable.Text
            Dim d As DateTime = DateTime.Now
            Dim CurrentDate As String = d.ToString("dd-MM-yyyy")

            ' txtPropertyId is what Button2 compares against, to make sure the payment goes to the
            ' property that was searched.
            txtPropertyId.Text = Pid
            txtPropertyNumber.Text = BillDT.Rows(0).Item("OldPropertyNumber")
            txtNewPropertyNumber.Text = BillDT.Rows(0).Item("NewPropertyNumber")
            txtOwnerName.Text = BillDT.Rows(0).Item("OwnerName")


        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the amount box and only shows the balance. For example, payable 700
    ''' and being paid 300 show 400. It does not stop the user from moving on with an invalid value.
    ''' </summary>
    Private Sub txtAmountBeingPaid_Leave(sender As Object, e As System.EventArgs) Handles txtAmountBeingPaid.Leave
        If txtAmountBeingPaid.Text = "" Then
            MessageBox.Show("Please enter amount being paid !")
        Else
            Dim PayableValue As Double
            Dim BeingPaidValue As Double
            If Double.TryParse(txtAmountPayable.Text, PayableValue) AndAlso Double.TryParse(txtAmountBeingPaid.Text, BeingPaidValue) Then
                Dim BalanceAmount As Double = PayableValue - BeingPaidValue
                txtBalanceAmount.Text = BalanceAmount
            Else
                MessageBox.Show("Please enter a valid amount !")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Records the payment. It repeats Button1's bill lookup rather than trusting the form's
    ''' fields, apart from the property id and the two amount boxes.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Try
            Dim GhankachraTax As Decimal
            Dim SessionDT As New DataTable
            Dim D2 As String = "Select * From Settings"
            SessionDT = DB.ReturnDataTable(D2)
            Dim BillPeriod As String = SessionDT.Rows(0).Item("billperiod").ToString

            Dim BillDT As New DataTable
            Dim D1 As String = "SELECT BillData.*, Property_Master.PropertyType, Property_Master.FinalGrossTax, Property_Master.PropertyId,Property_Master.NewWardNo, Property_Master.OldPropertyNumber,Property_Master.NewPropertyNumber,Property_Master.OwnerName " _
                     & " from Property_Master Inner Join BillData On Property_Master.PropertyID = BillData.PropertyId " _
                     & " where Property_Master.NewPropertyNumber = '" & txtPropertyNo.Text.Replace("'", "''") & "' And NewWardNo = '" & txtWardNo.Text.Replace("'", "''") & "' And BillYear = '" & BillPeriod & "'"
            BillDT = DB.ReturnDataTable(D1)

            ' The property type from the first bill row selects a fixed Ghankachra amount. Any
            ' type not listed below, and any period starting before 2021, leaves it at 0.
            Dim PTYPE As String = BillDT.Rows(0).Item("PropertyType")
            Dim GhankachraTaxAMT As Integer = 0
            ' The string pieces are converted to Integer. For example, "2021-2022" gives StartYear
            ' 2021 and EndYear 2022. A period shorter than nine characters makes Substring throw.
            Dim StartYear As Integer = BillPeriod.Substring(0, 4)
            Dim EndYear As Integer = BillPeriod.Substring(5, 4)

            If StartYear < 2021 Then
                GhankachraTaxAMT = 0
            ElseIf StartYear >= 2021 Then
                If PTYPE = "Residential" Then
                    GhankachraTaxAMT = 180
                ElseIf PTYPE = "Shop" Or PTYPE = "Bank" Or PTYPE = "Hostel" Or PTYPE = "Industrial" Or PTYPE = "Garage" Then
                    GhankachraTaxAMT = 360
                ElseIf PTYPE = "Educational" Then
                    GhankachraTaxAMT = 540
                ElseIf PTYPE = "Hotel" Or PTYPE = "Godown" Then
                    GhankachraTaxAMT = 720
                ElseIf PTYPE = "WeddingHall" Then
                    GhankachraTaxAMT = 3600
                ElseIf PTYPE = "Hospital" Then
                    GhankachraTaxAMT = 720
                ElseIf PTYPE = "GovtInst" Or PTYPE = "NagarParishad" Then
                    GhankachraTaxAMT = 540
                ElseIf PTYPE = "OpenPlot" Or PTYPE = "Temple" Or PTYPE = "Gotha" Or PTYPE = "BuddhVihar" Or PTYPE = "MobileTower" Or PTYPE = "Tower" Or PTYPE = "Mosque" Or PTYPE = "OpenTerrace" Or PTYPE = "Parking" Or PTYPE = "Toilet" Or PTYPE = "Gurudwara" Or PTYPE = "Church" Or PTYPE = "UC" Then
                    GhankachraTaxAMT = 0
                End If
            End If

            ' The comparison is done as strings. If the user edits the property or ward boxes
            ' after searching, the ids differ and nothing is saved.
            Dim PID As String = BillDT.Rows(0).Item("PropertyID")
            If PID <> txtPropertyId.Text Then
                MessageBox.Show("Please search the property again !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' A matching afterobjection row takes precedence. Its PropertyTax is used; otherwise
            ' the property's FinalGrossTax is used.
            Dim D4 As String = "Select * From afterobjection Where PropertyId =" + PID
            Dim objectionDT As DataTable = DB.ReturnDataTable(D4)

            ' The PropertyTax chosen here feeds only AmtPayable, which decides below whether
            ' Ghankachra gets a proportional share of a partial payment.
            Dim PropertyTax As Decimal
            If objectionDT.Rows.Count > 0 Then
                PropertyTax = CDec(objectionDT.Rows(0).Item("PropertyTax"))
                Dim ECessTax As Decimal = CDec(objectionDT.Rows(0).Item("EducationCess"))
                Dim VECessTax As Decimal = CDec(objectionDT.Rows(0).Item("VEducationCess"))
                Dim ServiceTax As Decimal = CDec(objectionDT.Rows(0).Item("ServiceTax"))
                Dim TreeTax As Decimal = CDec(objectionDT.Rows(0).Item("TreeTax"))
                Dim FireTax As Decimal = CDec(objectionDT.Rows(0).Item("FireTax"))
                Dim SwachtaTax As Decimal = CDec(objectionDT.Rows(0).Item("SwachtaTax"))

                GhankachraTax = GhankachraTaxAMT
                Dim GrossTax As Decimal = objectionDT.Rows(0).Item("GrossTax") + GhankachraTaxAMT
            Else
                PropertyTax = CDec(BillDT.Rows(0).Item("FinalGrossTax"))
                Dim ECessTax As Decimal = CDec(BillDT.Rows(0).Item("FinalGrossTax"))
                Dim VECessTax As Decimal = CDec(BillDT.Rows(0).Item("FinalGrossTax"))
                Dim ServiceTax As Decimal = CDec(BillDT.Rows(0).Item("FinalGrossTax"))
                Dim TreeTax As Decimal = CDec(BillDT.Rows(0).Item("FinalGrossTax"))
                Dim FireTax As Decimal = CDec(BillDT.Rows(0).Item("FinalGrossTax"))
                Dim SwachtaTax As Decimal = CDec(BillDT.Rows(0).Item("FinalGrossTax"))

                GhankachraTax = GhankachraTaxAMT
                Dim GrossTax As Decimal = BillDT.Rows(0).Item("FinalGrossTax") + GhankachraTaxAMT
            End If

            ' The ward from the first row is stored with the payment.
            Dim WardNo As Integer = BillDT.Rows(0).Item("NewWardNo")
            Dim TotalPTax As Decimal = 0.0
            Dim TotalECessTax As Decimal = 0.0
            Dim TotalVECessTax As Decimal = 0.0
            Dim TotalServiceTax As Decimal = 0.0
            Dim TotalFireTax As Decimal = 0.0
            Dim TotalTreeTax As Decimal = 0.0
            Dim TotalSwachtaTax As Decimal = 0.0
            Dim TotalGhankachraTax As Decimal = 0.0
            Dim GrandTotal As Decimal = 0.0
            ' Each tax head is totalled across all bill rows for the period. GrandTotal adds the
            ' rows' TotalTax, not the sum of the heads.
            If BillDT.Rows.Count > 0 Then
                For Each row As DataRow In BillDT.Rows
                    Dim TotalGTax As Decimal = row("TotalTax")

                    Dim PTax As Decimal = row("PropertyTax")
                    Dim SwachtaTax As Decimal = row("SwachtaTax")
                    Dim ECessTax As Decimal = row("EducationCess")
                    Dim VECessTax As Decimal = row("VEducationCess")
                    Dim FireTax As Decimal = row("FireTax")
                    Dim TreeTax As Decimal = row("TreeTax")
                    Dim GhankachraTax2 As Decimal = row("GhankachraTax")
                    Dim ServiceTax As Decimal = row("ServiceTax")


                    TotalPTax = TotalPTax + PTax
                    TotalSwachtaTax = TotalSwachtaTax + SwachtaTax
                    TotalECessTax = TotalECessTax + ECessTax
                    TotalVECessTax = TotalVECessTax + VECessTax
                    TotalFireTax = TotalFireTax + FireTax
                    TotalTreeTax = TotalTreeTax + TreeTax
                    TotalServiceTax = TotalServiceTax + ServiceTax
                    TotalGhankachraTax = TotalGhankachraTax + GhankachraTax2
                    GrandTotal = GrandTotal + TotalGTax
                Next
            Else
                MessageBox.Show("No Record Found !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' For example, a GrandTotal of 1500 and a PropertyTax of 900 give 600. This is the
            ' threshold used in the partial-payment split.
            Dim AmtPayable As Decimal = GrandTotal - PropertyTax
            '''''''''If paid Amount available then you need to less these amount from paid amount '''''''''''''''''
            Dim PayDT As New DataTable
            ' Uses the same 1 April cutoff as Button1, so both buttons see the same set of earlier
            ' payments.
            Dim D3 As String = "SELECT * From PaymentData Where PropertyId = " & PID & " And PaidDate >= '" & StartYear & "-04-01'"
            PayDT = DB.ReturnDataTable(D3)

            Dim TotalPaidTax As Decimal = 0.0
            Dim TotalPaidTax2 As Decimal = 0.0
            Dim ServicePaidTax As Decimal = 0.0
            Dim SwachtPaidTax As Decimal = 0.0
            Dim ECessPaidTax As Decimal = 0.0
            Dim VECessPaidTax As Decimal = 0.0
            Dim FirePaidTax As Decimal = 0.0
            Dim TreePaidTax As Decimal = 0.0
            Dim TotalGhankachraTax2 As Decimal = 0.0

            ' Totals what earlier payments already allocated to each head, so that only the
            ' outstanding part of each head is split.
            If PayDT.Rows.Count > 0 Then
                For Each r As DataRow In PayDT.Rows
                    Dim PBillTotal As Decimal = r("PaidAmount")
                    Dim PPTax As Decimal = r("PropertyTax")
                    Dim PServiceTax As Decimal = r("ServiceTax")
                    Dim PSwachtaTax As Decimal = r("SwachtaTax")
                    Dim PECessTax As Decimal = r("EducationCess")
                    Dim PVECessTax As Decimal = r("VEducationCess")
                    Dim PFireTax As Decimal = r("FireTax")
                    Dim PTreeTax As Decimal = r("TreeTax")
                    Dim TotalGhankachraTax3 As Decimal = r("GhankachraTax")

                    TotalPaidTax = TotalPaidTax + PBillTotal
                    TotalPaidTax2 = TotalPaidTax2 + PPTax
                    ECessPaidTax = ECessPaidTax + PECessTax
                    ServicePaidTax = ServicePaidTax + PServiceTax
                    SwachtPaidTax = SwachtPaidTax + PSwachtaTax
                    FirePaidTax = FirePaidTax + PFireTax
                    TreePaidTax = TreePaidTax + PTreeTax
                    VECessPaidTax = VECessPaidTax + PVECessTax
                    TotalGhankachraTax2 = TotalGhankachraTax2 + TotalGhankachraTax3
                Next
            Else
                TotalPaidTax = 0.0
            End If

            '''''''''If paid Amount available then you need to less these amount from paid amount end''''''''''

            Dim PTaxRefund As Decimal = TotalPTax - TotalPaidTax2
            ' Outstanding per head, equal to billed minus already paid. For example, fire tax
            ' billed 200 with 50 paid leaves 150.
            Dim ServiceTaxRefund As Decimal = TotalServiceTax - ServicePaidTax
            Dim ECessRefund As Decimal = TotalECessTax - ECessPaidTax
            Dim VECessRefund As Decimal = TotalVECessTax - VECessPaidTax
            Dim FireRefund As Decimal = TotalFireTax - FirePaidTax
            Dim TreeRefund As Decimal = TotalTreeTax - TreePaidTax
            Dim SwachtRefund As Decimal = TotalSwachtaTax - SwachtPaidTax
            Dim TotalRefund As Decimal = GrandTotal - TotalPaidTax
            ' Outstanding over all heads. When it is zero or less, no row is inserted.
            Dim DueAmount As Decimal = GrandTotal - TotalPaidTax
            Dim GhankachraRefund As Decimal = TotalGhankachraTax - TotalGhankachraTax2

            Dim UserDT As New DataTable
            ' A login row must exist for UserId, because Rows(0) is read without a count check.
            Dim D5 As String = "SELECT * From login Where UserId = " & UserId
            UserDT = DB.ReturnDataTable(D5)
            Dim username As String = UserDT.Rows(0).Item("username")

            ' CDec throws on non-numeric text, and the Catch reports it. The payable used here is
            ' whatever Button1 left in the box.
            Dim AmountPayable As Decimal = CDec(txtAmountPayable.Text)
            Dim AmountBeingPaid As Decimal = CDec(txtAmountBeingPaid.Text)
            ' Overpayment is refused before anything is written, and the form stays open so the
            ' amount can be corrected.
            If AmountBeingPaid > AmountPayable Then
                MessageBox.Show("Amount being paid is more than amount payable !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


            Dim PTaxReceived As Decimal
            Dim ECessReceived As Decimal
            Dim ServiceTaxReceived As Decimal
            Dim SwachtaTaxReceived As Decimal
            Dim VECessTaxReceived As Decimal
            Dim FireTaxReceived As Decimal
            Dim TreeTaxReceived As Decimal
            Dim GhankachraReceived As Decimal

            ' A full payment settles every head at exactly its outstanding amount.
            If AmountPayable = AmountBeingPaid Then
                PTaxReceived = PTaxRefund
                ECessReceived = ECessRefund
                ServiceTaxReceived = ServiceTaxRefund
                VECessTaxReceived = VECessRefund
                FireTaxReceived = FireRefund
                TreeTaxReceived = TreeRefund
                SwachtaTaxReceived = SwachtRefund
                GhankachraReceived = GhankachraRefund
            Else
                ' This is the share of the payable being paid. For example, 350 of 700 gives 0.5.
                ' A zero payable only reaches here with a negative amount, and the division then
                ' throws into the Catch.
                Dim percentageToChange As Decimal = AmountBeingPaid / AmountPayable
                ' Ghankachra gets a share only when the payment exceeds AmtPayable. For example,
                ' with AmtPayable 600, paying 650 splits Ghankachra proportionally, but paying 500
                ' sets it to 0.
                If AmountBeingPaid > AmtPayable Then
                    ' Decimal Math.Round with no mode rounds halves to even. For example, an
                    ' outstanding 101 at ratio 0.5 gives 50.5, which becomes 50.
                    ECessReceived = Math.Round((ECessRefund * percentageToChange), 0)
                    VECessTaxReceived = Math.Round((VECessRefund * percentageToChange), 0)
                    ServiceTaxReceived = Math.Round((ServiceTaxRefund * percentageToChange), 0)
                    TreeTaxReceived = Math.Round((TreeRefund * percentageToChange), 0)
                    FireTaxReceived = Math.Round((FireRefund * percentageToChange), 0)
                    SwachtaTaxReceived = Math.Round((SwachtRefund * percentageToChange), 0)
                    GhankachraReceived = Math.Round((GhankachraRefund * percentageToChange), 0)
                    Dim totalRecievedTillNow As Decimal = ECessReceived + VECessTaxReceived + ServiceTaxReceived + FireTaxReceived + TreeTaxReceived + SwachtaTaxReceived + GhankachraReceived
                    ' Property tax takes whatever is left after the rounded heads. This keeps the
                    ' recorded parts summing exactly to the amount being paid.
                    PTaxReceived = AmountBeingPaid - totalRecievedTillNow
                Else
                    ECessReceived = Math.Round((ECessRefund * percentageToChange), 0)
                    VECessTaxReceived = Math.Round((VECessRefund * percentageToChange), 0)
                    ServiceTaxReceived = Math.Round((ServiceTaxRefund * percentageToChange), 0)
                    TreeTaxReceived = Math.Round((TreeRefund * percentageToChange), 0)
                    FireTaxReceived = Math.Round((FireRefund * percentageToChange), 0)
                    SwachtaTaxReceived = Math.Round((SwachtRefund * percentageToChange), 0)
                    ' The string "0" is converted to Decimal 0, so Ghankachra receives nothing
                    ' from this payment.
                    GhankachraReceived = "0"
                    Dim totalRecievedTillNow As Decimal = ECessReceived + VECessTaxReceived + ServiceTaxReceived + FireTaxReceived + TreeTaxReceived + SwachtaTaxReceived + GhankachraReceived
                    PTaxReceived = AmountBeingPaid - totalRecievedTillNow
                End If

            End If

            ' When nothing is due, no row is inserted, but the form still closes below.
            If DueAmount <= 0 Then
                MessageBox.Show("Nothing to pay !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Dim d As DateTime = DateTime.Now
                ' The paid date is stored month first. Button1 formats its own date day first.
                Dim CurrentDate As String = d.ToString("MM-dd-yyyy")

                ' TotalAmount and PaidAmount both store the entered amount. The cheque fields are
                ' saved even when the Cash-style mode has hidden them, and their quotes are
                ' doubled like the search fields.
                Dim sqlin As String = "Insert Into PaymentData (PropertyId, NewWardNo, PropertyTax, EducationCess, VEducationCess, ServiceTax, TreeTax, FireTax, SwachtaTax,TotalAmount, PaidAmount, PaidDate, PaymentMode, PaymentOption, ChequeNo, ChequeDate, ChequeBank, UserId, Mode, PaidBy, MobileNo, IdProof, GhankachraTax) Values ('" & txtPropertyId.Text & "','" & WardNo & "','" & PTaxReceived & "','" & ECessReceived & "','" & VECessTaxReceived & "','" & ServiceTaxReceived & "','" & TreeTaxReceived & "','" & FireTaxReceived & "','" & SwachtaTaxReceived & "','" & txtAmountBeingPaid.Text & "','" & txtAmountBeingPaid.Text & "', '" & CurrentDate & "', '" & ComboBox1.SelectedItem & "', '" & ComboBox2.SelectedItem & "', '" & txtChequeNo.Text.Replace("'", "''") & "', '" & txtChequeDate.Text.Replace("'", "''") & "', '" & txtBankName.Text.Replace("'", "''") & "', '" & UserId & "', 'Desktop', '" & txtPaidBy.Text.Replace("'", "''") & "', '" & txtMobileNo.Text.Replace("'", "''") & "', '" & txtIdProof.Text.Replace("'", "''") & "', '" & GhankachraReceived & "')"
                ' The receipt uses the PaymentId generated by the insert in the same batch.
                Dim PayId As Integer = DB.ReturnScaler(sqlin & "; SELECT CAST(SCOPE_IDENTITY() AS INT)")

                ' The receipt dialog is modal and receives the new PaymentId. This form closes
                ' only after the receipt is dismissed.
                MessageBox.Show("Bill Paid Sucessfully !", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim frm As New frmBillReceipt
                frm.Text = "BillReceipt"
                frm.PrabhagNo = PayId
                frm.ShowDialog()

            End If
            ' This runs after a saved payment or a "Nothing to pay" message. It does not run after
            ' the early Exit Sub paths, so the user can retry then.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbNewLine & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Index 1 shows the cheque number, date and bank inputs with their labels. Every other index
    ''' hides them, without clearing what was typed.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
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

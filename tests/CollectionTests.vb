''' <summary>Bill Collection (Collect Bill, List Collection) through frmMain's menus, on bills made by Generate Bill.</summary>
<Collection("Database")>
Public Class CollectionTests
    Implements IDisposable

    ''' <summary>
    ''' The eight tax heads that a bill and a payment both carry; PropertyTax comes first so that
    ''' Heads.Skip(1) leaves the heads paid in exact proportion.
    ''' </summary>
    Private Shared ReadOnly Heads As String() = {"PropertyTax", "EducationCess", "VEducationCess", "ServiceTax", "TreeTax", "FireTax", "SwachtaTax", "GhankachraTax"}

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>A property of ward 20, its taxes worked out by Prarup Yadi and its bill for the Settings period (2021-2022) made by Generate Bill, after one of session arrearsOf when given. Returns its bill.</summary>
    Private Shared Function BilledProperty(ByVal main As frmMain, ByVal propertyNo As String, Optional ByVal arrearsOf As String = Nothing) As DataRow
        Dim id As Integer = TestData.AddProperty(main, "20", propertyNo)
        TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "20")
        If arrearsOf IsNot Nothing Then TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "20", arrearsOf, propertyNo)
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "20", "2021-2022", propertyNo)
        ' Only the 2021-2022 row is returned, so with an arrears bill the caller still gets the
        ' bill whose total includes those arrears.
        Return DB.ReturnDataTable("SELECT * FROM BillData WHERE BillYear = '2021-2022' AND PropertyId = " & id).Rows(0)
    End Function

    ''' <summary>Opens Collect Bill and searches the property's bill.</summary>
    Private Shared Function Collect(ByVal main As frmMain, ByVal propertyNo As String) As frmBillCollection
        Ui.Run(Sub() main.CollectBillToolStripMenuItem.PerformClick())
        Dim f As frmBillCollection = Ui.OpenForm(Of frmBillCollection)()
        f.txtWardNo.Text = "20"
        f.txtPropertyNo.Text = propertyNo
        Ui.Run(Sub() f.Button1.PerformClick())
        Return f
    End Function

    ''' <summary>Pays amount (the whole due when Nothing) by cash or cheque; returns the receipt's PropertyMaster row shown in the viewer.</summary>
    Private Shared Function Pay(ByVal main As frmMain, ByVal propertyNo As String, Optional ByVal amount As String = Nothing, Optional ByVal cheque As Boolean = False) As DataRow
        ' ComboBox1 index 1 selects a cheque and ComboBox2 index 1 a part payment, as the stored
        ' CHEQUE and Part Payment show; left alone they give a full cash payment.
        Dim f As frmBillCollection = Collect(main, propertyNo)
        If cheque Then
            f.ComboBox1.SelectedIndex = 1
            f.txtChequeNo.Text = "123456"
            f.txtChequeDate.Text = "01-12-2026"
            f.txtBankName.Text = "State Bank"
        End If
        If amount IsNot Nothing Then
            f.ComboBox2.SelectedIndex = 1
            f.txtAmountBeingPaid.Text = amount
        End If
        Dim receipt As DataRow = Nothing
        ' The receipt opens as a dialog: the callback takes its first PropertyMaster row and
        ' closes it. A refused payment shows no receipt, so Nothing is returned.
        Ui.Run(Sub() f.Button2.PerformClick(), onDialog:=Sub(d)
                                                             receipt = Ui.ReportTable(CType(d, frmBillReceipt).CrystalReportViewer1, "PropertyMaster").Rows(0)
                                                             d.Close()
                                                         End Sub)
        Return receipt
    End Function

    Private Shared Function Payments(ByVal bill As DataRow) As DataTable
        ' Ordered by PaymentId, so Rows(0) is the property's earliest payment.
        Return DB.ReturnDataTable("SELECT * FROM PaymentData WHERE PropertyId = " & bill("PropertyId").ToString() & " ORDER BY PaymentId")
    End Function

    <Fact>
    Public Sub CollectBillTakesAPartChequeThenTheRestInCashThenHasNothingToPay()
        Dim main As frmMain = TestData.MainForm()
        Dim bill As DataRow = BilledProperty(main, "2001")
        Dim total As Decimal = CDec(bill("TotalTax"))

        Dim search As frmBillCollection = Collect(main, "2001")
        Assert.Equal(total, CDec(search.txtAmountPayable.Text))
        Assert.Equal("Test Owner", search.txtOwnerName.Text)
        search.Close()

        ' More than the payable amount is refused, and so is a payment for a property number
        ' changed after the search; nothing is written.
        Pay(main, "2001", (total + 1).ToString())
        Assert.Equal({"Amount being paid is more than amount payable !"}, Ui.Messages)
        ' Property 2003 gets a bill too, so the number typed over the searched one names a real
        ' bill and the refusal comes from the changed number alone.
        BilledProperty(main, "2003")
        Dim changed As frmBillCollection = Collect(main, "2001")
        changed.txtPropertyNo.Text = "2003"
        Ui.Run(Sub() changed.Button2.PerformClick())
        Assert.Equal({"Please search the property again !"}, Ui.Messages)
        Assert.Equal(0, Payments(bill).Rows.Count)

        ' A part payment above the bill's arrears-free Ghankachra gives every head its share of the
        ' bill; property tax takes what the rounding leaves.
        Dim receipt As DataRow = Pay(main, "2001", "300", cheque:=True)
        Assert.Equal({"Bill Paid Sucessfully !"}, Ui.Messages)
        Dim first As DataRow = Payments(bill).Rows(0)
        Assert.Equal({"CHEQUE", "Part Payment", "123456", "01-12-2026", "State Bank", "1", "Desktop"},
                     {"PaymentMode", "PaymentOption", "ChequeNo", "ChequeDate", "ChequeBank", "UserId", "Mode"}.Select(Function(c) first(c).ToString()))
        Assert.Equal(300D, CDec(first("PaidAmount")))
        Assert.Equal(Date.Today, CDate(first("PaidDate")))
        ' For example, with a total of 1200 a head of 180 gets 180 × 300 / 1200 = 45; Math.Round
        ' on a Decimal rounds halves to even.
        For Each head In Heads.Skip(1)
            Assert.Equal(Math.Round(CDec(bill(head)) * 300D / total, 0), CDec(first(head)))
        Next
        ' PropertyTax is not checked on its own; the eight heads must still sum to exactly the 300
        ' paid.
        Assert.Equal(300D, Heads.Sum(Function(h) CDec(first(h))))
        ' The receipt shows PaidAmount with two decimals and names the bank column BankName, where
        ' PaymentData has ChequeBank.
        Assert.Equal({first("PaymentId").ToString(), "300.00", "123456", "State Bank", "01-12-2026"},
                     {"PaymentId", "PaidAmount", "ChequeNo", "BankName", "ChequeDate"}.Select(Function(c) receipt(c).ToString()))

        ' The rest in cash, in full: the two payments together pay each head of the bill.
        Assert.Equal(total - 300D, CDec(Collect(main, "2001").txtAmountPayable.Text))
        Pay(main, "2001")
        Dim paid As DataTable = Payments(bill)
        ' The cash mode is stored with a trailing space, which the expected text keeps.
        Assert.Equal({"CASH ", "Full Payment"}, {paid.Rows(1)("PaymentMode"), paid.Rows(1)("PaymentOption")})
        ' Every head, PropertyTax included, must now be fully covered by the part and the full
        ' payment together.
        For Each head In Heads
            Assert.Equal(CDec(bill(head)), paid.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r(head))))
        Next

        ' With the bill fully paid, payable falls to zero and a further payment is refused without
        ' writing a third row.
        Assert.Equal(0D, CDec(Collect(main, "2001").txtAmountPayable.Text))
        Pay(main, "2001")
        Assert.Equal({"Nothing to pay !"}, Ui.Messages)
        Assert.Equal(2, Payments(bill).Rows.Count)
    End Sub

    <Fact>
    Public Sub ListCollectionSearchesShowsReceiptAndReportAndDeletes()
        Dim main As frmMain = TestData.MainForm()
        ' Billed with 2020-2021 arrears, then paid 100 in part and the rest by cheque, so ids(0)
        ' is the part payment and ids(1) the cheque.
        Dim bill As DataRow = BilledProperty(main, "2002", "2020-2021")
        Pay(main, "2002", "100")
        Pay(main, "2002", cheque:=True)
        Dim ids As Integer() = Payments(bill).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("PaymentId"))).ToArray()

        Ui.Run(Sub() main.ListCollectionToolStripMenuItem.PerformClick())
        Dim list As frmListBillDataCollection = Ui.OpenForm(Of frmListBillDataCollection)()
        ' A function, so each call reads whatever DataSource the grid has at that moment.
        Dim listed = Function() CType(list.dgvPropertyList.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("PaymentId"))).ToList()
        ' The unfiltered list may hold other tests' payments; it need only contain both of this
        ' property's.
        Assert.Empty(ids.Except(listed()))

        list.txtBillId.Text = "2002"
        list.txtPaymentId.Text = "20"
        list.cmbUser.SelectedValue = "admin"
        list.cmbCollectionMode.SelectedItem = "Cheque"
        list.DateTimePicker1.Value = Date.Today
        list.DateTimePicker2.Value = Date.Today
        ' With every filter set, including Cheque mode and today as both dates, only the cheque
        ' payment must remain.
        Ui.Run(Sub() list.btnSearch.PerformClick())
        Assert.Equal({ids(1)}, listed())

        list.dgvPropertyList.CurrentCell = list.dgvPropertyList.Rows(0).Cells(0)
        Ui.Run(Sub() list.btnEdit.PerformClick())
        ' Opening the listed payment shows its receipt, found here as the PropertyMaster grid
        ' among the viewer's controls.
        Dim receipt = CType(Ui.OpenForm(Of frmBillReceipt)().CrystalReportViewer1.Controls("PropertyMaster"), DataGridView)
        Assert.Equal(ids(1).ToString(), receipt.Rows(0).Cells("PaymentId").Value.ToString())

        Dim report As DataTable = Nothing
        Ui.Run(Sub() list.Button2.PerformClick(), onDialog:=Sub(d)
                                                                report = Ui.ReportTable(CType(d, frmCollectionReport).CrystalReportViewer1, "PropertyMaster")
                                                                d.Close()
                                                            End Sub)
        ' The collection report can include other properties, so only rows of property number 2002
        ' are kept; one row is expected, the cheque payment, in column BillId.
        Dim reported = report.Rows.Cast(Of DataRow).Where(Function(r) r("NewPropertyNumber").ToString() = "2002").ToList()
        Assert.Equal({ids(1).ToString()}, reported.Select(Function(r) r("BillId").ToString()))
        ' The cheque paid all that was left, so its amount is the bill's total less the first 100.
        Assert.Equal(CInt(bill("TotalTax")) - 100, CInt(reported(0)("PaidAmount")))
        ' The education cesses as on the bill (120 and 76 with last session's arrears): this
        ' session's 60 and 38, the arrears' less their share of the first payment of 100.
        Assert.Equal({"60", "38", "51", "32"}, {"FinalEduCess", "FinalVEduCess", "ThakbakiEducationTax", "ThakbakiVEducationTax"}.Select(Function(c) reported(0)(c).ToString()))

        ' A user of role 1 may open the list, but not change a payment.
        DB.ExecDB("Insert Into Login (UserName, Password, Role) Values ('clerk2', 'clerk', 1)")
        ' A second main form for the clerk, whose UserId decides what the list lets that user
        ' change.
        Dim clerk As New frmMain With {.UserId = CInt(DB.ReturnScaler("Select UserId From Login Where UserName = 'clerk2'"))}
        clerk.Show()
        Ui.Run(Sub() clerk.ListCollectionToolStripMenuItem.PerformClick())
        Dim clerkList As frmListBillDataCollection = Ui.OpenForm(Of frmListBillDataCollection)()
        ' Editing PaidAmount in the clerk's grid must raise the refusal, and the amount in the
        ' database must stay unchanged.
        Ui.Run(Sub() clerkList.dgvPropertyList.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = ids(1)).Cells("PaidAmount").Value = 1)
        Assert.Equal({"Only Master Admin can edit a payment record!"}, Ui.Messages)
        Assert.NotEqual(1D, CDec(DB.ReturnScaler("SELECT PaidAmount FROM PaymentData WHERE PaymentId = " & ids(1))))

        ' Button3 is clicked because the search left only the cheque row; after it the part
        ' payment's row is listed again and can be selected.
        Ui.Run(Sub() list.Button3.PerformClick())
        list.dgvPropertyList.CurrentCell = list.dgvPropertyList.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = ids(0)).Cells(0)
        ' Button1 deletes the selected payment after a confirmation, and the deletion is logged in
        ' PropertyAction under today's dd-MM-yyyy date.
        Ui.Run(Sub() list.Button1.PerformClick())
        Assert.Equal({"Delete a payment record?", "Payment Deleted Successfully"}, Ui.Messages)
        Assert.Equal(1, Payments(bill).Rows.Count)
        Assert.True(DB.RecordExists("SELECT * FROM PropertyAction WHERE Action = 'PaymentDeleted' AND PropertyId = " & CInt(bill("PropertyId")) & " AND Actiondate LIKE '" & Date.Today.ToString("dd-MM-yyyy") & " %'"))
        Ui.Run(Sub() list.Button3.PerformClick())
        Assert.DoesNotContain(ids(0), listed())
    End Sub

End Class

''' <summary>Bill Generation (Generate Bill, Manual Bill Generation, Bill List) and Update Taxes, through frmMain's menus.</summary>
<Collection("Database")>
Public Class BillingTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so this runs after
    ''' every test in the class, whether it passed or failed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>
    ''' Ordered by BillYear, so for the sessions used here Rows(0) is 2020-2021 and Rows(1) is
    ''' 2021-2022, which the assertions below index by position.
    ''' </summary>
    Private Shared Function Bills(ByVal propertyId As Integer) As DataTable
        Return DB.ReturnDataTable("SELECT * FROM BillData WHERE PropertyId = " & propertyId & " ORDER BY BillYear")
    End Function

    <Fact>
    Public Sub GenerateBillBillsAWardWithTheEarlierBillAsArrearsAndRefusesASecondBill()
        Dim main As frmMain = TestData.MainForm()
        ' AddProperty returns the new property's id, which Bills filters on; ward 17 and number
        ' 1701 are used by no other test in this class.
        Dim id As Integer = TestData.AddProperty(main, "17", "1701")

        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "17", "2020-2021")
        ' Ui.Messages holds the message boxes of the latest action only, which is why later checks
        ' see just the newest texts.
        Assert.Equal({"Bill Generated Successfully"}, Ui.Messages)
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "17", "2021-2022")
        Dim b As DataTable = Bills(id)
        Assert.Equal(2, b.Rows.Count)
        ' Residential: the 180 penalty of BillPeriod 2021-2022, in GhankachraTax and the total.
        Assert.Equal(180D, CDec(b.Rows(0)("GhankachraTax")))
        Assert.Equal(Date.Today, CDate(b.Rows(0)("BillDate")))
        Assert.Equal("No", b.Rows(0)("BillPaid"))
        ' The second bill is the first one unpaid plus this session's taxes and penalty.
        Assert.Equal(2 * CDec(b.Rows(0)("TotalTax")), CDec(b.Rows(1)("TotalTax")))

        ' Repeating 2021-2022, now for property 1701 alone, must be refused with a message and
        ' must leave the two bills untouched.
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "17", "2021-2022", "1701")
        Assert.Equal({"Bill for session 2021-2022 already generated!"}, Ui.Messages)
        Assert.Equal(2, Bills(id).Rows.Count)
    End Sub

    <Fact>
    Public Sub ManualBillGenerationBillsEachSessionWithoutTheEarlierBills()
        Dim main As frmMain = TestData.MainForm()
        Dim id As Integer = TestData.AddProperty(main, "18", "1801")

        ' Manual generation bills only property 1801 for 2020-2021 here, then, with no property
        ' number, 2021-2022 below.
        TestData.GenerateBills(Of BillGenerationManual)(main.ManualBillGenerationToolStripMenuItem, "18", "2020-2021", "1801")
        Assert.Same(main, Ui.OpenForm(Of BillGenerationManual)().MdiParent)
        TestData.GenerateBills(Of BillGenerationManual)(main.ManualBillGenerationToolStripMenuItem, "18", "2021-2022")
        Assert.Equal({"Bill Generated Successfully"}, Ui.Messages)
        Dim b As DataTable = Bills(id)
        Assert.Equal({"2020-2021", "2021-2022"}, b.Rows.Cast(Of DataRow).Select(Function(r) r("BillYear")))
        Assert.Equal(180D, CDec(b.Rows(1)("GhankachraTax")))
        Assert.Equal(Date.Today, CDate(b.Rows(1)("BillDate")))
        ' Equal totals show the 2021-2022 bill carries nothing of the unpaid 2020-2021 bill, where
        ' Generate Bill doubled the total.
        Assert.Equal(b.Rows(0)("TotalTax"), b.Rows(1)("TotalTax"))
    End Sub

    <Fact>
    Public Sub BillListSearchesEditsPrintsAndDeletesBills()
        Dim main As frmMain = TestData.MainForm()
        Dim id As Integer = TestData.AddProperty(main, "19", "1901")
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "19", "2021-2022")
        Dim billId As String = Bills(id).Rows(0)("BillId").ToString()

        Ui.Run(Sub() main.BillListToolStripMenuItem.PerformClick())
        Dim list As frmListBillData = Ui.OpenForm(Of frmListBillData)()
        Dim grid As DataGridView = list.dgvPropertyList
        ' Searching by the bill's id and today's date in the current culture's short format must
        ' show no message and exactly one row.
        list.txtBillId.Text = billId
        list.txtDate.Text = Date.Today.ToShortDateString()
        Ui.Run(Sub() list.btnSearch.PerformClick())
        Assert.Empty(Ui.Messages)
        Assert.Equal(billId, grid.Rows(0).Cells(0).Value.ToString())
        Assert.Equal(1, CType(grid.DataSource, DataTable).Rows.Count)

        ' Editing the grid cell is expected to write the new BarCode straight to BillData, with no
        ' save button.
        Ui.Run(Sub() grid.Rows(0).Cells("BarCode").Value = "B-77")
        Assert.Equal("B-77", DB.ReturnScaler("SELECT BarCode FROM BillData WHERE BillId = " & billId))
        ' btnEdit acts on the current cell's row, so the first row is selected before the bill
        ' report is opened.
        grid.CurrentCell = grid.Rows(0).Cells(0)
        Ui.Run(Sub() list.btnEdit.PerformClick())
        ' The report viewer is expected to expose its data as DataGridViews named after the
        ' report's tables; PropertyMaster holds the bill's fields.
        Dim report As DataGridView = Ui.OpenForm(Of frmBill)().CrystalReportViewer1.Controls.OfType(Of DataGridView)().First(Function(g) g.Name = "PropertyMaster")
        Assert.Equal(billId, report.Rows(0).Cells("BillId").Value.ToString())
        ' BillDate reaches the report as dd-MM-yyyy text, not as a date.
        Assert.Equal(Date.Today.ToString("dd-MM-yyyy"), report.Rows(0).Cells("BillDate").Value)

        Ui.Run(Sub() list.Button1.PerformClick())
        Assert.Equal({"Delete a Bill?", "Bill Deleted Successfully"}, Ui.Messages)
        Assert.Equal(0, Bills(id).Rows.Count)
        ' The deletion is logged in PropertyAction; Actiondate is text beginning with the
        ' dd-MM-yyyy date and a space, hence the LIKE pattern.
        Assert.True(DB.RecordExists("SELECT * FROM PropertyAction WHERE Action = 'BillDeleted' AND PropertyId = " & id & " AND Actiondate LIKE '" & Date.Today.ToString("dd-MM-yyyy") & " %'"))
        Ui.Run(Sub() list.btnRefresh.PerformClick())
        Assert.DoesNotContain(billId, CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("BillId").ToString()))
    End Sub

    <Fact>
    Public Sub UpdateTaxesWritesFinalTaxesForOnePropertyOrAll()
        Dim main As frmMain = TestData.MainForm()
        Dim first As Integer = TestData.AddProperty(main, "35", "3501")
        ' Two properties in different wards, 35 and 7, so the runs below can tell a single
        ' property, one ward and all wards apart.
        Dim second As Integer = TestData.AddProperty(main, "7", "3502")
        Ui.Run(Sub() main.UpdateTaxesToolStripMenuItem.PerformClick())
        Dim f As frmUpdateTaxes = Ui.OpenForm(Of frmUpdateTaxes)()

        f.txtPropertyId.Text = first.ToString()
        Ui.Run(Sub() f.Button1.PerformClick())
        Assert.True(DB.RecordExists("SELECT * FROM FinalTaxes WHERE PropertyId = " & first))
        Assert.False(DB.RecordExists("SELECT * FROM FinalTaxes WHERE PropertyId = " & second))

        ' A picked ward, with no property id, updates that ward alone.
        DB.ExecDB("DELETE FROM FinalTaxes WHERE PropertyId = " & first)
        f.txtPropertyId.Text = ""
        f.ComboBox1.SelectedItem = "7"
        Ui.Run(Sub() f.Button1.PerformClick())
        Assert.Equal({False, True}, {first, second}.Select(Function(p) DB.RecordExists("SELECT * FROM FinalTaxes WHERE PropertyId = " & p)))

        ' With neither a property id nor a ward, the run covers every property, and each one's
        ' TotalTax must match FinalGrossTax of Property_Master.
        f.ComboBox1.SelectedIndex = -1
        Ui.Run(Sub() f.Button1.PerformClick())
        Dim rows As DataTable = DB.ReturnDataTable("SELECT f.TotalTax, p.FinalGrossTax FROM FinalTaxes f JOIN Property_Master p ON p.PropertyID = f.PropertyId WHERE f.PropertyId IN (" & first & ", " & second & ")")
        Assert.Equal(2, rows.Rows.Count)
        Assert.All(rows.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(r("FinalGrossTax"), r("TotalTax")))

        ' A second run updates every figure of the row from afterobjection, the service tax too.
        DB.ExecDB("INSERT INTO afterobjection (PropertyId, RateableValue, PropertyTax, EducationCess, VEducationCess, ServiceTax, FireTax, TreeTax, SwachtaTax, GrossTax) VALUES (" & first & ", 1000, 100, 5, 5, 40, 2, 1, 0, 153)")
        f.txtPropertyId.Text = first.ToString()
        Ui.Run(Sub() f.Button1.PerformClick())
        Dim updated As DataRow = DB.ReturnDataTable("SELECT ServiceTax, TotalTax FROM FinalTaxes WHERE PropertyId = " & first).Rows(0)
        Assert.Equal({40D, 153D}, {CDec(updated("ServiceTax")), CDec(updated("TotalTax"))})
    End Sub
End Class

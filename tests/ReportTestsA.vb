''' <summary>
''' Report > Reports: Calculation Sheet, Prarup Yadi, 119 Notice, 150 Notice / Bill, TotalSummary,
''' 120 Notice and Notice-44 on properties, bills and objections entered through the forms. The
''' properties of TestData.AddProperty are zone 1, class A, built 2001 (115 a sq m, a shop twice
''' that), old RV 1000, one toilet, residential.
''' </summary>
<Collection("Database")>
Public Class ReportTestsA
    Implements IDisposable

    Private ReadOnly main As frmMain = TestData.MainForm()

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>Asserts the first row of a table in the report viewer; numbers without trailing zeros.</summary>
    Private Shared Sub Check(ByVal report As Form, ByVal table As String, ByVal columns As String, ByVal expected As String)
        Dim grid = CType(report.Controls.Find(table, True)(0), DataGridView)
        Assert.Equal(expected.Split("|"c), columns.Split(" "c).Select(Function(c) Convert.ToString(grid.Rows(0).Cells(c).Value)).Select(Function(v) If(IsNumeric(v), CDec(v).ToString("0.##"), Text.RegularExpressions.Regex.Replace(v, "\s+", " "))))
    End Sub

    Private Sub AddObjection(ByVal propertyId As Integer, ByVal by As String, ByVal hearingDate As String)
        Dim list = TestData.ListProperty(main, propertyId)
        Ui.Run(Sub() list.Button2.PerformClick(), onDialog:=Sub(d)
            Dim o = CType(d, Form1)
            o.txtApplicationBy.Text = by
            o.txtContactNo.Text = "9876"
            o.txtHearingDate.Text = hearingDate
            o.btnAddObjection.PerformClick()
        End Sub)
    End Sub

    ' 12 sq m: 12 x 115 = 1380 less 10% = 1242, between the old RV 1000 and 1.5 x 1000, so 1242 is
    ' taxed. Class A slab 300..3000: cess 4% = 49.68 -> 50, no service tax; fire 1.5% = 18.63 -> 19,
    ' tree 1% = 12.42 -> 12, 2.5% = 31.05 -> 31, 23% = 285.66 -> 286, a toilet 30: gross 428.
    Private ReadOnly oneFloor As (Integer, Integer, Decimal, Decimal)() = {(2, 83, 12D, 0D)}

    <Fact>
    Public Sub CalculationSheetShowsFloorValuationAndTaxes()
        TestData.AddProperty(main, "131", "131/1", floors:=oneFloor)
        Dim sheet = TestData.OpenReport(Of PropertyViewer)(main, "Calculation Sheet", "131")
        Check(sheet, "PropertyFloor", "ValuationRateSqMt Value MaintenanceExpanse TaxableValue", "115|1380|138|1242")
        Check(sheet, "PropertyMaster", "FinalTaxableValue FinalNetTax FinalEduCess FinalServiceTax FinalVEduCess FinalFireTax FinalTreeTax FinalGhanKachra FinalGrossTax", "1242|286|50|0|31|19|12|30|428")
        ' Old scheme: 1000 + 30% = 1300, 23% = 299, residential cess 4% = 52, fire 2% of 299, tree 1%.
        Check(sheet, "OldPropertyTax", "TaxablePropertyValue NettTax EducationCess FireTax TreeTax GrossTax", "1300|299|52|5.98|13|369.98")
    End Sub

    <Fact>
    Public Sub PrarupYadiComputesAndStoresTheFinalTaxes()
        ' A 2 sq m shop adds 2 x 230 less 10% = 414: 1656 is above 1.5 x 1000, so 1500 is taxed, on
        ' the B slab for the shop: cess 8% = 120, 2% = 30; fire 22.5 -> 22, tree 15, 2.5% 37.5 -> 38,
        ' 23% = 345, toilet 30: 600; the notice adds the residential charge 180 of a 2021 period.
        Dim id = TestData.AddProperty(main, "132", "132/1", floors:={(2, 83, 12D, 0D), (3, 84, 2D, 0D)})
        Dim yadi = TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "132")
        Check(yadi, "PropertyMaster", "FinalTaxableValue FinalNetTax FinalEduCess FinalServiceTax OldPropertyTax FinalFireTax FinalTreeTax FinalGhanKachra ResGross FinalGrossTax", "1500|345|120|30|38|22|15|30|180|780")
        Check(yadi, "FloorDetails", "OuterArea1 OuterArea2 OuterArea3", "12|2|-")
        Dim stored = DB.ReturnDataTable("SELECT FinalTaxableValue, FinalPropertyTax, FinalEducationCess, FinalVEducationCess, FinalServiceTax, FinalSwachtaTax, FinalGrossTax FROM Property_Master WHERE PropertyID = " & id).Rows(0)
        Assert.Equal("1500|345|120|38|30|30|600".Split("|"c), stored.ItemArray.Select(Function(v) CDec(v).ToString("0.##")))

        ' An education cess rebate of 50% (as Add Rebate stores it) comes off that cess, and a
        ' property of seven floors after it, which no slab takes, gets no cess or service tax of 132/1.
        DB.ExecDB("Update Property_Master Set RebEducationCess = 50 Where PropertyID = " & id)
        Dim tall = TestData.AddProperty(main, "132", "132/2", floors:=Enumerable.Range(1, 7).Select(Function(n) (n, 83, 1D, 0D)).ToArray())
        TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "132")
        Dim cesses = Function(p As Integer) TestData.Rows("SELECT FinalEducationCess, FinalServiceTax FROM Property_Master WHERE PropertyID = " & p)(0).ItemArray.Select(Function(v) CDec(v).ToString("0.##"))
        Assert.Equal({"60", "30"}, cesses(id))
        Assert.Equal({"0", "0"}, cesses(tall))
    End Sub

    <Fact>
    Public Sub Notice119ShowsTheStoredTaxesByFormNumber()
        TestData.AddProperty(main, "133", "133/1", floors:=oneFloor)
        TestData.AddProperty(main, "133", "133/2", floors:={(2, 83, 13D, 0D)})
        TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "133")
        Dim notice = TestData.OpenReport(Of frmSuchnaNotice)(main, "119 Notice", "133", "133/1", "133/1", "FormNumber")
        Assert.Equal(1, CType(notice.Controls.Find("PropertyMaster", True)(0), DataGridView).Rows.Count)
        Check(notice, "PropertyMaster", "FinalTaxableValue FinalNetTax FinalEduCess FinalVEduCess FinalFireTax FinalTreeTax FinalGhanKachra FinalGrossTax", "1242|286|50|31|19|12|30|428")
    End Sub

    <Fact>
    Public Sub BillShowsTheBillOfTheSessionWithItsArrears()
        ' The 2020-2021 bill: 286, 50, 31 (the 2.5% part), fire 19, tree 12,
        ' 30 and the 180 charge = 608, unpaid, so the 2021-2022 bill is twice that: 1216.
        TestData.AddProperty(main, "14", "14/1", floors:=oneFloor)
        TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "14")
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "14", "2020-2021")
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "14", "2021-2022")
        Dim bill = TestData.OpenReport(Of frmBill)(main, "150 Notice / Bill", "14")
        Check(bill, "PropertyMaster", "GrandPropertyTax GrandEducationTax GrandVEducationTax GrandFireTax GrandTreeTax GrandSwachhtaTax GrandGhankachraTax GrandTotalTax", "572|100|62|38|24|60|360|1216")
        Check(bill, "PropertyMaster", "ThakbakiPropertyTax ThakbakiEducationTax ThakbakiVEducationTax ThakbakiFireTax ThakbakiTreeTax ThakbakiSwachhtaTax ThakbakiGhankachraTax ThakbakiTotalTax", "286|50|31|19|12|30|180|608")
        Check(bill, "PropertyMaster", "InWords BillDate", "Rupees One Thousand Two Hundreds Sixteen Only|" & Date.Today.ToString("dd-MM-yyyy"))
    End Sub

    <Fact>
    Public Sub TotalSummarySumsTheWard()
        ' 428 (1242: 286, 50, 31, 19, 12, 30) and 600 (1500: 345, 120, 38, service 30, 22, 15, 30);
        ' the bills of the period hold the same, so there are no arrears. 15/3, added after billing,
        ' has no bill: its 428 stands against none, as arrears of -428.
        TestData.AddProperty(main, "15", "15/1", floors:=oneFloor)
        TestData.AddProperty(main, "15", "15/2", floors:={(2, 83, 12D, 0D), (3, 84, 2D, 0D)})
        TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "15")
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "15", "2021-2022")
        TestData.AddProperty(main, "15", "15/3", floors:=oneFloor)
        TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "15")
        Dim summary = TestData.OpenReport(Of TotalSummary)(main, "TotalSummary", "15")
        Check(summary, "PropertyMaster", "FinalTaxableValue ThakbakiPropertyTax ThakbakiEducationTax ThakbakiVEducationTax ThakbakiServiceTax ThakbakiFireTax ThakbakiTreeTax ThakbakiSwachhtaTax ThakbakiTotalTax", "3984|917|220|100|30|60|39|90|1456")
        Check(summary, "PropertyMaster", "GrandPropertyTax GrandEducationTax GrandTotalTax FinalGrossTax ResiProperty CommProperty OtherProperty", "-286|-50|-428|1028|3|1|0")
        ' A church (usage 104) counts among the other properties alone.
        TestData.AddProperty(main, "15", "15/4", floors:={(2, 104, 10D, 0D)})
        Check(TestData.OpenReport(Of TotalSummary)(main, "TotalSummary", "15"), "PropertyMaster", "ResiProperty CommProperty OtherProperty", "3|1|1")
    End Sub

    <Fact>
    Public Sub Notice120ShowsTheObjectionByItsId()
        AddObjection(TestData.AddProperty(main, "161", "161/1", floors:=oneFloor), "Objector A", "15-06-2021")
        Dim id = DB.ReturnScaler("SELECT MAX(ObjectionId) FROM Objection").ToString()
        Dim notice = TestData.OpenReport(Of frm120Notice)(main, "120 Notice", "161", id, id, "ObjectionId")
        Check(notice, "PropertyMaster", "ObjectionId NewPropertyNumber ApplicationBy ContactNo HearingDate", id & "|161/1|Objector A|9876|15-06-2021")
    End Sub

    <Fact>
    Public Sub Notice44ShowsTheHearingAndTheFinalTaxes()
        TestData.AddProperty(main, "162", "162/1", floors:=oneFloor)
        Dim id = TestData.AddProperty(main, "162", "162/2", floors:=oneFloor)
        TestData.OpenReport(Of frmDemandNotice)(main, "Prarup Yadi", "162")
        AddObjection(id, "Objector B", "16-06-2021")
        Dim notice = TestData.OpenReport(Of frmRule44)(main, "Notice-44", "162")
        Check(notice, "PropertyMaster", "NewPropertyNumber ApplicationBy HearingDate FinalTaxableValue FinalGrossTax", "162/2|Objector B|16-06-2021|1242|428")
    End Sub

    <Fact>
    Public Sub EmptyBoxAndWardWithoutPropertyAreTold()
        TestData.OpenReport(Of frmReportFilter)(main, "Calculation Sheet", "")
        Assert.Equal({"Fill the box to print the report"}, Ui.Messages)
        Assert.Null(TestData.OpenReport(Of PropertyViewer)(main, "Calculation Sheet", "139"))
        Assert.Equal({"No such zone is found against the property"}, Ui.Messages)
    End Sub
End Class

''' <summary>
''' Report > Reports (frmReportFilter) jobs 29 to 34: each report picked as a user picks it, by ward
''' or by number, and read from the report viewer's grids.
''' </summary>
<Collection("Database")>
Public Class ReportTestsB
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>
    ''' Opens Report > Reports, picks the report of ComboBox1 index and the ward, then prints by ward, or
    ''' by number when fromNo is given; returns the report form of type T that opened.
    ''' </summary>
    Private Shared Function Report(Of T As Form)(ByVal main As frmMain, ByVal index As Integer, ByVal ward As String, Optional ByVal fromNo As String = Nothing, Optional ByVal toNo As String = "", Optional ByVal type As String = "PropertyId") As T
        Ui.Run(Sub() main.ReportsToolStripMenuItem.PerformClick())
        Dim f As frmReportFilter = Ui.OpenForm(Of frmReportFilter)()
        f.ComboBox1.SelectedIndex = index
        f.txtWardNo.Text = ward
        If fromNo Is Nothing Then
            Ui.Run(Sub() f.btnViewReportByWard.PerformClick())
        Else
            f.txtFormNo.Text = fromNo : f.txtForm2.Text = toNo : f.cmbReportType.SelectedItem = type
            Ui.Run(Sub() f.btnViewReportByFormNo.PerformClick())
        End If
        Return Ui.OpenForm(Of T)()
    End Function

    ''' <summary>The rows of the viewer's grid that shows the report's table.</summary>
    Private Shared Function Rows(ByVal report As Form, ByVal table As String) As DataGridViewRow()
        Return DirectCast(report.Controls.Find(table, True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow)().ToArray()
    End Function

    Private Shared Function Figures(ByVal row As DataGridViewRow, ParamArray columns() As String) As Decimal()
        Return columns.Select(Function(c) CDec(row.Cells(c).Value)).ToArray()
    End Function

    <Fact>
    Public Sub AssessmentNakalByWardComputesAndStoresTheTaxes()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "B81", "B81/1", floors:={(2, 83, 12D, 0D)})
        Report(Of frmAssessmentNakal)(main, 10, "")
        Assert.Equal({"Fill the box to print the report"}, Ui.Messages)
        Report(Of frmAssessmentNakal)(main, 10, "B8X")
        Assert.Equal({"No such zone is found against the property"}, Ui.Messages)

        ' 12 sq m of class A built 2001 in zone 1: 12 x 115 = 1380, less 10% = 1242, which lies
        ' between the old value 1000 and 1.5 x 1000, so it stands. On 1242: general 23% = 286,
        ' residential slab 4% = 50, 2.5% = 31, fire 1.5% = 19, tree 1% = 12, one toilet 30, and the
        ' flat residential charge 180 from 2021 on.
        Dim r = Rows(Report(Of frmAssessmentNakal)(main, 10, "B81"), "PropertyMaster").Single()
        Assert.Equal({1380D, 138D, 1242D, 1242D, 1500D}, Figures(r, "FloorTotalValuation", "MaintenanceExpanse", "TaxablePropertyValue", "FinalTaxableValue", "ThreeTimesRatableValue"))
        Assert.Equal({286D, 50D, 31D, 0D, 19D, 12D, 30D, 180D, 608D}, Figures(r, "FinalNetTax", "FinalEduCess", "OldPropertyTax", "FinalServiceTax", "FinalFireTax", "FinalTreeTax", "FinalGhanKachra", "GrandGhankachraTax", "FinalGrossTax"))
        Assert.Equal({"Y", "Residential", " "}, {r.Cells("Legal").Value, r.Cells("UsageType").Value, r.Cells("HearingText").Value})
        ' Stored without the flat charge; the floor keeps its own figures.
        Dim pm = DB.ReturnDataTable("SELECT FinalTaxableValue, FinalPropertyTax, FinalGrossTax FROM Property_Master WHERE PropertyID = " & id).Rows(0)
        Assert.Equal({1242D, 286D, 428D}, pm.ItemArray.Select(Function(v) CDec(v)))
        Dim fl = DB.ReturnDataTable("SELECT Rate, AnnualLettingValue, Depreciation, RatableValue FROM Property_Floor WHERE PropertyID = " & id).Rows(0)
        Assert.Equal({115D, 1380D, 138D, 1242D}, fl.ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub CollectionRegisterByPropertyIdRangeAddsTheFlatChargeToTheStoredTaxes()
        Dim main = TestData.MainForm()
        Dim a = TestData.AddProperty(main, "B82", "B82/1", floors:={(2, 83, 12D, 0D)})
        Dim b = TestData.AddProperty(main, "B82", "B82/2", owner:="Sita   Devi", floors:={(2, 83, 12D, 0D)})
        TestData.AddProperty(main, "B82", "B82/3")
        Report(Of frmAssessmentNakal)(main, 10, "B82")

        Dim reg = Rows(Report(Of frmCollectionRegister)(main, 8, "B82", a.ToString(), b.ToString()), "PropertyMaster")
        Assert.Equal({"B82/1", "B82/2"}, reg.Select(Function(r) r.Cells("NewPropertyNumber").Value))
        Assert.Equal("Sita Devi", reg(1).Cells("OwnerName").Value)
        ' The stored taxes (see the AssessmentNakal test) and the stored gross 428 plus the flat
        ' residential charge 180.
        Assert.Equal({286D, 50D, 31D, 19D, 12D, 30D, 180D, 608D}, Figures(reg(1), "FinalNetTax", "FinalEduCess", "OldPropertyTax", "FinalFireTax", "FinalTreeTax", "FinalGhanKachra", "OldTaxableValue", "FinalGrossTax"))
    End Sub
End Class

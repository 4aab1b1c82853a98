''' <summary>
''' Checks the tax arithmetic of mdlGlobal directly, without opening any forms. Each theory fixes
''' one input set and checks the results that follow from it. The depreciation and valuation-rate
''' lookups come first, then the calculators that combine them with the service-tax and
''' education-cess slabs. All the property-tax cases use the same 50 sq mt, class A, zone 1, 2014
''' property.
''' </summary>
Public Class mdlGlobalTests
    ' Depreciation ages come from the clock year; each case is one bracket of the rule.
    <Theory>
    <InlineData("C", 3, 0)>
    <InlineData("A", 30, 15)>
    <InlineData("C", 10, 10)>
    <InlineData("C", 90, 60)>
    <InlineData("D", 21, 40)>
    <InlineData("E", 41, 60)>
    <InlineData("C", 0, 0)>
    Public Sub DepreciationFollowsClassAndAge(ByVal cls As String, ByVal age As Integer, ByVal expected As Integer)
        ' The age becomes a construction year by subtracting from the current year, so each case
        ' stays in its bracket whenever the tests run.
        Assert.Equal(CDec(expected), mdlGlobal.GetDepreciation(cls, Now.Year - age))
    End Sub

    ' Valuation ages are counted from 2017.
    <Theory>
    <InlineData("A", 1, "2014", 130)>
    <InlineData("A", 3, "2012", 80)>
    <InlineData("B", 5, "1930", 17)>
    <InlineData("C", 3, "1997", 45)>
    <InlineData("D", 2, "1947", 15)>
    <InlineData("OpenLand", 1, "1900", 8.5)>
    <InlineData("A", 6, "2014", 0)>
    <InlineData("A", 1, "2020", 0)>
    Public Sub ValuationRateComesFromTable(ByVal cls As String, ByVal zone As Integer, ByVal year As String, ByVal expected As Double)
        Assert.Equal(CDec(expected), mdlGlobal.GetValuationRateInSqMt(cls, 1, year, zone))
    End Sub

    <Fact>
    Public Sub ValuationRateInSqFtConvertsFromSqMt()
        ' The expected value is the 130 per sq mt rate for the same inputs above, divided by about
        ' 10.764 sq ft per sq mt. It is compared to three decimal places.
        Assert.Equal(12.077D, mdlGlobal.GetValuationRateInSqFt("A", 1, "2014", 1), 3)
    End Sub

    ''' <summary>
    ''' In the first row, nett is 23% of 140400 (32292), service 3%, fire 0.46% (645.84), tree 1%
    ''' and cess 12%. Their sum, 55401.84, is expected rounded to 55402. A rent of 5000 lowers the
    ''' type 1 taxable value from 70200 to 54000.
    ''' </summary>
    <Theory>
    <InlineData(84, 0, 140400, 32292, 4212, 645.84, 1404, 16848, 55402)>
    <InlineData(1, 0, 70200, 16146, 0, 322.92, 702, 4212, 21383)>
    <InlineData(1, 5000, 54000, 12420, 0, 248.4, 540, 3240, 16448)>
    <InlineData(85, 0, 0, 0, 0, 0, 0, 0, 0)>
    Public Sub PropertyTaxOfFiftySqMtClassAZoneOne(ByVal type As Short, ByVal rent As Integer, ByVal taxable As Double, ByVal nett As Double,
                                                   ByVal service As Double, ByVal fire As Double, ByVal tree As Double, ByVal cess As Double, ByVal gross As Double)
        Dim t = mdlGlobal.CalculatePropertyTax(type, "A", 2014, 50, 1, FloorListViewItem.EOccupantType.Self, rent, 0)
        Assert.Equal({CDec(taxable), CDec(nett), CDec(service), CDec(fire), CDec(tree), CDec(cess), CDec(gross)},
                     {t.TaxablePropertyValue, t.NettTax, t.ServiceTax, t.FireTax, t.TreeTax, t.EducationCess, t.GrossTax})
    End Sub

    <Theory>
    <InlineData(83, "Normal", 5850, 0, 292, 292)>
    <InlineData(84, "Normal", 11700, 351, 1404, 1755)>
    <InlineData(90, "Normal", 6500, 0, 390, 390)>
    <InlineData(84, "Wadhiv", 11700, 351, 1404, 1755)>
    <InlineData(84, "Other", 0, 0, 0, 0)>
    Public Sub ExtensionTaxUsesSlabs(ByVal type As Short, ByVal wadhiv As String, ByVal taxable As Integer, ByVal service As Integer, ByVal cess As Integer, ByVal gross As Integer)
        Dim t = mdlGlobal.CalculatePropertyTaxExtension(type, "A", 2014, 50, 1, FloorListViewItem.EOccupantType.Self, 0, 0, wadhiv)
        ' The arrays are compared element by element, so each expected value lines up with the
        ' field in the same position.
        Assert.Equal(New Decimal() {taxable, service, cess, gross}, {t.TaxablePropertyValue, t.ServiceTax, t.EducationCess, t.GrossTax})
        ' The old-area and wadhiv fields are checked only for the option that sets them.
        If wadhiv = "Normal" Then Assert.Equal(CDec(taxable), t.OldAreaRV)
        If wadhiv = "Wadhiv" Then Assert.Equal({"50", CStr(taxable)}, {CStr(t.WadhivArea), t.ExtensionRatableValue})
    End Sub

    ''' <summary>
    ''' Taxable is 90% of area times rate (100 × 20 × 0.9 = 1800), with cess at 4% and gross at 28%.
    ''' Zone 4 has no rate and gives zeros.
    ''' </summary>
    <Theory>
    <InlineData(1, 20, 1800, 72, 504)>
    <InlineData(2, 18, 1620, 64.8, 454)>
    <InlineData(3, 15, 1350, 54, 378)>
    <InlineData(4, 0, 0, 0, 0)>
    Public Sub OpenPlotTaxOfHundredSqMt(ByVal zone As Integer, ByVal rate As Integer, ByVal taxable As Integer, ByVal cess As Double, ByVal gross As Integer)
        Dim t = mdlGlobal.CalculatOpenPlotPropertyTax(zone, 100)
        Assert.Equal({CDec(rate), CDec(taxable), CDec(cess), CDec(gross)}, {t.ValuationRateSqMt, t.TaxablePropertyValue, t.EducationCess, t.GrossTax})
    End Sub

    ''' <summary>
    ''' Each row sits in its own slab: 1% up to 150, then 1.5%, 2%, 2.5% and 3% above 6000 (6001 ×
    ''' 0.03 = 180.03).
    ''' </summary>
    <Theory>
    <InlineData(1, 150, 1.5)>
    <InlineData(1, 300, 4.5)>
    <InlineData(1, 3000, 60)>
    <InlineData(1, 6000, 150)>
    <InlineData(1, 6001, 180.03)>
    <InlineData(83, 1000, 0)>
    Public Sub ServiceTaxBySlab(ByVal type As Short, ByVal value As Integer, ByVal expected As Double)
        Assert.Equal(CDec(expected), mdlGlobal.GetServiceTax(type, value))
    End Sub

    ''' <summary>
    ''' Type 1 pays 4% to 12% by slab, type 83 half of that (2% to 6%), and type 85 nothing.
    ''' </summary>
    <Theory>
    <InlineData(1, 150, 6)>
    <InlineData(1, 300, 18)>
    <InlineData(1, 2000, 160)>
    <InlineData(1, 6000, 600)>
    <InlineData(1, 6001, 720.12)>
    <InlineData(83, 150, 3)>
    <InlineData(83, 300, 9)>
    <InlineData(83, 2000, 80)>
    <InlineData(83, 6000, 300)>
    <InlineData(83, 10000, 600)>
    <InlineData(85, 2000, 0)>
    Public Sub EducationCessBySlabAndType(ByVal type As Short, ByVal value As Integer, ByVal expected As Double)
        Assert.Equal(CDec(expected), mdlGlobal.GetEducationalCess(type, value))
    End Sub
End Class

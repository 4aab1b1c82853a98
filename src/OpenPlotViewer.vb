' Builds an open-plot property tax report when the form loads. It selects open-plot properties
' either by form number or by ward, then prices each one two ways: the current tax from
' CalculatOpenPlotPropertyTax on zone and land area, and the old tax derived from the stored
' ratable value. The results go into three typed tables that share PropertyID. Those tables are
' bound in one DataSet to the report that CrystalReportViewer1 shows. Callers set FormNumber or
' WardNo before the form loads, and closing the form hands the viewer to ReleaseReport.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class OpenPlotViewer

    ''' <summary>
    ''' Checked first on load; WardNo is used only when this is empty.
    ''' </summary>
    Public FormNumber As String
    Public WardNo As String

    Private Sub OpenPlotViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim report As New rptOpenPlot
        Dim dtMaster As New ReportData.PropertyMasterDataTable
        Dim dtOld As New ReportData.OldPropertyTaxDataTable
        Dim dtFloor As New ReportData.PropertyFloorDataTable
        Dim dtRes As System.Data.DataTable
        Dim dr As System.Data.DataRow

        Dim itemFloor As FloorListViewItem = New FloorListViewItem
        Dim ds As New System.Data.DataSet("ReportData")
        Dim strbld As String
        Dim propertyID As String
        Dim zoneNumber As Decimal
        Dim wardNumber As String
        Dim newPropertyNumber As String
        Dim oldPropertyNumber As String
        Dim oldRatableValue, oldPropertyTax As Decimal
        Dim oldCarpetArea As Decimal
        Dim ownerName, tenantName As String
        Dim openLandArea As Decimal
        Dim ptCalc As PropertyTaxInfo

        Dim ptCalcOld As PropertyTaxInfo

        Dim k As Integer

        ' VB compares Nothing equal to "", so an unset FormNumber also falls through to the ward
        ' query.
        If (FormNumber <> "") Then
            strbld = "SELECT PropertyID,ZoneNumber,WardNumber,NewPropertyNumber,OldPropertyNumber,OldTaxableValue As OldRatableValue,OldPropertyTax,OldCarpetArea,OwnerName,TenantName,OpenLandArea "
            ' Doubling single quotes keeps the value inside the SQL string literal; the ward
            ' branch does the same.
            strbld &= " FROM Property_Master where FormNumber='" & Replace(FormNumber, "'", "''") & "' AND PropertyType='Open Plot'"
            dtRes = DB.ReturnDataTable(strbld)
        Else
            strbld = "SELECT PropertyID,ZoneNumber,WardNumber,NewPropertyNumber,OldPropertyNumber,OldTaxableValue As OldRatableValue,OldPropertyTax,OldCarpetArea,OwnerName,TenantName,OpenLandArea "
            strbld &= " FROM Property_Master where WardNumber='" & Replace(WardNo, "'", "''") & "' AND PropertyType='Open Plot'"
            dtRes = DB.ReturnDataTable(strbld)
        End If

        ' Each property adds exactly one row to each of the three tables, linked by PropertyID. An
        ' empty result leaves all three tables empty.
        For k = 0 To dtRes.Rows.Count - 1
            propertyID = dtRes.Rows(k)("PropertyID").ToString
            ' Convert.ToDecimal throws on a DBNull column, so a property with a null numeric field
            ' stops the whole load.
            zoneNumber = Convert.ToDecimal(dtRes.Rows(k)("ZoneNumber"))
            wardNumber = dtRes.Rows(k)("WardNumber").ToString
            newPropertyNumber = dtRes.Rows(k)("NewPropertyNumber").ToString
            oldPropertyNumber = dtRes.Rows(k)("OldPropertyNumber").ToString
            oldRatableValue = Convert.ToDecimal(dtRes.Rows(k)("OldRatableValue"))
            oldPropertyTax = Convert.ToDecimal(dtRes.Rows(k)("OldPropertyTax"))
            oldCarpetArea = Convert.ToDecimal(dtRes.Rows(k)("OldCarpetArea"))
            ownerName = dtRes.Rows(k)("OwnerName").ToString
            tenantName = dtRes.Rows(k)("TenantName").ToString
            ' Converts through the string form, so a null land area becomes "" and CDec throws on
            ' it.
            openLandArea = CDec(dtRes.Rows(k)("OpenLandArea").ToString)

            ptCalc = New PropertyTaxInfo
            ptCalc = CalculatOpenPlotPropertyTax(zoneNumber, openLandArea)

            dr = dtMaster.NewRow
            dr("PropertyID") = propertyID
            dr("ZoneNo") = zoneNumber
            dr("WardNo") = wardNumber
            dr("NewPropertyNumber") = newPropertyNumber
            dr("OldPropertyNumber") = oldPropertyNumber
            dr("OldRatableValue") = oldRatableValue
            dr("OldPropertyTax") = oldPropertyTax
            dr("OldArea") = oldCarpetArea
            dr("OwnerName") = ownerName
            dr("TenantName") = tenantName
            dr("TaxablePropertyValue") = ptCalc.TaxablePropertyValue
            dr("NettTax") = ptCalc.NettTax
            dr("EducationCess") = ptCalc.EducationCess
            dr("ServiceTax") = ptCalc.ServiceTax
            dr("FireTax") = ptCalc.FireTax
            dr("TreeTax") = ptCalc.TreeTax
            dr("GrossTax") = ptCalc.GrossTax
            dtMaster.Rows.Add(dr)

            ' The open plot's land is reported as a single floor-style row, filled from the
            ' figures ptCalc returned.
            dr = dtFloor.NewRow
            dr("PropertyID") = propertyID
            dr("CarpetAreaSqFt") = ptCalc.CarpetAreaSqFt
            dr("CarpetAreaSqMt") = ptCalc.CarpetAreaSqMt
            dr("ValuationRateSqFt") = ptCalc.ValuationRateSqFt
            dr("ValuationRateSqMt") = ptCalc.ValuationRateSqMt
            dr("Value") = ptCalc.PropertyValue
            dr("MaintenanceExpanse") = ptCalc.MaintenanceExpanse
            dr("TaxableValue") = ptCalc.TaxablePropertyValue
            dtFloor.Rows.Add(dr)

            'Old Property Calculation
            ptCalcOld = New PropertyTaxInfo
            ' The old taxable value is the ratable value plus 30 percent; for example, 1000 gives
            ' 1300.
            ptCalcOld.TaxablePropertyValue = oldRatableValue + (oldRatableValue * 0.3)
            ' A zero ratable value zeroes every component rather than running the rate formulas on
            ' zero.
            If (oldRatableValue = 0) Then
                ptCalcOld.NettTax = 0
                ptCalcOld.ServiceTax = 0
                ptCalcOld.FireTax = 0
                ptCalcOld.TreeTax = 0
                ptCalcOld.EducationCess = 0
                ptCalcOld.GrossTax = 0
            Else
                ptCalcOld.NettTax = ptCalcOld.TaxablePropertyValue * (TAX_RATE / 100)
                ptCalcOld.ServiceTax = 0
                ' Fire tax is a percentage of the net tax, while tree tax below is a percentage of
                ' the taxable value; with 1300 taxable, tree tax is 1300 * TREE_TAX_RATE / 100.
                ptCalcOld.FireTax = ptCalcOld.NettTax * (FIRE_TAX_RATE / 100)
                ptCalcOld.TreeTax = ptCalcOld.TaxablePropertyValue * (TREE_TAX_RATE / 100)
                ' The cess comes from GetEducationalCess, given the fixed argument 83 and the
                ' taxable value.
                ptCalcOld.EducationCess = GetEducationalCess(83, ptCalcOld.TaxablePropertyValue)
                ' Gross is the sum of all five parts, and service tax is always 0 on this old-tax
                ' path.
                ptCalcOld.GrossTax = ptCalcOld.NettTax + ptCalcOld.ServiceTax + ptCalcOld.FireTax + ptCalcOld.TreeTax + ptCalcOld.EducationCess
            End If

            dr = dtOld.NewRow
            dr("PropertyID") = propertyID
            dr("TaxablePropertyValue") = ptCalcOld.TaxablePropertyValue
            dr("NettTax") = ptCalcOld.NettTax
            dr("EducationCess") = ptCalcOld.EducationCess
            dr("ServiceTax") = ptCalcOld.ServiceTax
            dr("FireTax") = ptCalcOld.FireTax
            dr("TreeTax") = ptCalcOld.TreeTax
            dr("GrossTax") = ptCalcOld.GrossTax

            dtOld.Rows.Add(dr)
        Next

        ds.Tables.Add(dtOld)
        ds.Tables.Add(dtMaster)
        ds.Tables.Add(dtFloor)
       
        ' The three Add calls above make the count 3, so the report is bound even when no
        ' properties matched.
        If (ds.Tables.Count > 0) Then
            report.SetDataSource(ds)
            CrystalReportViewer1.ReportSource = report
        End If
    End Sub

    Private Sub OpenPlotViewer_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Passes the viewer to ReleaseReport so the report loaded in OpenPlotViewer_Load is dealt
        ' with when the form closes.
        ReleaseReport(CrystalReportViewer1)
    End Sub
End Class

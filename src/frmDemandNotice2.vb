' Builds and shows a demand-notice report, either for one property or for every property in a
' prabhag, depending on which public field the caller sets before the form loads. The Load handler
' reads the matching Property_Master rows. For each property it adds up the per-floor results of
' CalculatePropertyTax, or for an open plot takes a single CalculatOpenPlotPropertyTax result, and
' writes the totals to a PropertyMaster row. It also derives an OldPropertyTax row from the old
' ratable value. Both typed tables go into one DataSet that feeds rptDemandNotice2 in the Crystal
' Reports viewer, and the viewer's report is released when the form closes.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmDemandNotice2
    ''' <summary>
    ''' Must be set before the form is shown. A non-empty FormNumber takes precedence over
    ''' PrabhagNo.
    ''' </summary>
    Public FormNumber As String ''This will be available when called from Individual Property Add.
    ''' <summary>
    ''' Used only when FormNumber is empty or Nothing, since VB treats Nothing as equal to "".
    ''' </summary>
    Public PrabhagNo As String ''This will be available when called from Individual Property Print (whole prabhag)
    Private Sub frmDemandNotice2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim qry As String

        Dim row As DataRow
        Dim i As Integer

        Dim strFloorList() As String
        Dim strUsageList() As String
        Dim strConsYearList() As String
        Try
            Dim rpt As New rptDemandNotice2
            Dim PropertyTable As New ReportData.PropertyMasterDataTable
            Dim taxTable As New ReportData.OldPropertyTaxDataTable
            Dim floorItem As New FloorListViewItem
            Dim ds As New System.Data.DataSet("ReportData")
            Dim tbl As DataTable
            ' Selects one property by FormNumber, or else every property of the prabhag ordered by
            ' FormNumber. Single quotes are doubled so a value such as O'Neil stays inside the SQL
            ' literal.
            If FormNumber <> "" Then
                qry = "SELECT PropertyID,ZoneNumber,PrabhagNo,NewPropertyNumber,OldPropertyNumber,OldTaxableValue As OldRatableValue,Address,OldPropertyTax,OldCarpetArea,OwnerName,TenantName, OpenLandArea, PropertyType"
                qry = qry & " FROM Property_Master where FormNumber='" & Replace(FormNumber, "'", "''") & "' "
                tbl = ReturnDataTable(qry)
            Else
                qry = "SELECT PropertyID,ZoneNumber,PrabhagNo,NewPropertyNumber,OldPropertyNumber,OldTaxableValue As OldRatableValue,Address,OldPropertyTax,OldCarpetArea,OwnerName,TenantName, OpenLandArea,PropertyType"
                qry = qry & " FROM Property_Master where PrabhagNo='" & Replace(PrabhagNo, "'", "''") & "' ORDER BY FormNumber ASC"
                tbl = ReturnDataTable(qry)
            End If

            Dim PropertyType As String
            Dim OpenLandArea As Decimal
            Dim OpenLandAreaSqMt As Decimal

            For i = 0 To tbl.Rows.Count - 1

                PropertyType = tbl.Rows(i)("PropertyType").ToString
                ' A NULL OpenLandArea becomes 0. IIf evaluates both branches, but only the chosen
                ' value is converted.
                OpenLandArea = Convert.ToDecimal(IIf(IsDBNull(tbl.Rows(i)("OpenLandArea")), 0, tbl.Rows(i)("OpenLandArea")))
                ' Scales the open land area by 0.0929 for the OpenLandAreaSqMt column, e.g. 1000
                ' gives 92.9.
                OpenLandAreaSqMt = OpenLandArea * 0.0929

                Dim PropertyID As String = tbl.Rows(i)("PropertyID").ToString
                Dim zoneNo As Decimal = Convert.ToDecimal(tbl.Rows(i)("ZoneNumber"))
                Dim wardNo As String = tbl.Rows(i)("PrabhagNo").ToString
                Dim OldRatableValue As Decimal = Convert.ToDecimal(tbl.Rows(i)("OldRatableValue"))
                Dim NewPropertyNo As String = tbl.Rows(i)("NewPropertyNumber").ToString
                Dim OwnerName As String = tbl.Rows(i)("OwnerName").ToString
                Dim TenantName As String = tbl.Rows(i)("TenantName").ToString
                Dim OldPropertyTax As Decimal = Convert.ToDecimal(tbl.Rows(i)("OldPropertyTax"))
                ' Loads every floor row of the current property. Only non-open-plot properties
                ' read them below.
                qry = "SELECT * FROM Property_Floor where PropertyID=" & PropertyID
                Dim floorTable As DataTable = ReturnDataTable(qry)
                Dim floorCount As Integer = 0
                Dim OuterArea As Integer = 0
                Dim UsageType As Integer = 0
                Dim ConstructionType As Integer = 0
                Dim FloorNumber As Integer = 0
                Dim ConstrYear As Integer = 0
                Dim OccupantType As Short = 0
                Dim RentAmount As Decimal = 0
                ' These totals are reset for each property. Because most are Integer, each running
                ' sum is rounded to a whole number whenever a fractional tax amount is added.
                Dim TotalCarpetAreaSqFt As Integer = 0
                Dim TotalCarpetAreaSqMt As Integer = 0
                Dim TotalDepriciation As Integer = 0
                Dim TotalEducationCess As Integer = 0
                Dim TotalFireTax As Integer = 0
                Dim TotalGrossTax As Integer = 0
                Dim TotalMaintenanceExpanse As Integer = 0
                Dim TotalNettTax As Integer = 0
                Dim TotalPropertyValue As Integer = 0
                Dim TotalServiceTax As Integer = 0
                Dim TotalTaxablePropertyValue As Integer = 0
                Dim TotalTreeTax As Integer = 0
                Dim TotalValuationRateSqFt As Integer = 0
                Dim TotalValuationRateSqMt As Decimal = 0
                Dim totalValuationNonRented As Integer = 0
                Dim TotalRent As Integer = 0

                Dim propertyTax As PropertyTaxInfo
                ' Sizes the three name lists to the floor count. With no floors, ReDim to -1 gives
                ' empty arrays, so the joined columns become "".
                ReDim strFloorList(floorTable.Rows.Count - 1)
                ReDim strUsageList(floorTable.Rows.Count - 1) 'for changes in 2.0 version
                ReDim strConsYearList(floorTable.Rows.Count - 1)
                If PropertyType <> "Open Plot" Then
                    For Each floorRow As DataRow In floorTable.Rows
                        OuterArea = floorRow.Item("OuterArea")
                        UsageType = Convert.ToDecimal(floorRow.Item("UsageType"))
                        ConstructionType = Convert.ToDecimal(floorRow.Item("ConstructionType"))
                        FloorNumber = Convert.ToDecimal(floorRow.Item("FloorNumber"))
                        floorItem.FloorNumber = CShort(FloorNumber)
                        ConstrYear = Convert.ToDecimal(floorRow.Item("ConstructionYear"))
                        OccupantType = Convert.ToInt32(floorRow.Item("OccupantType"))
                        RentAmount = Convert.ToDecimal(floorRow.Item("RentAmount"))
                        ' Passes the construction type as its enum name rather than its number,
                        ' together with the zone, the old ratable value and the floor's occupancy
                        ' and rent.
                        propertyTax = CalculatePropertyTax(UsageType, CType(ConstructionType, FloorListViewItem.EConstructionType).ToString, ConstrYear, OuterArea, zoneNo, OccupantType, RentAmount, OldRatableValue)
                        TotalCarpetAreaSqFt += propertyTax.CarpetAreaSqFt
                        ' The square-metre total sums the floor's OuterArea as stored. The
                        ' square-foot total comes from the calculated CarpetAreaSqFt.
                        TotalCarpetAreaSqMt += OuterArea

                        TotalDepriciation += propertyTax.Depriciation
                        TotalEducationCess += propertyTax.EducationCess
                        TotalFireTax += propertyTax.FireTax
                        TotalGrossTax += propertyTax.GrossTax
                        TotalMaintenanceExpanse += propertyTax.MaintenanceExpanse
                        TotalNettTax += propertyTax.NettTax
                        TotalPropertyValue += propertyTax.PropertyValue
                        TotalServiceTax += propertyTax.ServiceTax
                        TotalTaxablePropertyValue += propertyTax.TaxablePropertyValue
                        TotalTreeTax += propertyTax.TreeTax
                        TotalValuationRateSqFt += propertyTax.ValuationRateSqFt
                        TotalValuationRateSqMt += propertyTax.ValuationRateSqMt
                        ' OccupantType 0 counts the floor's value as non-rented. Any other value
                        ' adds a year of rent, e.g. a RentAmount of 500 adds 6000.
                        If CInt(floorRow.Item("OccupantType")) = 0 Then
                            totalValuationNonRented += propertyTax.PropertyValue
                        Else
                            TotalRent += RentAmount * 12
                        End If
                        ' Records one entry per floor in row order. Each is joined with "/" later,
                        ' e.g. three floors give "A/B/C".
                        strFloorList(floorCount) = CType(CInt(floorRow.Item("ConstructionType")), FloorListViewItem.EConstructionType).ToString

                        'changes for version 2.0
                        strUsageList(floorCount) = CType(CInt(floorRow.Item("UsageType")), FloorListViewItem.EUsageType).ToString

                        strConsYearList(floorCount) = CType(floorRow.Item("ConstructionYear"), String)
                        floorCount += 1
                    Next
                Else
                    ' An open plot ignores its floor rows. Its totals are assigned from one
                    ' calculation on the zone and open land area, and both area totals stay 0.
                    propertyTax = CalculatOpenPlotPropertyTax(zoneNo, OpenLandArea)
                    TotalCarpetAreaSqFt = 0
                    TotalCarpetAreaSqMt = 0
                    TotalDepriciation = propertyTax.Depriciation
                    TotalEducationCess = propertyTax.EducationCess
                    TotalFireTax = propertyTax.FireTax
                    TotalGrossTax = propertyTax.GrossTax
                    TotalMaintenanceExpanse = propertyTax.MaintenanceExpanse
                    TotalNettTax = propertyTax.NettTax
                    TotalPropertyValue = propertyTax.PropertyValue
                    TotalServiceTax = propertyTax.ServiceTax
                    TotalTaxablePropertyValue = propertyTax.TaxablePropertyValue
                    TotalTreeTax = propertyTax.TreeTax
                    TotalValuationRateSqFt = propertyTax.ValuationRateSqFt
                    TotalValuationRateSqMt = propertyTax.ValuationRateSqMt
                End If

                row = PropertyTable.NewRow

                row.Item("PropertyID") = PropertyID
                row.Item("ZoneNo") = zoneNo
                row.Item("WardNo") = wardNo
                row.Item("NewPropertyNumber") = NewPropertyNo
                row.Item("OldPropertyNumber") = tbl.Rows(i).Item("OldPropertyNumber")
                row.Item("OldRatableValue") = tbl.Rows(i).Item("OldRatableValue")

                row.Item("oldPropertyTax") = OldPropertyTax
                ' ConstrYear holds the year of the last floor processed, or 0 for an open plot or
                ' a property with no floors.
                row.Item("ConstructionYear") = ConstrYear
                row.Item("OwnerName") = OwnerName
                row.Item("TenantName") = TenantName
                row.Item("TaxablePropertyValue") = TotalTaxablePropertyValue
                row.Item("NettTax") = TotalNettTax
                row.Item("EducationCess") = TotalEducationCess
                row.Item("ServiceTax") = TotalServiceTax
                row.Item("FireTax") = TotalFireTax
                row.Item("TreeTax") = TotalTreeTax
                row.Item("GrossTax") = TotalGrossTax
                row.Item("TotalAreaSqMt") = TotalCarpetAreaSqMt
                row.Item("TotalAreaSqFt") = TotalCarpetAreaSqFt
                row.Item("OpenLandArea") = OpenLandArea
                row.Item("OpenLandAreaSqMt") = OpenLandAreaSqMt
                row.Item("FloorTotalValuation") = TotalPropertyValue
                row.Item("NonRentedFloorsValuation") = totalValuationNonRented
                row.Item("TotalDepriciation") = TotalDepriciation
                row.Item("TotalRent") = TotalRent

                ' Open plots get a fixed usage label and blank construction columns. Other
                ' properties get the "/"-joined per-floor lists built in the loop.
                If (PropertyType = "Open Plot") Then
                    row.Item("UsageType") = "Open Plot"
                    row.Item("ConstructionType") = ""
                    row.Item("ConstructionYears") = ""
                Else
                    row.Item("UsageType") = String.Join("/", strUsageList)
                    row.Item("ConstructionType") = String.Join("/", strFloorList)
                    row.Item("ConstructionYears") = String.Join("/", strConsYearList)
                End If

                PropertyTable.Rows.Add(row)


                Dim propertyTaxTMP As New PropertyTaxInfo
                ' The old taxable value is the old ratable value plus 30%, e.g. 10000 gives 13000.
                propertyTaxTMP.TaxablePropertyValue = Convert.ToDouble(OldRatableValue) + Convert.ToDouble(OldRatableValue) * 0.3

                '' if oldratablevalue of the property is 0 then newrataltax will also be 0
                If OldRatableValue = 0 Then

                    propertyTaxTMP.NettTax = 0
                    propertyTaxTMP.ServiceTax = 0
                    propertyTaxTMP.FireTax = 0
                    propertyTaxTMP.TreeTax = 0
                    propertyTaxTMP.EducationCess = 0
                    propertyTaxTMP.GrossTax = 0
                Else


                    ' Fire tax is a share of the nett tax, while tree tax is a share of the
                    ' taxable value. Gross tax sums the five components.
                    propertyTaxTMP.NettTax = Convert.ToDouble(propertyTaxTMP.TaxablePropertyValue) * (TAX_RATE / 100)
                    ' UsageType still holds the last floor's usage from the loop above, or 0 for
                    ' an open plot or a property with no floors.
                    propertyTaxTMP.ServiceTax = GetServiceTaxOld(UsageType, propertyTaxTMP.TaxablePropertyValue)
                    propertyTaxTMP.FireTax = Convert.ToDouble(propertyTaxTMP.NettTax) * (FIRE_TAX_RATE / 100)
                    propertyTaxTMP.TreeTax = Convert.ToDouble(propertyTaxTMP.TaxablePropertyValue) * (TREE_TAX_RATE / 100)
                    propertyTaxTMP.EducationCess = GetEducationalCess(UsageType, propertyTaxTMP.TaxablePropertyValue)
                    propertyTaxTMP.GrossTax = propertyTaxTMP.NettTax + propertyTaxTMP.ServiceTax + propertyTaxTMP.FireTax + propertyTaxTMP.TreeTax + propertyTaxTMP.EducationCess
                End If

                ' This row shares the PropertyID of the PropertyMaster row, which pairs the old
                ' and new figures for each property.
                row = taxTable.NewRow
                row.Item("PropertyID") = PropertyID
                row.Item("TaxablePropertyValue") = propertyTaxTMP.TaxablePropertyValue
                row.Item("NettTax") = propertyTaxTMP.NettTax
                row.Item("EducationCess") = propertyTaxTMP.EducationCess
                row.Item("ServiceTax") = propertyTaxTMP.ServiceTax
                row.Item("FireTax") = propertyTaxTMP.FireTax
                row.Item("TreeTax") = propertyTaxTMP.TreeTax
                row.Item("GrossTax") = propertyTaxTMP.GrossTax
                taxTable.Rows.Add(row)

            Next


            ' Both tables are added only after every property is processed, so the report shows
            ' either all rows or none.
            ds.Tables.Add(PropertyTable)
            ds.Tables.Add(taxTable)

            If ds.Tables.Count > 0 Then
                ' Binds the dataset to the report and hands the report to the viewer for display.
                rpt.SetDataSource(ds)
                CrystalReportViewer1.ReportSource = rpt
            End If

        Catch ex As Exception
            ' On any exception the message is shown and no report is set, so rows built before the
            ' failure are discarded.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub CrystalReportViewer1_Load(sender As System.Object, e As System.EventArgs) Handles CrystalReportViewer1.Load

    End Sub

    Private Sub frmDemandNotice2_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hands the viewer to ReleaseReport once the form has closed.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

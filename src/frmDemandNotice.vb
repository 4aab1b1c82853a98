' Builds a property tax demand notice for one ward and, while doing so, recalculates and saves
' each property's taxes. On load it selects the ward's Property_Master rows, optionally limited to
' a range, and for each property fetches its Property_Floor rows, runs
' CalculatePropertyTaxExtension on every floor and writes the floor figures back. The floor sums
' then pass through a ratable value choice, an open-plot ceiling, a rent override, cess slabs,
' exemptions, percentage rebates and a fixed amount by property type. The results go both to
' Property_Master and into three typed report tables, which are bound in one DataSet to
' rptDemandNotice and shown in the viewer. Closing the form passes the viewer to ReleaseReport.
Imports System.Data
Imports System.Data.SqlClient


''' <summary>
''' Form whose Load handler does the whole calculation and then shows the result in
''' CrystalReportViewer1. Load reads FormNumber, FormNumberFrom, PrabhagNo and ReportType, so a
''' caller has to set them before the form is first shown.
''' </summary>
Public Class frmDemandNotice
    ''' <summary>
    ''' Lower bound of the optional range filter on the column named by ReportType.
    ''' </summary>
    Public FormNumber As String
    ''' <summary>
    ''' Upper bound of the same range, and it is included in the range. It is read only when
    ''' FormNumber holds text, and its single quotes are doubled before it goes into the SQL.
    ''' </summary>
    Public FormNumberFrom As String
    ''' <summary>
    ''' Ward number matched against Property_Master.NewWardNo in both queries. It is also copied
    ''' into the WardName column of every OldPropertyTax row.
    ''' </summary>
    Public PrabhagNo As String
    Public GrandTotal As Integer = 0
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0
    Public FromNo As String
    Public ToNo As String
    ''' <summary>
    ''' Name of the Property_Master column that the range filter compares against. It is spliced
    ''' into the SQL as written, without quoting, so it has to be an existing column name. Results
    ''' are still ordered by FormNumber, whichever column filters them.
    ''' </summary>
    Public ReportType As String

    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0

    ''' <summary>
    ''' Runs every step inside one Try, in a fixed order for each property: fetch the floors,
    ''' calculate and save each floor, choose the taxable value, apply the slab, override and
    ''' exemption rules, apply the rebates, save Property_Master, then fill the three report rows.
    ''' Each step reads variables that earlier steps left behind, so reordering them changes the
    ''' figures. For example, the exemption has to follow the override so that it zeroes the amounts
    ''' the override set.
    ''' </summary>
    Private Sub frmDemandNotice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            ' Result of CalculatePropertyTaxExtension for the current floor. It is replaced on
            ' every floor, so only the per-property sums built from it survive the floor loop.
            Dim Taxes As mdlGlobal.PropertyTaxInfo
            Dim drowNewRow As DataRow
            ' Report instance that receives the finished DataSet at the end of Load.
            Dim rp As New rptDemandNotice
            Dim dt As DataTable
            ' Typed tables from ReportData, each receiving one row per property. PropertyTable
            ' carries the notice figures, OldPropertyTaxTable the figures on the old ratable value
            ' basis, and FloorDetailsTable up to three rounded floor areas.
            Dim PropertyTable As New ReportData.PropertyMasterDataTable()
            Dim OldPropertyTaxTable As New ReportData.OldPropertyTaxDataTable
            Dim FloorDetailsTable As New ReportData.FloorDetailsDataTable
            ' A single FloorListViewItem is reused for every floor. Its FloorNumber is set from
            ' the row and its FloorName is read back for the notice.
            Dim FloorItem As New FloorListViewItem()


            Dim ds As New DataSet("ReportData")


            ' Per-floor display lists. They are resized for each property to its floor count and
            ' later joined with newlines into single report cells, one line per floor.
            Dim strConstructionTypes(), strUsagetypes(), strConstructionYears(), strOuterAreas(), strFloorNames() As String
            Dim outerarea1 As Decimal
            Dim UsageType, ConstructionType, FloorNumber, ConstructionYear As Integer
            Dim OccupantTypes As Short
            Dim RentAmount As Decimal
            Dim Wadhiv As String
            Dim FloorId As Integer
            Dim FloorIndex As Integer
            Dim strFloorName As String
            ' Per-property sums of two calculator outputs; the ratable value rules below use them.
            Dim TotalExtensionRV, TotalOldAreaRV As Decimal
            Dim WadhivAreaNew, CarpetAreaNew As Decimal
            Dim ValuationNew As Decimal
            Dim FloorTotalValuationNew As Integer
            Dim TotalDepriciationNew As Integer
            Dim TotalMaintenanceExpanseNew As Integer
            Dim TaxableValueNew As Integer
            Dim FinalTaxableValueNew As Decimal
            Dim queryString As String
            Dim ServiceTaxRate, EducationCessRate As Integer
            Dim EducationCess, EducationCessPer As String
            Dim TaxableRentNew As Integer
            Dim TaxableRatableValue As Decimal
            Dim TotalRentNew As Integer
            Dim TotalValuation As Integer
            Dim IDPayProperty As Integer
            Dim ReqWadhiv As Integer
            ' Rebated component amounts. They are written both to the report row and to
            ' Property_Master.
            Dim FinalNetTax, FinalEduCess, FinalOldPropertyTax, FinalServiceTax, FinalSwachtaTax As Integer
            Dim EducationCessAmount As Decimal
            Dim ServiceTaxAmount As Decimal
            Dim SwachtaTaxAmount As Decimal
            Dim GeneralTaxAmount As Decimal
            Dim FireTax As Decimal
            Dim TreeTax As Decimal
            Dim VEducationCessAmount As Decimal
            Dim UsageTypeNew, UsageType2, UsageType3, UsageType4, UsageType5, UsageType6 As String
            Dim UsageClass1, UsageClass2, UsageClass3, UsageClass4, UsageClass5, UsageClass6 As String
            Dim ResidentialGross As Integer
            Dim FirstPeriod As String
            Dim SecondPeriod, BillEndYear As Integer
            Dim PropertyType As String
            Dim TotalFinalGrossTax As Decimal
            Dim strFloorArea1, strFloorArea2, strFloorArea3 As String
            Dim strPropertyId As String
            Dim strNewWordName, strNewPropertyNumber, strOldPropertyNumber As String
            Dim OwnerName, TenantName As String
            Dim OldTaxableValue, OldRatableValue, OldCarpetArea As Decimal
            Dim legalInfo As String
            ' Property flags read from Property_Master. Each is only tested for equality with 1,
            ' and Taxonrent also with 0, so any other stored value matches none of those tests.
            Dim NewAssessment, ConstChange, UsageChange, Taxonrent, TaxRise, TotalTaxRebate, OpenPlot As Integer
            Dim RebPropertyTax, RebEducationCess, RebVEducationCess, RebServiceTax, RebSwachtaTax As Integer
            Dim NoOfToilets As Integer
            Dim BloclNo As Decimal
            Dim intRowIndex As Integer
            Dim floorInfo As DataTable
            Dim PropertyDetailsTable As DataTable
            ' Tax figures on the old basis. They are built fresh for each property from
            ' OldTaxableValue alone and written to OldPropertyTaxTable.
            Dim PropertyFinalTexes As mdlGlobal.PropertyTaxInfo


            ' When FormNumber is set, the list is limited to an inclusive range on the ReportType
            ' column as well as to the ward; otherwise every property of the ward is listed.
            ' Nothing compares equal to an empty string in VB, so an unset FormNumber also takes
            ' the ward-only path.
            If FormNumber <> "" Then

                ' Both bounds and the ward are sent as quoted literals with their single quotes
                ' doubled. FormNumber is the lower bound and FormNumberFrom the upper, and both
                ' are included.
                Dim PropertyDetailQuery As String = "SELECT * FROM Property_Master where " + ReportType + ">='" + Replace(FormNumber, "'", "''") + "'And " + ReportType + "<= '" + Replace(FormNumberFrom, "'", "''") + "' And NewWardNo= '" + Replace(PrabhagNo, "'", "''") + "'  ORDER BY FormNumber ASC"
                PropertyDetailsTable = DB.ReturnDataTable(PropertyDetailQuery)

            Else
                ' Ward-only query. Ordering by FormNumber sets the row order of every report
                ' table, since rows are added in this order.
                Dim PropertyDetailQuery As String = "SELECT * FROM Property_Master where NewWardNo= '" + Replace(PrabhagNo, "'", "''") + "'  ORDER BY FormNumber ASC"
                PropertyDetailsTable = DB.ReturnDataTable(PropertyDetailQuery)
            End If



            ' One pass per property. With no matching rows the three tables stay empty, and the
            ' report is still bound and shown.
            For intRowIndex = 0 To PropertyDetailsTable.Rows.Count - 1

                ' Placeholders for the three floor-area cells. They stay as a dash for any cell
                ' the floor-area Select Case further down does not fill.
                strFloorArea1 = "-"
                strFloorArea2 = "-"
                strFloorArea3 = "-"

                ' PropertyID as text. It is appended to the later SQL statements and stored in
                ' each report row.
                strPropertyId = PropertyDetailsTable.Rows(intRowIndex).Item("PropertyID").ToString

                ' Zone number, passed to the calculator for each floor and shown in ZoneNo.
                ' Convert.ToDecimal throws on a DBNull value, which ends the whole load in the
                ' catch; the same holds for the other numeric columns read here.
                BloclNo = Convert.ToDecimal(PropertyDetailsTable.Rows(intRowIndex).Item("ZoneNumber"))

                ' CInt rounds the decimal count half to even, so 2.5 becomes 2. This count later
                ' sets SwachtaTaxAmount.
                NoOfToilets = CInt(Convert.ToDecimal(PropertyDetailsTable.Rows(intRowIndex).Item("NoOfToilets")))
                strNewWordName = PropertyDetailsTable.Rows(intRowIndex).Item("NewWardNo").ToString
                ' Old taxable value. It decides which ratable value rule applies, bounds the
                ' old-area value, and is raised 30 percent for the old-basis table.
                OldTaxableValue = Convert.ToDecimal(PropertyDetailsTable.Rows(intRowIndex).Item("OldTaxableValue"))
                strNewPropertyNumber = PropertyDetailsTable.Rows(intRowIndex).Item("NewPropertyNumber").ToString
                strOldPropertyNumber = PropertyDetailsTable.Rows(intRowIndex).Item("OldPropertyNumber").ToString
                OwnerName = PropertyDetailsTable.Rows(intRowIndex).Item("OwnerName").ToString
                TenantName = PropertyDetailsTable.Rows(intRowIndex).Item("TenantName").ToString
                ' Read from the OldTaxableValue column, so it always holds the same number as
                ' OldTaxableValue. The open-plot check that uses it therefore passes only when the
                ' old value is zero.
                OldRatableValue = CDec(PropertyDetailsTable(intRowIndex).Item("OldTaxableValue"))
                OldCarpetArea = CDec(PropertyDetailsTable(intRowIndex).Item("OldCarpetArea"))
                ' Legal status kept as text. It is later compared with 0, which makes VB convert
                ' it to a number, so non-numeric text raises an error that ends the load. CStr
                ' also raises one on a DBNull value.
                legalInfo = CStr(PropertyDetailsTable(intRowIndex).Item("Legal"))
                NewAssessment = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("NewAssessment"))
                ConstChange = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("ConstChange"))
                UsageChange = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("UsageChange"))
                Taxonrent = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("TaxonRent"))
                TaxRise = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("OldRVRise"))
                TotalTaxRebate = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("TotalTaxRebate"))
                OpenPlot = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("OpenPlot"))
                RebPropertyTax = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("RebPropertyTax"))
                RebEducationCess = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("RebEducationCess"))
                RebVEducationCess = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("RebVEducationCess"))
                RebServiceTax = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("RebServiceTax"))
                RebSwachtaTax = CInt(PropertyDetailsTable.Rows(intRowIndex).Item("RebSwachtaTax"))
                ' PropertyType selects the fixed ResidentialGross amount. It is separate from the
                ' floor usage names, which drive the cess slabs and the exemptions.
                PropertyType = CStr(PropertyDetailsTable.Rows(intRowIndex).Item("PropertyType"))

                'Floor Details Table

                queryString = "SELECT * FROM Property_Floor where PropertyID=" + strPropertyId
                ' Floors of the property. PropertyID is appended unquoted and the query has no
                ' ORDER BY, so which floor comes first, and therefore supplies UsageTypeNew,
                ' follows the order the database returns.
                dt = DB.ReturnDataTable(queryString)
                ' Index into the per-floor arrays, advanced once per floor row.
                FloorIndex = 0

                ' Per-property accumulators, reset so that sums from the previous property do not
                ' carry over into this one.
                UsageType = 0
                ConstructionType = 0
                FloorNumber = 0
                ConstructionYear = 0
                RentAmount = 0
                OccupantTypes = 0
                TotalDepriciationNew = 0
                EducationCessRate = 0
                IDPayProperty = 0
                TotalRentNew = 0
                TotalMaintenanceExpanseNew = 0
                TotalValuation = 0
                FloorTotalValuationNew = 0
                ServiceTaxRate = 0
                TaxableValueNew = 0
                ReqWadhiv = 0
                TaxableRentNew = 0
                ValuationNew = 0
                CarpetAreaNew = 0
                UsageTypeNew = ""

                ' Arrays sized to the floor count. With no floors the upper bound is -1, which VB
                ' accepts as an empty array, so the later joins produce empty cells.
                ReDim strConstructionTypes(dt.Rows.Count - 1)
                ReDim strUsagetypes(dt.Rows.Count - 1)
                ReDim strConstructionYears(dt.Rows.Count - 1)
                ReDim strOuterAreas(dt.Rows.Count - 1)
                ReDim strConstructionYears(dt.Rows.Count - 1)
                ReDim strFloorNames(dt.Rows.Count - 1)
                WadhivAreaNew = 0
                TotalExtensionRV = 0
                TotalOldAreaRV = 0

                ' Floor loop: computes each floor, saves it, and adds it into the property sums
                ' and display lists.
                For Each dr As DataRow In dt.Rows


                    ' OuterArea goes to the calculator, and its text form is also listed for the
                    ' notice below.
                    outerarea1 = CDec(dr.Item("OuterArea"))
                    ' Usage and construction type are stored as numbers and converted through
                    ' Decimal to Integer here. The construction type reaches the calculator as its
                    ' enum name, the usage type as a Short.
                    UsageType = CInt(Convert.ToDecimal(dr.Item("UsageType")))
                    ConstructionType = CInt(Convert.ToDecimal(dr.Item("ConstructionType")))
                    FloorNumber = CInt(Convert.ToDecimal(dr.Item("FloorNumber")))
                    FloorItem.FloorNumber = CShort(FloorNumber)

                    ConstructionYear = CInt(Convert.ToDecimal(dr.Item("ConstructionYear")))
                    ' The occupant type is converted to a Short and cast to
                    ' FloorListViewItem.EOccupantType for the calculator.
                    OccupantTypes = CShort(Convert.ToInt32(dr.Item("OccupantTypes")))
                    RentAmount = Convert.ToDecimal(dr.Item("RentAmount"))
                    ' Wadhiv is read as text and passed unchanged to the calculator. CStr raises
                    ' an error on a DBNull value.
                    Wadhiv = CStr(dr.Item("Wadhiv"))


                    'Function Calling for Calculation

                    Taxes = CalculatePropertyTaxExtension(CShort(UsageType), CType(ConstructionType, FloorListViewItem.EConstructionType).ToString, ConstructionYear, outerarea1, BloclNo, CType(OccupantTypes, FloorListViewItem.EOccupantType), RentAmount, OldTaxableValue, Wadhiv)

                    ' FloorId keys the update of this floor's row.
                    FloorId = CInt(dr.Item("FloorId"))
                    ' Writes the calculator's figures back to the floor. PropertyValue goes into
                    ' AnnualLettingValue, TaxableRent into RentValue, MaintenanceExpanse into the
                    ' Depreciation column and TaxablePropertyValue into RatableValue. Values are
                    ' inserted as CStr text.
                    queryString = "Update Property_Floor Set Rate = " + CStr(Taxes.ValuationRateSqMt) + ", AnnualLettingValue = " + CStr(Taxes.PropertyValue) + ", RentValue = " + CStr(Taxes.TaxableRent) + ", Depreciation = " + CStr(Taxes.MaintenanceExpanse) + ", RatableValue = " + CStr(Taxes.TaxablePropertyValue) + " Where FloorId = " + CStr(FloorId)

                    ' Runs at once for every floor, so just opening the notice rewrites these
                    ' columns for each listed property before any report is shown.
                    DB.ExecDB(queryString)

                    ' Property totals. These sums feed the ratable value choice, the report row
                    ' and the Property_Master update.
                    WadhivAreaNew = WadhivAreaNew + Taxes.WadhivArea
                    CarpetAreaNew = CarpetAreaNew + Taxes.CarpetAreaSqMt
                    ValuationNew = ValuationNew + Taxes.ValuationRateSqMt
                    ' The Integer running sums go through CInt after each addition, which rounds
                    ' half to even. If floor values carry fractions, two floors of 100.5 give
                    ' CInt(100.5) = 100 and then CInt(200.5) = 200, not 201.
                    FloorTotalValuationNew = CInt(FloorTotalValuationNew + Taxes.PropertyValue)
                    TotalDepriciationNew = CInt(TotalDepriciationNew + Taxes.Depriciation)
                    TotalMaintenanceExpanseNew = CInt(TotalMaintenanceExpanseNew + Taxes.MaintenanceExpanse)
                    TaxableValueNew = CInt(TaxableValueNew + Taxes.TaxablePropertyValue)
                    ' Extension and old-area values are kept apart. Only the old-area sum is
                    ' tested against the old taxable value, and the extension sum is added
                    ' afterwards, so it is never capped or raised.
                    TotalExtensionRV = TotalExtensionRV + Taxes.ExtensionRatableValue
                    TotalOldAreaRV = TotalOldAreaRV + Taxes.OldAreaRV
                    TaxableRentNew = CInt(TaxableRentNew + Taxes.TaxableRent)
                    ' ServiceTaxRate and EducationCessRate collect floor amounts, not rates. They
                    ' later take the place of ServiceTaxAmount and EducationCessAmount in the override after the
                    ' slab step, and are printed as the ServiceTax and EducationCess columns.
                    ServiceTaxRate = CInt(ServiceTaxRate + Taxes.ServiceTax)
                    EducationCessRate = CInt(EducationCessRate + Taxes.EducationCess)

                    ' The floor name is read from FloorItem just after its FloorNumber was set for
                    ' this row.
                    strFloorName = FloorItem.FloorName


                    ' Construction and usage types are shown by their enum names; a number with no
                    ' name in the enum shows as its digits. The usage names are also what the slab
                    ' and exemption tests compare against.
                    strConstructionTypes(FloorIndex) = CType(dr.Item("ConstructionType"), FloorListViewItem.EConstructionType).ToString

                    strUsagetypes(FloorIndex) = CType(dr.Item("UsageType"), FloorListViewItem.EUsageType).ToString


                    ' Open-plot floors show a dash for construction type and floor name. They
                    ' leave their construction year slot unset, which String.Join treats as an
                    ' empty line.
                    If strUsagetypes(FloorIndex) = "OpenPlot" Then
                        strConstructionTypes(FloorIndex) = "-"
                        strFloorNames(FloorIndex) = "-"

                    Else

                        strConstructionYears(FloorIndex) = CStr(dr.Item("ConstructionYear"))
                        strFloorNames(FloorIndex) = strFloorName.ToString

                    End If
                    ' The area is listed unrounded here; FloorDetailsTable carries rounded copies.
                    strOuterAreas(FloorIndex) = dr.Item("OuterArea").ToString

                    ' Set to the first floor's usage on every pass. After the loop it holds that
                    ' usage, and with no floors it keeps its reset value.
                    UsageTypeNew = strUsagetypes(0)
                    FloorIndex += 1


                Next


                ' Names pass through StripSpaces before they are placed on the notice row.
                OwnerName = StripSpaces(OwnerName)
                TenantName = StripSpaces(TenantName)


                ' Chooses the base ratable value, then adds TotalExtensionRV in every branch. A
                ' property with old value 0 or 1, or flagged as new, changed in construction or
                ' changed in usage, uses the fresh floor sum TaxableValueNew. Otherwise the
                ' old-area value is bounded: above 1.5 times the old value it is cut to that,
                ' below the old value it is raised to the old value, and in between it is kept.
                If OldTaxableValue = 0 Or OldTaxableValue = 1 Or NewAssessment = 1 Or ConstChange = 1 Or UsageChange = 1 Then


                    TaxableRatableValue = TaxableValueNew
                    FinalTaxableValueNew = TaxableRatableValue + TotalExtensionRV

                ElseIf TotalOldAreaRV > 1.5 * OldTaxableValue Then

                    ' Example with an old value of 1000. An old-area value of 1800 becomes 1500.
                    ' One of exactly 1500 is kept, because only values above the cap are cut. One
                    ' of 1000 is also kept, since it is not below the old value.
                    TaxableRatableValue = 1.5 * OldTaxableValue
                    FinalTaxableValueNew = TaxableRatableValue + TotalExtensionRV

                ElseIf TotalOldAreaRV < OldTaxableValue Then

                    If TaxRise = 1 Then
                        ' With TaxRise set, the old value is raised 10 percent. An old value of
                        ' 1000 with an old-area value of 800 then gives 1100 plus the extension
                        ' value; without TaxRise the base is 1000.
                        TaxableRatableValue = OldTaxableValue + (OldTaxableValue * 0.1)

                    Else
                        TaxableRatableValue = OldTaxableValue
                    End If

                    FinalTaxableValueNew = TaxableRatableValue + TotalExtensionRV

                Else

                    TaxableRatableValue = TotalOldAreaRV
                    FinalTaxableValueNew = TaxableRatableValue + TotalExtensionRV

                End If


                ' Open-plot ceiling, applied only when the old value is zero, so the newly
                ' assessed branch above has set TaxableRatableValue to TaxableValueNew. A summed
                ' carpet area up to 1500 is capped at 1004 and a larger one at 1950. Below the cap
                ' the value falls back to TaxableRatableValue, which leaves out TotalExtensionRV.
                ' A summed area of zero or less matches neither branch and keeps the value from
                ' the step above.
                If OpenPlot = 1 And OldRatableValue = 0 Then

                    If CarpetAreaNew > 0 And CarpetAreaNew <= 1500 Then

                        If TaxableValueNew > 1004 Then
                            ' For a carpet sum of 1200, TaxableValueNew 1500 gives 1004.
                            ' TaxableValueNew 800 with an extension value of 50 gives 800, not
                            ' 850.
                            FinalTaxableValueNew = 1004
                        Else
                            FinalTaxableValueNew = TaxableRatableValue
                        End If

                    ElseIf CarpetAreaNew > 1500 Then
                        If TaxableValueNew > 1950 Then
                            FinalTaxableValueNew = 1950
                        Else
                            FinalTaxableValueNew = TaxableRatableValue
                        End If
                    End If

                End If


                ' Taxation on rent replaces whatever the previous steps produced, including the
                ' open-plot ceiling. The value is the summed floor rent less 10 percent, rounded
                ' half to even. So 12000 gives 10800, and 125 gives 112 because 112.5 rounds to
                ' the even neighbour. The report columns for rent-taxed properties show this same
                ' value.
                If Taxonrent = 1 Then

                    FinalTaxableValueNew = Math.Round(TaxableRentNew - (TaxableRentNew * 0.1), 0)

                End If


                ' Cleared for each property so that a property matching no slab, such as one with
                ' no floors or more than six, does not inherit the previous property's amounts.
                EducationCessAmount = 0
                ServiceTaxAmount = 0
                ' The slab branch is picked by floor count, one to six. Each branch sorts the
                ' usage names of those floors into class A or B and applies the same two rate
                ' tables. A property with no floors or more than six floors skips all of them.
                If dt.Rows.Count <= 1 And dt.Rows.Count > 0 Then

                    UsageTypeNew = strUsagetypes(0)

                    ' Any usage name outside this list, including the digits of an undefined enum
                    ' value, falls into class B, the higher rates that include ServiceTaxAmount.
                    If UsageTypeNew = "Residential" Or UsageTypeNew = "NoUses" Or UsageTypeNew = "Toilet" Or UsageTypeNew = "OpenPlot" Or UsageTypeNew = "OpenTerrace" Or UsageTypeNew = "Educational" Or UsageTypeNew = "Gotha" Then
                        UsageClass1 = "A"
                    Else
                        UsageClass1 = "B"

                    End If

                    ' Slab bounds exclude the lower limit and include the upper. Class A charges 2
                    ' percent over 75 up to 150, then 3 up to 300, 4 up to 3000, 5 up to 6000 and
                    ' 6 above that, with no ServiceTaxAmount. Class B charges 4, 6, 8, 10 and 12
                    ' percent, and adds ServiceTaxAmount at 1, 1.5, 2, 2.5 and 3 percent. A value of
                    ' 75 or less matches no slab, so nothing is assigned here for it. In class B a
                    ' value of 4000 gives EducationCessAmount 400 and ServiceTaxAmount 100.
                    If UsageClass1 = "A" Then
                        ' Class A example: a value of 200 falls in the 150 to 300 slab and gives
                        ' 6, while 3000 is still in the 4 percent slab and gives 120.
                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    ElseIf UsageClass1 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If
                    End If

                ElseIf dt.Rows.Count <= 2 And dt.Rows.Count > 1 Then


                    ' With two floors, class B rates apply if either floor is class B, and class A
                    ' rates only when both floors are class A. The inner branches reduce to that
                    ' rule because every B branch carries identical rates.
                    UsageTypeNew = strUsagetypes(0)
                    UsageType2 = strUsagetypes(1)

                    If UsageTypeNew = "Residential" Or UsageTypeNew = "NoUses" Or UsageTypeNew = "Toilet" Or UsageTypeNew = "OpenPlot" Or UsageTypeNew = "OpenTerrace" Or UsageTypeNew = "Educational" Or UsageTypeNew = "Gotha" Then
                        UsageClass1 = "A"
                    Else
                        UsageClass1 = "B"
                    End If

                    If UsageType2 = "Residential" Or UsageType2 = "NoUses" Or UsageType2 = "Toilet" Or UsageType2 = "OpenPlot" Or UsageType2 = "OpenTerrace" Or UsageType2 = "Educational" Or UsageType2 = "Gotha" Then
                        UsageClass2 = "A"
                    Else
                        UsageClass2 = "B"
                    End If

                    ' UsageClass variables keep their values from earlier properties, but each
                    ' size branch assigns every class it tests before this point, so no stale
                    ' class is read.
                    If UsageClass1 = "A" And UsageClass2 = "A" Then
                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    ElseIf UsageClass1 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If

                    ElseIf UsageClass1 = "B" Or UsageClass2 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If
                    Else

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    End If

                ElseIf dt.Rows.Count <= 3 And dt.Rows.Count > 2 Then

                    ' Three floors follow the same rule over the first three usage names: any
                    ' class B floor gives class B rates.
                    UsageTypeNew = strUsagetypes(0)
                    UsageType2 = strUsagetypes(1)
                    UsageType3 = strUsagetypes(2)

                    If UsageTypeNew = "Residential" Or UsageTypeNew = "NoUses" Or UsageTypeNew = "Toilet" Or UsageTypeNew = "OpenPlot" Or UsageTypeNew = "OpenTerrace" Or UsageTypeNew = "Educational" Or UsageTypeNew = "Gotha" Then
                        UsageClass1 = "A"
                    Else
                        UsageClass1 = "B"
                    End If

                    If UsageType2 = "Residential" Or UsageType2 = "NoUses" Or UsageType2 = "Toilet" Or UsageType2 = "OpenPlot" Or UsageType2 = "OpenTerrace" Or UsageType2 = "Educational" Or UsageType2 = "Gotha" Then
                        UsageClass2 = "A"
                    Else
                        UsageClass2 = "B"
                    End If

                    If UsageType3 = "Residential" Or UsageType3 = "NoUses" Or UsageType3 = "Toilet" Or UsageType3 = "OpenPlot" Or UsageType3 = "OpenTerrace" Or UsageType3 = "Educational" Or UsageType3 = "Gotha" Then
                        UsageClass3 = "A"
                    Else
                        UsageClass3 = "B"
                    End If

                    If UsageClass1 = "A" And UsageClass2 = "A" And UsageClass3 = "A" Then
                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    ElseIf UsageClass1 = "B" And UsageClass2 = "B" And UsageClass3 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If

                    ElseIf UsageClass1 = "B" Or UsageClass2 = "B" Or UsageClass3 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If
                    Else

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    End If

                ElseIf dt.Rows.Count <= 4 And dt.Rows.Count > 3 Then

                    ' Four floors: the same rule over the first four usage names.
                    UsageTypeNew = strUsagetypes(0)
                    UsageType2 = strUsagetypes(1)
                    UsageType3 = strUsagetypes(2)
                    UsageType4 = strUsagetypes(3)

                    If UsageTypeNew = "Residential" Or UsageTypeNew = "NoUses" Or UsageTypeNew = "Toilet" Or UsageTypeNew = "OpenPlot" Or UsageTypeNew = "OpenTerrace" Or UsageTypeNew = "Educational" Or UsageTypeNew = "Gotha" Then
                        UsageClass1 = "A"
                    Else
                        UsageClass1 = "B"
                    End If

                    If UsageType2 = "Residential" Or UsageType2 = "NoUses" Or UsageType2 = "Toilet" Or UsageType2 = "OpenPlot" Or UsageType2 = "OpenTerrace" Or UsageType2 = "Educational" Or UsageType2 = "Gotha" Then
                        UsageClass2 = "A"
                    Else
                        UsageClass2 = "B"
                    End If

                    If UsageType3 = "Residential" Or UsageType3 = "NoUses" Or UsageType3 = "Toilet" Or UsageType3 = "OpenPlot" Or UsageType3 = "OpenTerrace" Or UsageType3 = "Educational" Or UsageType3 = "Gotha" Then
                        UsageClass3 = "A"
                    Else
                        UsageClass3 = "B"
                    End If

                    If UsageType4 = "Residential" Or UsageType4 = "NoUses" Or UsageType4 = "Toilet" Or UsageType4 = "OpenPlot" Or UsageType4 = "OpenTerrace" Or UsageType4 = "Educational" Or UsageType4 = "Gotha" Then
                        UsageClass4 = "A"
                    Else
                        UsageClass4 = "B"
                    End If

                    If UsageClass1 = "A" And UsageClass2 = "A" And UsageClass3 = "A" And UsageClass4 = "A" Then
                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"


                        End If

                    ElseIf UsageClass1 = "B" And UsageClass2 = "B" And UsageClass3 = "B" And UsageClass4 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"


                        End If

                    ElseIf UsageClass1 = "B" Or UsageClass2 = "B" Or UsageClass3 = "B" Or UsageClass4 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If
                    Else

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    End If

                ElseIf dt.Rows.Count <= 5 And dt.Rows.Count > 4 Then

                    ' Five floors: class B rates if any of the five usages is class B.
                    UsageTypeNew = strUsagetypes(0)
                    UsageType2 = strUsagetypes(1)
                    UsageType3 = strUsagetypes(2)
                    UsageType4 = strUsagetypes(3)
                    UsageType5 = strUsagetypes(4)


                    If UsageTypeNew = "Residential" Or UsageTypeNew = "NoUses" Or UsageTypeNew = "Toilet" Or UsageTypeNew = "OpenPlot" Or UsageTypeNew = "OpenTerrace" Or UsageTypeNew = "Educational" Or UsageTypeNew = "Gotha" Then
                        UsageClass1 = "A"
                    Else
                        UsageClass1 = "B"
                    End If

                    If UsageType2 = "Residential" Or UsageType2 = "NoUses" Or UsageType2 = "Toilet" Or UsageType2 = "OpenPlot" Or UsageType2 = "OpenTerrace" Or UsageType2 = "Educational" Or UsageType2 = "Gotha" Then
                        UsageClass2 = "A"
                    Else
                        UsageClass2 = "B"
                    End If

                    If UsageType3 = "Residential" Or UsageType3 = "NoUses" Or UsageType3 = "Toilet" Or UsageType3 = "OpenPlot" Or UsageType3 = "OpenTerrace" Or UsageType3 = "Educational" Or UsageType3 = "Gotha" Then
                        UsageClass3 = "A"
                    Else
                        UsageClass3 = "B"
                    End If

                    If UsageType4 = "Residential" Or UsageType4 = "NoUses" Or UsageType4 = "Toilet" Or UsageType4 = "OpenPlot" Or UsageType4 = "OpenTerrace" Or UsageType4 = "Educational" Or UsageType4 = "Gotha" Then
                        UsageClass4 = "A"
                    Else
                        UsageClass4 = "B"
                    End If

                    If UsageType5 = "Residential" Or UsageType5 = "NoUses" Or UsageType5 = "Toilet" Or UsageType5 = "OpenPlot" Or UsageType5 = "OpenTerrace" Or UsageType5 = "Educational" Or UsageType5 = "Gotha" Then
                        UsageClass5 = "A"
                    Else
                        UsageClass5 = "B"
                    End If

                    If UsageClass1 = "A" And UsageClass2 = "A" And UsageClass3 = "A" And UsageClass4 = "A" And UsageClass5 = "A" Then
                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    ElseIf UsageClass1 = "B" And UsageClass2 = "B" And UsageClass3 = "B" And UsageClass4 = "B" And UsageClass5 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If

                    ElseIf UsageClass1 = "B" Or UsageClass2 = "B" Or UsageClass3 = "B" Or UsageClass4 = "B" Or UsageClass5 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If
                    Else

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    End If

                ElseIf dt.Rows.Count <= 6 And dt.Rows.Count > 5 Then

                    ' Six floors, the largest size handled. A seventh floor skips the slabs
                    ' entirely, leaving both amounts at zero unless the override below sets them.
                    UsageTypeNew = strUsagetypes(0)
                    UsageType2 = strUsagetypes(1)
                    UsageType3 = strUsagetypes(2)
                    UsageType4 = strUsagetypes(3)
                    UsageType5 = strUsagetypes(4)
                    UsageType6 = strUsagetypes(5)

                    If UsageTypeNew = "Residential" Or UsageTypeNew = "NoUses" Or UsageTypeNew = "Toilet" Or UsageTypeNew = "OpenPlot" Or UsageTypeNew = "OpenTerrace" Or UsageTypeNew = "Educational" Or UsageTypeNew = "Gotha" Then
                        UsageClass1 = "A"
                    Else
                        UsageClass1 = "B"
                    End If

                    If UsageType2 = "Residential" Or UsageType2 = "NoUses" Or UsageType2 = "Toilet" Or UsageType2 = "OpenPlot" Or UsageType2 = "OpenTerrace" Or UsageType2 = "Educational" Or UsageType2 = "Gotha" Then
                        UsageClass2 = "A"
                    Else
                        UsageClass2 = "B"
                    End If

                    If UsageType3 = "Residential" Or UsageType3 = "NoUses" Or UsageType3 = "Toilet" Or UsageType3 = "OpenPlot" Or UsageType3 = "OpenTerrace" Or UsageType3 = "Educational" Or UsageType3 = "Gotha" Then
                        UsageClass3 = "A"
                    Else
                        UsageClass3 = "B"
                    End If

                    If UsageType4 = "Residential" Or UsageType4 = "NoUses" Or UsageType4 = "Toilet" Or UsageType4 = "OpenPlot" Or UsageType4 = "OpenTerrace" Or UsageType4 = "Educational" Or UsageType4 = "Gotha" Then
                        UsageClass4 = "A"
                    Else
                        UsageClass4 = "B"
                    End If

                    If UsageType5 = "Residential" Or UsageType5 = "NoUses" Or UsageType5 = "Toilet" Or UsageType5 = "OpenPlot" Or UsageType5 = "OpenTerrace" Or UsageType5 = "Educational" Or UsageType5 = "Gotha" Then
                        UsageClass5 = "A"
                    Else
                        UsageClass5 = "B"
                    End If

                    If UsageType6 = "Residential" Or UsageType6 = "NoUses" Or UsageType6 = "Toilet" Or UsageType6 = "OpenPlot" Or UsageType6 = "OpenTerrace" Or UsageType6 = "Educational" Or UsageType6 = "Gotha" Then
                        UsageClass6 = "A"
                    Else
                        UsageClass6 = "B"
                    End If

                    If UsageClass1 = "A" And UsageClass2 = "A" And UsageClass3 = "A" And UsageClass4 = "A" And UsageClass5 = "A" And UsageClass6 = "A" Then
                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    ElseIf UsageClass1 = "B" And UsageClass2 = "B" And UsageClass3 = "B" And UsageClass4 = "B" And UsageClass5 = "B" And UsageClass6 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If

                    ElseIf UsageClass1 = "B" Or UsageClass2 = "B" Or UsageClass3 = "B" Or UsageClass4 = "B" Or UsageClass5 = "B" Or UsageClass6 = "B" Then

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.01), 0)
                            EducationCess = "4%"
                            EducationCessPer = "1%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.015), 0)
                            EducationCess = "6%"
                            EducationCessPer = "1.5%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            EducationCess = "8%"
                            EducationCessPer = "2%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                            EducationCess = "10%"
                            EducationCessPer = "2.5%"


                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            EducationCess = "12%"
                            EducationCessPer = "3%"

                        End If
                    Else

                        If 75 < FinalTaxableValueNew And FinalTaxableValueNew <= 150 Then

                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.02), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "2%"
                            EducationCessPer = "0%"

                        ElseIf 150 < FinalTaxableValueNew And FinalTaxableValueNew <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.03), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "3%"
                            EducationCessPer = "0%"

                        ElseIf 300 < FinalTaxableValueNew And FinalTaxableValueNew <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.04), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "4%"
                            EducationCessPer = "0%"

                        ElseIf 3000 < FinalTaxableValueNew And FinalTaxableValueNew <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.05), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "5%"
                            EducationCessPer = "0%"

                        ElseIf 6000 < FinalTaxableValueNew Then
                            EducationCessAmount = Math.Round((FinalTaxableValueNew * 0.06), 0)
                            ServiceTaxAmount = 0
                            EducationCess = "6%"
                            EducationCessPer = "0%"

                        End If

                    End If

                End If

                ' This override runs only when the property is not taxed on rent and not flagged
                ' OpenPlot, and it took the newly assessed branch of the ratable value step (old
                ' value 0 or 1, or NewAssessment, ConstChange or UsageChange equal to 1). For such
                ' a property the slab results just computed are replaced: EducationCessAmount becomes the sum
                ' of the floors' EducationCess amounts and ServiceTaxAmount the sum of their
                ' ServiceTax amounts. The slab rates therefore reach the notice only for
                ' properties valued from their old ratable value, open plots and rent-taxed
                ' properties.
                If Taxonrent = 0 Then

                    If Not OpenPlot = 1 Then

                        If OldTaxableValue = 0 Or OldTaxableValue = 1 Or NewAssessment = 1 Or ConstChange = 1 Or UsageChange = 1 Then

                            EducationCess = " "
                            EducationCessPer = " "
                            EducationCessAmount = EducationCessRate
                            ServiceTaxAmount = ServiceTaxRate

                        End If
                    End If
                End If


                ' Exemption check on the first floor's usage name, or on TotalTaxRebate set to 1.
                ' It runs after the override, so it also zeroes amounts the override set. With no
                ' floors only TotalTaxRebate can trigger it. ResidentialGross is computed
                ' separately and still reaches the report's FinalGrossTax.
                If UsageTypeNew = "Temple" Or UsageTypeNew = "Church" Or UsageTypeNew = "Mosque" Or UsageTypeNew = "BuddhVihar" Or UsageTypeNew = "Gurudwara" Or UsageTypeNew = "Cemetry" Or UsageTypeNew = "NagarParishad" Or TotalTaxRebate = 1 Then

                    ' Each text literal converts implicitly to a Decimal zero.
                    FireTax = "0"
                    TreeTax = "0"
                    VEducationCessAmount = "0"
                    EducationCessAmount = "0"
                    ServiceTaxAmount = "0"
                    GeneralTaxAmount = "0"
                    SwachtaTaxAmount = "0"

                Else

                    ' These components are flat shares of the final taxable value: fire 1.5
                    ' percent, tree 1 percent, VEducationCessAmount 2.5 percent and GeneralTaxAmount 23
                    ' percent. SwachtaTaxAmount is 30 per toilet instead. A value of 4000 with 3
                    ' toilets gives 60, 40, 100, 920 and 90.
                    FireTax = Math.Round((FinalTaxableValueNew * 0.015), 0)
                    TreeTax = Math.Round((FinalTaxableValueNew * 0.01), 0)
                    VEducationCessAmount = Math.Round((FinalTaxableValueNew * 0.025), 0)
                    GeneralTaxAmount = Math.Round((FinalTaxableValueNew * (TAX_RATE / 100)), 0)
                    SwachtaTaxAmount = NoOfToilets * 30

                End If

                ' New notice row. Its columns are filled in stages, and it is added to
                ' PropertyTable only after the Property_Master update has run.
                drowNewRow = PropertyTable.NewRow
                drowNewRow("PropertyID") = strPropertyId
                drowNewRow("ZoneNo") = BloclNo
                drowNewRow("NewWardNo") = strNewWordName

                ' The text in legalInfo is converted to a number for this test: zero prints Y and
                ' any other number prints N.
                If legalInfo = 0 Then
                    drowNewRow("Legal") = "Y"
                Else
                    drowNewRow("Legal") = "N"
                End If
                ' Each final component is a base amount less a rounded percentage taken from one
                ' rebate column: FinalNetTax comes from
                ' GeneralTaxAmount with RebPropertyTax, FinalEduCess from EducationCessAmount with
                ' RebEducationCess, FinalOldPropertyTax from VEducationCessAmount with
                ' RebVEducationCess, FinalServiceTax from ServiceTaxAmount with RebServiceTax, and
                ' FinalSwachtaTax from SwachtaTaxAmount with RebSwachtaTax. For example,
                ' GeneralTaxAmount 920 with RebPropertyTax 25 gives 920 - 230 = 690. A rebate of 100
                ' gives zero and one above 100 gives a negative amount. Fire and tree tax take no
                ' rebate.
                FinalNetTax = CInt(GeneralTaxAmount - Math.Round(GeneralTaxAmount * RebPropertyTax / 100))
                FinalEduCess = CInt(EducationCessAmount - Math.Round(EducationCessAmount * RebEducationCess / 100))
                FinalOldPropertyTax = CInt(VEducationCessAmount - Math.Round(VEducationCessAmount * RebVEducationCess / 100))
                FinalServiceTax = CInt(ServiceTaxAmount - Math.Round(ServiceTaxAmount * RebServiceTax / 100))
                FinalSwachtaTax = CInt(SwachtaTaxAmount - Math.Round(SwachtaTaxAmount * RebSwachtaTax / 100))


                ' Fixed amount that is added only to the notice's FinalGrossTax. It is reset here
                ' so that a property type with no listed amount gets zero.
                ResidentialGross = 0
                Dim dsBillData As DataTable = New DataTable
                Dim strBillPeriodQuery As String = "Select * From Settings"
                ' Settings are read again for every property, and only the first row is used. An
                ' empty Settings table raises an error at Rows(0) and ends the load in the catch.
                dsBillData = DB.ReturnDataTable(strBillPeriodQuery)
                FirstPeriod = dsBillData.Rows(0).Item("BillPeriod").ToString

                ' BillPeriod needs at least nine characters. The first four give the start year
                ' and the four starting at the sixth character give BillEndYear; shorter or
                ' non-numeric text raises an error that ends the load.
                SecondPeriod = CInt(FirstPeriod.Substring(0, 4))
                BillEndYear = CInt(FirstPeriod.Substring(5, 4))

                ' Start years below 2021 get no fixed amount. From 2021 on the amount depends on
                ' PropertyType, and any type not named in the branches gets 0.
                If SecondPeriod < 2021 Then

                    ResidentialGross = 0

                ElseIf SecondPeriod >= 2021 Then
                    If PropertyType = "Residential" Then
                        ' Math.Round leaves these whole numbers unchanged; each amount goes
                        ' straight into ResGross and FinalGrossTax.
                        ResidentialGross = CInt(Math.Round(180, 0))
                    ElseIf PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" Or PropertyType = "Industrial" Or PropertyType = "Garage" Then
                        ResidentialGross = CInt(Math.Round(360, 0))
                    ElseIf PropertyType = "Educational" Then
                        ResidentialGross = CInt(Math.Round(540, 0))
                    ElseIf PropertyType = "Hotel" Or PropertyType = "Godown" Then
                        ResidentialGross = CInt(Math.Round(720, 0))
                    ElseIf PropertyType = "WeddingHall" Then
                        ResidentialGross = CInt(Math.Round(3600, 0))
                    ElseIf PropertyType = "Hospital" Then
                        ResidentialGross = CInt(Math.Round(720, 0))
                    ElseIf PropertyType = "GovtInst" Or PropertyType = "NagarParishad" Then
                        ResidentialGross = CInt(Math.Round(540, 0))
                    ElseIf PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" Or PropertyType = "Church" Or PropertyType = "UC" Then
                        ResidentialGross = CInt(Math.Round(0, 0))
                    End If
                End If


                drowNewRow("NewPropertyNumber") = strNewPropertyNumber
                drowNewRow("OldPropertyNumber") = strOldPropertyNumber
                ' The raw column value, so the report shows it without the Decimal conversion used
                ' elsewhere.
                drowNewRow("OldRatableValue") = PropertyDetailsTable(intRowIndex).Item("OldTaxableValue")
                ' ConstructionYear holds the value from the last floor processed, or 0 when the
                ' property has no floors.
                drowNewRow("ConstructionYear") = ConstructionYear

                drowNewRow("OwnerName") = OwnerName
                drowNewRow("TenantName") = TenantName

                ' Rent-taxed properties show the rent sum and the amount deducted from it, so
                ' MaintenanceExpanse is 1200 for a rent sum of 12000. TaxablePropertyValue then
                ' equals the final value instead of the floor sum.
                If Taxonrent = 1 Then
                    drowNewRow("ValueAfterDepriciation") = TaxableRentNew
                    drowNewRow("MaintenanceExpanse") = TaxableRentNew - FinalTaxableValueNew
                    drowNewRow("FinalTaxableValue") = FinalTaxableValueNew
                    drowNewRow("TaxablePropertyValue") = FinalTaxableValueNew
                Else
                    drowNewRow("ValueAfterDepriciation") = FloorTotalValuationNew
                    drowNewRow("MaintenanceExpanse") = TotalMaintenanceExpanseNew
                    drowNewRow("FinalTaxableValue") = FinalTaxableValueNew
                    drowNewRow("TaxablePropertyValue") = TaxableValueNew
                End If

                drowNewRow("NettTax") = TotalValuation
                ' These columns show the floor sums of the calculator's EducationCess and
                ' ServiceTax, not the slab or rebated amounts; those go to FinalEduCess and
                ' FinalServiceTax.
                drowNewRow("EducationCess") = EducationCessRate
                drowNewRow("ServiceTax") = ServiceTaxRate
                drowNewRow("FireTax") = IDPayProperty
                drowNewRow("TreeTax") = ReqWadhiv
                drowNewRow("GhanKachra") = "0"
                drowNewRow("GrossTax") = TotalRentNew
                drowNewRow("TotalAreaSqMt") = CarpetAreaNew
                drowNewRow("FloorTotalValuation") = FloorTotalValuationNew
                drowNewRow("NonRentedFloorsValuation") = FloorTotalValuationNew
                drowNewRow("TotalDepriciation") = TotalDepriciationNew
                drowNewRow("OldCarpetArea") = OldCarpetArea
                drowNewRow("TotalRent") = TaxableRentNew

                ' Holds 1.5 times the old taxable value, the same cap used in the ratable value
                ' step.
                drowNewRow("ThreeTimesRatableValue") = 1.5 * OldTaxableValue

                ' Extension ratable value summed over the floors, the part added on top of the
                ' chosen base.
                drowNewRow("FinalMalNisaran") = TotalExtensionRV
                drowNewRow("ResGross") = ResidentialGross
                ' Sum of the calculator's WadhivArea over the floors.
                drowNewRow("TotalAreaSqFt") = WadhivAreaNew

                ' Rebated amounts. Fire and tree tax are shown without any rebate.
                drowNewRow("FinalNetTax") = FinalNetTax
                drowNewRow("FinalEduCess") = FinalEduCess
                drowNewRow("OldPropertyTax") = FinalOldPropertyTax
                drowNewRow("FinalServiceTax") = FinalServiceTax
                drowNewRow("FinalTreeTax") = TreeTax
                drowNewRow("FinalFireTax") = FireTax
                drowNewRow("FinalGhanKachra") = FinalSwachtaTax
                ' FinalGrossTax adds ResidentialGross to the rebated components. With the earlier
                ' examples and no rebates, 920, 100, 400, 100, 60, 40 and 90 for a Residential
                ' type in a period from 2021 give 1890. The total stored in Property_Master is
                ' 1710 because it leaves ResidentialGross out.
                drowNewRow("FinalGrossTax") = FinalNetTax + FinalServiceTax + FinalEduCess + FinalOldPropertyTax + FireTax + TreeTax + FinalSwachtaTax + ResidentialGross
                drowNewRow("OldTaxableValue") = OldTaxableValue


                ' Council, district and session come from the same first Settings row.
                drowNewRow("CouncilName") = dsBillData.Rows(0).Item("CouncilName").ToString
                drowNewRow("DistrictName") = dsBillData.Rows(0).Item("DistrictName").ToString
                drowNewRow("Session") = dsBillData.Rows(0).Item("Session").ToString

                ' Stored total: the same sum as FinalGrossTax but without ResidentialGross.
                TotalFinalGrossTax = FinalNetTax + FinalServiceTax + FinalEduCess + FinalOldPropertyTax + FireTax + TreeTax + FinalSwachtaTax

                ' Saves the final value, the carpet-area sum and the rebated components of the
                ' property. Each value is sent as a quoted text literal.
                queryString = "Update Property_Master Set FinalTaxableValue = '" + CStr(FinalTaxableValueNew) + "', TotalCarpetArea = '" + CStr(CarpetAreaNew) + "', FinalPropertyTax = '" + CStr(FinalNetTax) + "', FinalEducationCess = '" + CStr(FinalEduCess) + "', FinalVEducationCess = '" + CStr(FinalOldPropertyTax) + " ', FinalServiceTax = ' " + CStr(FinalServiceTax) + " ', FinalTreeTax =' " + CStr(TreeTax) + "',  FinalFireTax = '" + CStr(FireTax) + "', FinalSwachtaTax = '" + CStr(FinalSwachtaTax) + "', FinalGrossTax = '" + CStr(TotalFinalGrossTax) + "' Where PropertyID = '" + strPropertyId + "' "


                ' Runs before the row is added to PropertyTable. An error here stops the load, and
                ' the properties already processed have already been updated.
                DB.ExecDB(queryString)

                ' Per-floor lists become one cell each, one line per floor, in the order the floor
                ' rows arrived.
                drowNewRow("UsageType") = String.Join("" & Environment.NewLine, strUsagetypes)
                drowNewRow("ConstructionType") = String.Join("" & Environment.NewLine, strConstructionTypes)
                drowNewRow("ConstructionYears") = String.Join("" & Environment.NewLine, strConstructionYears)
                ' This assignment replaces the carpet-area sum set earlier in TotalAreaSqMt, so
                ' the column ends up holding the joined outer areas.
                drowNewRow("TotalAreaSqMt") = String.Join("" & Environment.NewLine, strOuterAreas)


                ' The row is added last, after the database update.
                PropertyTable.Rows.Add(drowNewRow)
                '''''''''''''     Report Building start


                PropertyFinalTexes = New mdlGlobal.PropertyTaxInfo
                ' Old basis: the old taxable value raised 30 percent, so 1000 gives 1300.
                PropertyFinalTexes.TaxablePropertyValue = OldTaxableValue + (OldTaxableValue * 0.3)

                ' With no old value every old-basis tax is zero, and the helper functions are not
                ' called.
                If OldTaxableValue = 0 Then
                    PropertyFinalTexes.NettTax = 0
                    PropertyFinalTexes.ServiceTax = 0
                    PropertyFinalTexes.FireTax = 0
                    PropertyFinalTexes.TreeTax = 0
                    PropertyFinalTexes.EducationCess = 0
                    PropertyFinalTexes.GrossTax = 0

                Else
                    ' NettTax applies TAX_RATE to the raised value. FireTax is then taken as a
                    ' share of NettTax rather than of the value, while TreeTax uses the value, so
                    ' the fire amount depends on both rates.
                    PropertyFinalTexes.NettTax = PropertyFinalTexes.TaxablePropertyValue * (TAX_RATE / 100)
                    ' UsageType here is the integer from the last floor read in the loop, or 0
                    ' when there were no floors. GetServiceTaxOld and GetEducationalCess receive
                    ' it together with the raised value.
                    PropertyFinalTexes.ServiceTax = GetServiceTaxOld(UsageType, PropertyFinalTexes.TaxablePropertyValue)
                    PropertyFinalTexes.FireTax = PropertyFinalTexes.NettTax * (FIRE_TAX_RATE / 100)
                    PropertyFinalTexes.TreeTax = PropertyFinalTexes.TaxablePropertyValue * (TREE_TAX_RATE / 100)
                    PropertyFinalTexes.EducationCess = GetEducationalCess(UsageType, PropertyFinalTexes.TaxablePropertyValue)
                    ' GrossTax sums the five old-basis components.
                    PropertyFinalTexes.GrossTax = PropertyFinalTexes.NettTax + PropertyFinalTexes.ServiceTax + PropertyFinalTexes.FireTax + PropertyFinalTexes.TreeTax + PropertyFinalTexes.EducationCess

                End If

                'Assign the values to the new row  
                drowNewRow = OldPropertyTaxTable.NewRow
                drowNewRow("PropertyID") = strPropertyId
                drowNewRow("TaxablePropertyValue") = PropertyFinalTexes.TaxablePropertyValue
                drowNewRow("NettTax") = PropertyFinalTexes.NettTax
                drowNewRow("EducationCess") = PropertyFinalTexes.EducationCess
                drowNewRow("ServiceTax") = PropertyFinalTexes.ServiceTax
                drowNewRow("FireTax") = PropertyFinalTexes.FireTax
                drowNewRow("TreeTax") = PropertyFinalTexes.TreeTax
                drowNewRow("GrossTax") = PropertyFinalTexes.GrossTax
                ' The ward is taken from PrabhagNo rather than from the property row; the two
                ' match because the query filtered on it.
                drowNewRow("WardName") = PrabhagNo
                OldPropertyTaxTable.Rows.Add(drowNewRow)

                'Floor areas table

                queryString = "SELECT OuterArea From Property_Floor Where PropertyID=" + strPropertyId
                ' Areas are queried again instead of being reused from the floor rows, again
                ' without ORDER BY.
                floorInfo = DB.ReturnDataTable(queryString)
                drowNewRow = FloorDetailsTable.NewRow
                ' Cases 0, 1 and 2 mean one, two and three floors. No floors gives -1, and four or
                ' more floors give 3 or above; neither matches a case, so all three cells keep
                ' their dash.
                Select Case floorInfo.Rows.Count - 1
                    Case 0
                        ' Areas are rounded to two decimals, half to even, so 12.345 shows as
                        ' 12.34.
                        strFloorArea1 = CStr(Math.Round(Convert.ToDecimal(floorInfo.Rows(0).Item("OuterArea")), 2))
                    Case 1
                        strFloorArea1 = CStr(Math.Round(Convert.ToDecimal(floorInfo.Rows(0).Item("OuterArea")), 2))
                        strFloorArea2 = CStr(Math.Round(Convert.ToDecimal(floorInfo.Rows(1).Item("OuterArea")), 2))
                    Case 2
                        strFloorArea1 = CStr(Math.Round(Convert.ToDecimal(floorInfo.Rows(0).Item("OuterArea")), 2))
                        strFloorArea2 = CStr(Math.Round(Convert.ToDecimal(floorInfo.Rows(1).Item("OuterArea")), 2))
                        strFloorArea3 = CStr(Math.Round(Convert.ToDecimal(floorInfo.Rows(2).Item("OuterArea")), 2))
                End Select

                drowNewRow("OuterArea1") = strFloorArea1
                drowNewRow("OuterArea2") = strFloorArea2
                drowNewRow("OuterArea3") = strFloorArea3

                ' All three report tables carry PropertyID on each of their rows.
                drowNewRow("PropertyID") = strPropertyId

                FloorDetailsTable.Rows.Add(drowNewRow)

            Next


            ' Tables join the DataSet only after every property has been processed, so the report
            ' sees nothing until the loop completes.
            ds.Tables.Add(PropertyTable)
            ds.Tables.Add(OldPropertyTaxTable)
            ds.Tables.Add(FloorDetailsTable)
            If ds.Tables.Count > 0 Then

                ' rptDemandNotice takes the whole DataSet and the viewer shows it. This is the
                ' only place where the viewer gets a source.
                rp.SetDataSource(ds)
                Me.CrystalReportViewer1.ReportSource = rp
            End If

        Catch ex As Exception
            ' Any error in any property ends the whole run with a message box. Rows built so far
            ' are not shown, and updates already sent through DB.ExecDB are not undone here.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' When the form closes, its viewer is passed to ReleaseReport.
    ''' </summary>
    Private Sub frmDemandNotice_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

''' <summary>
''' Builds the draft list for one ward. The caller sets PrabhagNo, and optionally FormNumber for a
''' single form, before the form loads; all the work runs in Load. Only these two public fields are
''' read by the load handler.
''' </summary>
Public Class frmAssessmentNakal
    ''' <summary>
    ''' When this holds text, the ward query also matches FormNumber, so only that form's rows are
    ''' processed. The match is made by the database on the quoted value.
    ''' </summary>
    Public FormNumber As String
    Public FormNumberFrom As String
    ''' <summary>
    ''' PrabhagNo filters Property_Master by NewWardNo and is also written as WardName on every
    ''' old-basis row. An empty or Nothing value becomes an empty literal in the query. A ward with
    ''' no rows leaves the loop unentered, and the report is bound with three empty tables.
    ''' </summary>
    Public PrabhagNo As String
    ''' <summary>
    ''' GrandTotal and the other P, S, E, F and T totals start at 0, and neither the load handler
    ''' nor the close handler reads or changes them. Each property's figures go into the report rows
    ''' and the database, not into these fields.
    ''' </summary>
    Public GrandTotal As Integer = 0
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0
    Public FromNo As String
    Public ToNo As String
    Public ReportType As String

    ''' <summary>
    ''' The C-prefixed totals also keep their initial 0 throughout both handlers here. Any other
    ''' value in them has to be set by the caller.
    ''' </summary>
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0
    ''' <summary>
    ''' Recalculates, stores and reports every selected property in one pass. For each property, in
    ''' order: floor values, the assessed value, slab taxes, fixed levies, the waste charge, hearing
    ''' and appeal figures, a report row, the database update and an old-basis comparison row.
    ''' </summary>
    Private Sub frmAssessmentNakal_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' One Try covers the queries, the calculation, the writes and the report binding. Any
        ' exception, whether from a missing column or a failed conversion, goes to the single
        ' message box at the end rather than being handled for each property.
        Try
            Dim SQL As String
            Dim dt As DataTable
            Dim row As DataRow
            Dim ds As DataSet
            Dim dtfloor As DataTable
            Dim dtFloors As DataTable
            Dim dtObjectionStatus As DataTable
            Dim dtSetting As DataTable
            Dim dtSetting1 As DataTable
            Dim objProperty As rptAssessmentNakal
            ' The three typed tables each get one row per property: the full draft row, the
            ' old-basis comparison and the floor areas. All three rows for one property carry the
            ' same PropertyID.
            Dim dtPropertyMaster As ReportData.PropertyMasterDataTable
            Dim dtOldTaxMaster As ReportData.OldPropertyTaxDataTable
            Dim dtFloorMaster As ReportData.FloorDetailsDataTable
            Dim lvi As FloorListViewItem
            Dim z As Integer
            Dim intRow As Integer
            Dim SecondPK As String
            Dim ZoneNumber As Decimal
            Dim NoOfToilets As Integer
            Dim NewWardNo As String
            Dim OldTaxableValue As Decimal
            Dim strname As String
            Dim Nagar_Parishad As String
            Dim strOwnerName As String
            Dim strTenantName As String
            Dim TaxableAmountOld As Decimal
            Dim intOldCarpetArea As Decimal
            Dim strLegal As String
            Dim intNewAssessment As Integer
            Dim intConstChange As Integer
            Dim intUsageChange As Integer
            Dim intTaxonRent As Integer
            Dim intOldRVRise As Integer
            Dim intTotalTaxRebate As Integer
            Dim intOpenPlot As Integer
            Dim PropertyType As String
            Dim intRebPropertyTax As Integer
            Dim intRebEducationCess As Integer
            Dim intRebVEducationCess As Integer
            Dim intRebServiceTax As Integer
            Dim intRebSwachtaTax As Integer
            Dim strOA1 As String
            Dim strOA2 As String
            Dim strOA3 As String
            Dim strConstruction As String
            Dim strUsage As String
            Dim strOuterArea As String
            Dim intFloorIndex As Integer
            Dim UsageType As Integer
            Dim ConstructionType As Integer
            Dim FloorNo As Integer
            Dim ConstructionYear As Integer
            Dim Rent As Decimal
            Dim Occupanttypes As Short
            Dim Depreciation As Integer
            Dim EducationCess As Integer
            Dim Amount1 As Integer
            Dim AmountValue As Integer
            Dim GiftRent As Integer
            Dim FireTax As Integer
            Dim GrossTax As Integer
            Dim MaintenanceExpanse As Integer
            Dim NetTax As Integer
            Dim FloorTotalValuation As Integer
            Dim ServiceTax As Integer
            Dim FloorValueAfterDepriciation As Integer
            Dim TreeTax As Integer
            Dim VEducationCess As Integer
            Dim TaxStatus As Integer
            Dim TaxableRent As Integer
            Dim Yr_Cons As Integer
            Dim OpenPlotGreaterthan1500 As Integer
            Dim OpenPlotSmallerthan1500 As Integer
            Dim ZeroField As Integer
            Dim ReducedMalkiNisaran As Integer
            Dim TotalArea As Integer
            Dim CoveredArea As Integer
            Dim MaintananceExpancse As Integer
            Dim intFireTaxrate As Integer
            Dim intBankCommissionWard As Integer
            Dim intTotalOComm As Integer
            Dim AreaBankCommission As Integer
            Dim ValuationRate As Decimal
            Dim CarpetAreaSqMt As Decimal
            Dim LValuePF As Decimal
            Dim LValueTR As Decimal
            ' These per-floor arrays are resized for each property. They hold the text that ends
            ' up one floor per line in the report cells.
            Dim ConstructionTypename() As String
            Dim strUsageTypename() As String
            Dim LBuildingYear() As String
            Dim strOuterAreas() As String
            Dim strConstructionTypeName() As String
            Dim WadhivArea As Decimal
            Dim FinalMalNisaran As Decimal
            Dim OldAreaRV As Decimal
            Dim intCoveredArea As Decimal
            Dim AmountTotal As Decimal
            Dim Wadhiv As String
            Dim FloorId As Integer
            Dim SQLFloor As String
            Dim FloorName As String
            Dim strUsage1 As String
            Dim strUsage2 As String
            Dim strUsage3 As String
            Dim strUsage4 As String
            Dim strUsage5 As String
            Dim strUsage6 As String
            Dim strPropertytype As String
            Dim TaxableAmount As Decimal
            Dim FinalTaxableValue As Decimal
            ' These are class letters for up to six floors, A or B per floor, set from the usage
            ' name. Motakainak serves the one-floor case and the numbered letters serve the rest.
            Dim Motakainak As String
            Dim Motakainak1 As String
            Dim Motakainak2 As String
            Dim Motakainak3 As String
            Dim Motakainak4 As String
            Dim Motakainak5 As String
            Dim Motakainak6 As String
            Dim EducationCessAmount As Decimal
            Dim ServiceTaxAmount As Decimal
            ' strRatel and strPTax hold the percentage labels chosen with each slab. They are text
            ' only and take no part in any arithmetic.
            Dim strRatel As String
            Dim strPTax As String
            Dim FireTaxAmount As Decimal
            Dim TreeTaxAmount As Decimal
            Dim VEducationCessAmount As Decimal
            Dim GeneralTaxAmount As Decimal
            Dim SwachtaTaxAmount As Decimal
            Dim GhanKachraTax As Integer
            Dim SQLSetting As String
            Dim BillingPeriod As String
            Dim IntBillingYear As Integer
            Dim IntBillingYear1 As Integer
            Dim TotalTax As Decimal
            Dim strTaxableValue As String
            Dim strPropertyTax As String
            Dim strEducationCess As String
            Dim strVEduCess As String
            Dim strServiceTax As String
            Dim strFireTax As String
            Dim strTreeTax As String
            Dim strSwachtaTax As String
            Dim strObjGrossTax As String
            Dim strObjStatus As String
            Dim SQLAppeal As String
            ' These are running sums over every afterobjection row for the current property, and
            ' they restart at 0 for each property.
            Dim ObjectionStatusPTotal As Integer
            Dim ObjectionStatusSTotal As Integer
            Dim ObjectionStatusETotal As Integer
            Dim ObjectionStatusFTotal As Integer
            Dim ObjectionStatusTTotal As Integer
            Dim ObjectionStatusFireTaxTotal As Integer
            Dim ObjectionStatusTreeTax As Integer
            Dim ObjectionStatusSwachtaTax As Integer
            Dim ObjectionStatusGrandTotal As Decimal
            Dim ObjectionTax As Decimal
            Dim strVRateableValue As String
            Dim strVPTax As String
            Dim strVETax As String
            Dim strVEducationCess As String
            Dim strVServiceTax As String
            Dim strVFireTax As String
            Dim strVTreeTax As String
            Dim strVSwachtaTax As String
            Dim strVGrandTotal As String
            ' These are the levies after their rebate percentages are taken off. They are the
            ' figures written back to Property_Master and shown in the Final columns.
            Dim intFinalPropertyTax As Integer
            Dim intFinalEducationCess As Integer
            Dim intFinalVEducationCess As Integer
            Dim intFinalServiceTax As Integer
            Dim intFinalSwachtaTax As Integer
            Dim SQLSetting1 As String
            Dim FinalGrossTax As Decimal
            Dim SQLUpdate As String
            ' arrTmp carries the old-basis figures for one property. A fresh instance is created
            ' for each property, so no field carries over from the previous one.
            Dim arrTmp As mdlGlobal.PropertyTaxInfo

            ' The report object and the three tables are created once per load. Every property
            ' adds rows to them, and nothing reaches the viewer until the loop has finished.
            objProperty = New rptAssessmentNakal
            dtPropertyMaster = New ReportData.PropertyMasterDataTable
            dtOldTaxMaster = New ReportData.OldPropertyTaxDataTable
            dtFloorMaster = New ReportData.FloorDetailsDataTable
            ' One FloorListViewItem is created for the whole run and reused for every floor of
            ' every property. It is used only to turn a floor number into FloorName.
            lvi = New FloorListViewItem
            ' The DataSet only groups the three filled tables so they can be handed to the report
            ' in one call.
            ds = New DataSet("ReportData")

            ' An empty FormNumber, or Nothing (which VB compares equal to ""), lists the whole
            ' ward. Quotes are doubled so the values stay inside the SQL literals.
            If FormNumber <> "" Then
                SQL = "SELECT * FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "' And FormNumber= '" & Replace(FormNumber, "'", "''") & "'  ORDER BY FormNumber ASC"
                ' Every column named in the loop below is read from these rows by name. A column
                ' missing from Property_Master throws on the first property and ends the load.
                dt = DB.ReturnDataTable(SQL)
            Else
                SQL = "SELECT * FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "' ORDER BY FormNumber ASC"
                dt = DB.ReturnDataTable(SQL)
            End If
            ' Per-property sums, the floor-area labels, the slab taxes and strUsage1 are reset at
            ' the top of each pass. The rate labels and class letters are not reset and can carry over.
            For z = 0 To dt.Rows.Count - 1
                ' The "-" placeholders reach the report only when the floor-area Select Case near
                ' the end matches no case.
                strOA1 = "-"
                strOA2 = "-"
                strOA3 = "-"
                strConstruction = "-"
                strUsage = "-"
                strOuterArea = "-"
                ' strUsage1 starts empty, so a property with no floors is never exempted because
                ' of the previous property's first usage.
                strUsage1 = ""
                ' With these zeroed, a property whose value falls in no slab, or that has no
                ' floors, gets no cess or service amount rather than the previous property's.
                EducationCessAmount = 0
                ServiceTaxAmount = 0
                ' PropertyID, as text, keys every later query and update for this property. It is
                ' placed unquoted in the floor, objection and appeal queries and quoted in the
                ' Property_Master update.
                SecondPK = dt.Rows(z)("PropertyID").ToString
                ' Convert.ToDecimal throws on DBNull, so a property row with no ZoneNumber stops
                ' the whole load. The zone is passed on to the per-floor calculation.
                ZoneNumber = Convert.ToDecimal(dt.Rows(z)("ZoneNumber"))
                ' Convert.ToInt32 on a Decimal rounds halves to even, so a stored 2.5 toilets
                ' counts as 2.
                NoOfToilets = Convert.ToInt32(Convert.ToDecimal(dt.Rows(z)("NoOfToilets")))
                NewWardNo = dt.Rows(z)("NewWardNo").ToString
                ' OldTaxableValue anchors the comparison rules. It picks TaxableAmount, is printed
                ' as the old value, sets ThreeTimesRatableValue and is raised for the old-basis
                ' row.
                OldTaxableValue = Convert.ToDecimal(dt.Rows(z)("OldTaxableValue"))
                strname = dt.Rows(z)("NewPropertyNumber").ToString
                Nagar_Parishad = dt.Rows(z)("OldPropertyNumber").ToString
                ' Owner and tenant names are cleaned by StripSpaces after the floor loop, before
                ' they go into the report row.
                strOwnerName = dt.Rows(z)("OwnerName").ToString
                strTenantName = dt.Rows(z)("TenantName").ToString

                ' This reads the same OldTaxableValue column again by row index. OldTaxableValue
                ' drives the comparisons, and this copy is used only in the open-plot test.
                TaxableAmountOld = dt.AsEnumerable().ElementAtOrDefault(z)("OldTaxableValue")
                ' This read and the Legal read rely on implicit conversion from Object, so DBNull
                ' in either column throws an InvalidCastException and ends the load.
                intOldCarpetArea = dt.AsEnumerable().ElementAtOrDefault(z)("OldCarpetArea")
                strLegal = dt.AsEnumerable().ElementAtOrDefault(z)("Legal")
                ' The flag columns are compared with CheckState values, so 1 means Checked and 0
                ' Unchecked. A stored 2 matches neither value.
                intNewAssessment = dt.Rows(z)("NewAssessment")
                intConstChange = dt.Rows(z)("ConstChange")
                intUsageChange = dt.Rows(z)("UsageChange")
                intTaxonRent = dt.Rows(z)("TaxonRent")
                intOldRVRise = dt.Rows(z)("OldRVRise")
                intTotalTaxRebate = dt.Rows(z)("TotalTaxRebate")
                intOpenPlot = dt.Rows(z)("OpenPlot")
                ' PropertyType is read as text and matched against fixed names to set the
                ' waste-collection charge. It has no part in the slab class, which comes from the
                ' floor usages.
                PropertyType = dt.Rows(z)("PropertyType")
                ' Each rebate is a whole percentage for one levy. The rebates are applied after
                ' the slab, fixed and exemption steps, just before the report row is filled.
                intRebPropertyTax = dt.Rows(z)("RebPropertyTax")
                intRebEducationCess = dt.Rows(z)("RebEducationCess")
                intRebVEducationCess = dt.Rows(z)("RebVEducationCess")
                intRebServiceTax = dt.Rows(z)("RebServiceTax")
                intRebSwachtaTax = dt.Rows(z)("RebSwachtaTax")
                ' No ORDER BY is given, so floors come in whatever order the database returns.
                ' That order decides which floor counts as first for the exemption test and how
                ' floors line up in the report cells.
                SQL = "SELECT * FROM Property_Floor where PropertyID=" & SecondPK
                dtfloor = DB.ReturnDataTable(SQL)
                ' intFloorIndex indexes the per-floor arrays in step with the floor rows and
                ' restarts at 0 for each property.
                intFloorIndex = 0
                ' These per-property figures restart at 0 so the floor loop can add into them.
                ' UsageType and ConstructionYear restart too, so a property with no floors passes
                ' 0 for both to the old-basis functions and the report row.
                UsageType = 0
                ConstructionType = 0
                FloorNo = 0
                ConstructionYear = 0
                Rent = 0
                Occupanttypes = 0
                Depreciation = 0
                EducationCess = 0
                Amount1 = 0
                AmountValue = 0
                GiftRent = 0
                FireTax = 0
                GrossTax = 0
                MaintenanceExpanse = 0
                NetTax = 0
                FloorTotalValuation = 0
                ServiceTax = 0
                FloorValueAfterDepriciation = 0
                TreeTax = 0
                VEducationCess = 0
                TaxStatus = 0
                TaxableRent = 0
                Yr_Cons = 0
                OpenPlotGreaterthan1500 = 0
                OpenPlotSmallerthan1500 = 0
                ZeroField = 0
                ReducedMalkiNisaran = 0
                TotalArea = 0
                CoveredArea = 0
                MaintananceExpancse = 0
                intFireTaxrate = 0
                intBankCommissionWard = 0
                intTotalOComm = 0
                AreaBankCommission = 0
                ValuationRate = 0
                CarpetAreaSqMt = 0
                LValuePF = 0
                LValueTR = 0

                ' The arrays are sized to the floor count. With no floors they are empty and the
                ' floor loop does nothing.
                ReDim ConstructionTypename(dtfloor.Rows.Count - 1)
                ReDim strUsageTypename(dtfloor.Rows.Count - 1)
                ReDim LBuildingYear(dtfloor.Rows.Count - 1)
                ReDim strOuterAreas(dtfloor.Rows.Count - 1)
                ReDim LBuildingYear(dtfloor.Rows.Count - 1)
                ReDim strConstructionTypeName(dtfloor.Rows.Count - 1)
                ' WadhivArea, FinalMalNisaran and OldAreaRV are Decimal sums over the floors. They
                ' restart here so one property's floors never add into the next property's totals.
                WadhivArea = 0
                FinalMalNisaran = 0
                OldAreaRV = 0
                ' Each floor row is converted, priced by CalculatePropertyTaxExtension, written
                ' back to Property_Floor and then added to the property totals, in that order.
                For Each dr As DataRow In dtfloor.Rows
                    ' OuterArea is the area handed to the calculation. It is read by implicit
                    ' conversion, so a DBNull area throws here.
                    intCoveredArea = dr("OuterArea")
                    ' Reading through Decimal and then Int32 accepts any numeric column type.
                    ' Fractions round half to even, as with the toilet count.
                    UsageType = Convert.ToInt32(Convert.ToDecimal(dr("UsageType")))
                    ConstructionType = Convert.ToInt32(Convert.ToDecimal(dr("ConstructionType")))
                    FloorNo = Convert.ToInt32(Convert.ToDecimal(dr("FloorNumber")))
                    lvi.FloorNumber = FloorNo
                    ConstructionYear = Convert.ToInt32(Convert.ToDecimal(dr("ConstructionYear")))
                    ' OccupantTypes goes through Int32 to Short, so a stored value outside the
                    ' Short range throws an OverflowException.
                    Occupanttypes = CShort(Convert.ToInt32(dr("OccupantTypes")))
                    ' Rent is the Decimal rent passed to the calculation. The calculation's
                    ' TaxableRent result, not this value, is what the tax-on-rent rule later uses.
                    Rent = Convert.ToDecimal(dr("RentAmount"))
                    AmountTotal = dr("RentAmount")
                    ' Wadhiv is taken as text and passed unchanged to the calculation, along with
                    ' OldTaxableValue.
                    Wadhiv = dr("Wadhiv")
                    ' The construction type is passed as its enum name, and the occupant type as
                    ' the enum value. The results are read through the With block that follows.
                    With mdlGlobal.CalculatePropertyTaxExtension(UsageType, CType(ConstructionType, FloorListViewItem.EConstructionType).ToString, ConstructionYear, intCoveredArea, ZoneNumber, CType(Occupanttypes, FloorListViewItem.EOccupantType), Rent, OldTaxableValue, Wadhiv)
                        ' FloorId keys the per-floor update that follows. It is read inside the
                        ' With block, but it comes from the floor row, not from the calculation
                        ' result.
                        FloorId = dr("FloorId")
                        ' Each floor's computed figures are written to Property_Floor straight
                        ' away, before the property totals exist. Opening this report therefore
                        ' changes stored floor data.
                        SQLFloor = "Update Property_Floor Set Rate = " & .ValuationRateSqMt & _
                                 ", AnnualLettingValue = " & .PropertyValue & _
                                 ", RentValue = " & .TaxableRent & _
                                 ", Depreciation = " & .MaintenanceExpanse & _
                                 ", RatableValue = " & .TaxablePropertyValue & _
                                 " Where FloorId = " & FloorId
                        ' ExecDB runs one update per floor, so a property with three floors makes
                        ' three writes before its own Property_Master update.
                        DB.ExecDB(SQLFloor)
                        ' The property totals are plain sums over the floors. OldAreaRV and
                        ' FinalMalNisaran feed the comparison with the old value further down.
                        WadhivArea = WadhivArea + .WadhivArea
                        CarpetAreaSqMt = CarpetAreaSqMt + .CarpetAreaSqMt
                        ' Rates add up across floors, so two floors rated 100 and 120 leave 220
                        ' here, not an average.
                        ValuationRate = ValuationRate + .ValuationRateSqMt
                        ' FloorTotalValuation is the undepreciated value summed over floors. It is
                        ' printed as ValueAfterDepriciation and FloorTotalValuation when the
                        ' property is not taxed on rent.
                        FloorTotalValuation = FloorTotalValuation + .PropertyValue
                        Depreciation = Depreciation + .Depriciation
                        MaintenanceExpanse = MaintenanceExpanse + .MaintenanceExpanse
                        ' FloorValueAfterDepriciation is the key total. It becomes TaxableAmount
                        ' for new assessments and is the value tested against the open-plot caps.
                        FloorValueAfterDepriciation = FloorValueAfterDepriciation + .TaxablePropertyValue
                        FinalMalNisaran = FinalMalNisaran + .ExtensionRatableValue
                        OldAreaRV = OldAreaRV + .OldAreaRV
                        ' TaxableRent sums each floor's taxable rent. The tax-on-rent rule uses it
                        ' in place of every valuation figure.
                        TaxableRent = TaxableRent + .TaxableRent
                        ' ServiceTax and EducationCess sum the per-floor amounts from the
                        ' calculation. For new assessments that are not taxed on rent, they
                        ' replace the slab amounts.
                        ServiceTax = ServiceTax + .ServiceTax
                        EducationCess = EducationCess + .EducationCess
                    End With
                    ' lvi is a single shared item. FloorName is read after FloorNumber was set on
                    ' it for this floor, so that assignment must come first.
                    FloorName = lvi.FloorName
                    ' Construction names come from the enum cast here. strConstructionTypeName
                    ' instead takes the floor name read from lvi.
                    ConstructionTypename(intFloorIndex) = CType(dr("ConstructionType"), FloorListViewItem.EConstructionType).ToString
                    ' A stored usage with no matching EUsageType member prints as its number. That
                    ' text matches none of the seven class-A names, so the floor is classed B.
                    strUsageTypename(intFloorIndex) = CType(dr("UsageType"), FloorListViewItem.EUsageType).ToString
                    ' Open-plot floors show "-" for construction and leave the building year
                    ' unset.
                    If strUsageTypename(intFloorIndex) = "OpenPlot" Then
                        ConstructionTypename(intFloorIndex) = "-"
                        strConstructionTypeName(intFloorIndex) = "-"
                    Else
                        ' The construction year is stored in the string array through implicit
                        ' conversion.
                        LBuildingYear(intFloorIndex) = dr("ConstructionYear")
                        strConstructionTypeName(intFloorIndex) = FloorName.ToString
                    End If
                    ' The outer area is kept as its raw text here, unrounded, unlike the
                    ' two-decimal areas in the floor-area table.
                    strOuterAreas(intFloorIndex) = dr("OuterArea").ToString
                    ' Once the loop ends, strUsage1 holds the first floor's usage. It drives the
                    ' exemption check and strPropertytype.
                    strUsage1 = strUsageTypename(0)
                    intFloorIndex = intFloorIndex + 1
                Next

                strOwnerName = mdlGlobal.StripSpaces(strOwnerName)
                strTenantName = mdlGlobal.StripSpaces(strTenantName)

                ' With no floors, strUsage1 is still empty, so strPropertytype is empty too.
                strPropertytype = strUsage1

                ' An old value of 0 or 1 counts as no previous assessment. Those properties, and
                ' any flagged as a new assessment, construction change or usage change, take the
                ' freshly depreciated floor value. In every branch, FinalMalNisaran is added to
                ' TaxableAmount.
                If OldTaxableValue = Decimal.Zero Or OldTaxableValue = Decimal.One Or intNewAssessment = CheckState.Checked Or intConstChange = CheckState.Checked Or intUsageChange = CheckState.Checked Then
                    ' A new assessment takes the depreciated floor value with no cap from the old
                    ' value. An old value of 1000 and a depreciated value of 5000 give 5000 before
                    ' FinalMalNisaran is added.
                    TaxableAmount = FloorValueAfterDepriciation
                    FinalTaxableValue = TaxableAmount + FinalMalNisaran
                ElseIf OldAreaRV > 1.5 * OldTaxableValue Then
                    TaxableAmount = 1.5 * OldTaxableValue
                    FinalTaxableValue = TaxableAmount + FinalMalNisaran
                ElseIf OldAreaRV < OldTaxableValue Then
                    If intOldRVRise = CheckState.Checked Then
                        ' OldTaxableValue * 0.1 is Decimal times Double, so the sum is worked out
                        ' in Double and converted back to Decimal when stored.
                        TaxableAmount = OldTaxableValue + (OldTaxableValue * 0.1)
                    Else
                        TaxableAmount = OldTaxableValue
                    End If

                    FinalTaxableValue = TaxableAmount + FinalMalNisaran
                Else
                    ' Between the old value and 1.5 times it, both ends included, the old-area
                    ' value stands. For example, an old value of 1000 with OldAreaRV 1200 gives
                    ' 1200.
                    TaxableAmount = OldAreaRV
                    FinalTaxableValue = TaxableAmount + FinalMalNisaran
                End If

                ' This applies only to open plots with no old value. Both caps replace
                ' FinalTaxableValue outright, so FinalMalNisaran is not added. The test uses the
                ' depreciated floor value, but the fallback is TaxableAmount. A carpet area of
                ' zero or less leaves the value from the step above unchanged.
                If intOpenPlot = CheckState.Checked And TaxableAmountOld = 0 Then
                    ' A carpet area of exactly 1500 takes the lower band. This case needs a zero
                    ' old value, so TaxableAmount here equals the depreciated floor value. An area
                    ' of 1000 with a value of 1200 therefore becomes 1004, and one with a value of
                    ' 900 stays 900.
                    If CarpetAreaSqMt > 0 And CarpetAreaSqMt <= 1500 Then
                        If FloorValueAfterDepriciation > 1004 Then
                            FinalTaxableValue = 1004
                        Else
                            FinalTaxableValue = TaxableAmount
                        End If
                    ElseIf CarpetAreaSqMt > 1500 Then
                        ' Above 1500, a depreciated value of 2500 is capped at 1950, while a value
                        ' of 1800 stays 1800.
                        If FloorValueAfterDepriciation > 1950 Then
                            FinalTaxableValue = 1950
                        Else
                            FinalTaxableValue = TaxableAmount
                        End If
                    End If
                End If
                ' Taxing on rent overrides every rule above, including the open-plot caps. For
                ' example, rent of 12000 gives 12000 - 1200 = 10800. Halves round to even.
                If intTaxonRent = CheckState.Checked Then
                    FinalTaxableValue = Math.Round(TaxableRent - (TaxableRent * 0.1), 0)
                End If
                ' The slab rates are chosen by the number of floor rows, from one to six. With no
                ' floors, more than six floors, or a FinalTaxableValue of 75 or less, no branch
                ' runs. EducationCessAmount and ServiceTaxAmount then stay 0; strRatel and strPTax are not
                ' reset per property, so they keep the previous property's values.
                If dtfloor.Rows.Count <= 1 And dtfloor.Rows.Count > 0 Then
                    ' strUsage1 is set again to the same first-floor usage it already held from
                    ' the floor loop.
                    strUsage1 = strUsageTypename(0)
                    ' A floor is class A when its usage name is one of these seven, and class B
                    ' otherwise. The test compares enum names as text, so renaming an EUsageType
                    ' member moves floors between classes.
                    If strUsage1 = "Residential" Or strUsage1 = "NoUses" Or strUsage1 = "Toilet" Or strUsage1 = "OpenPlot" Or strUsage1 = "OpenTerrace" Or strUsage1 = "Educational" Or strUsage1 = "Gotha" Then
                        ' Motakainak is used only in the one-floor case. The numbered letters in
                        ' the later cases keep their values between properties, but each one that
                        ' is tested is set first in the same pass.
                        Motakainak = "A"
                    Else
                        Motakainak = "B"
                    End If
                    If Motakainak = "A" Then
                        ' Each band excludes its lower bound and includes its upper bound, so 150
                        ' falls in the lowest band and 150.01 in the next. The product is a
                        ' Double, and Math.Round rounds halves to even: 2% of 125 is 2.5 and gives
                        ' 2.
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            ' In class A, a value of 100 gives 2, 4000 gives 200 and 8000 gives
                            ' 480. ServiceTaxAmount stays 0 in every A band.
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            ' The labels have to be changed together with the multipliers, because
                            ' nothing ties the text to the rate actually used.
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    ElseIf Motakainak = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    End If
                ElseIf dtfloor.Rows.Count <= 2 And dtfloor.Rows.Count > 1 Then
                    strUsage1 = strUsageTypename(0)
                    strUsage2 = strUsageTypename(1)
                    If strUsage1 = "Residential" Or strUsage1 = "NoUses" Or strUsage1 = "Toilet" Or strUsage1 = "OpenPlot" Or strUsage1 = "OpenTerrace" Or strUsage1 = "Educational" Or strUsage1 = "Gotha" Then
                        Motakainak1 = "A"
                    Else
                        Motakainak1 = "B"
                    End If
                    If strUsage2 = "Residential" Or strUsage2 = "NoUses" Or strUsage2 = "Toilet" Or strUsage2 = "OpenPlot" Or strUsage2 = "OpenTerrace" Or strUsage2 = "Educational" Or strUsage2 = "Gotha" Then
                        Motakainak2 = "A"
                    Else
                        Motakainak2 = "B"
                    End If

                    ' Across these branches the result is: if every floor is A, the A slabs apply;
                    ' if any floor is B, the B slabs apply. For a value of 2000 that is 4% = 80
                    ' with no cess under A, or 8% = 160 plus a 2% cess of 40 under B.
                    If Motakainak1 = "A" And Motakainak2 = "A" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    ElseIf Motakainak1 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    ElseIf Motakainak1 = "B" Or Motakainak2 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    Else
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    End If
                ElseIf dtfloor.Rows.Count <= 3 And dtfloor.Rows.Count > 2 Then
                    strUsage1 = strUsageTypename(0)
                    strUsage2 = strUsageTypename(1)
                    strUsage3 = strUsageTypename(2)
                    If strUsage1 = "Residential" Or strUsage1 = "NoUses" Or strUsage1 = "Toilet" Or strUsage1 = "OpenPlot" Or strUsage1 = "OpenTerrace" Or strUsage1 = "Educational" Or strUsage1 = "Gotha" Then
                        Motakainak1 = "A"
                    Else
                        Motakainak1 = "B"
                    End If
                    If strUsage2 = "Residential" Or strUsage2 = "NoUses" Or strUsage2 = "Toilet" Or strUsage2 = "OpenPlot" Or strUsage2 = "OpenTerrace" Or strUsage2 = "Educational" Or strUsage2 = "Gotha" Then
                        Motakainak2 = "A"
                    Else
                        Motakainak2 = "B"
                    End If
                    If strUsage3 = "Residential" Or strUsage3 = "NoUses" Or strUsage3 = "Toilet" Or strUsage3 = "OpenPlot" Or strUsage3 = "OpenTerrace" Or strUsage3 = "Educational" Or strUsage3 = "Gotha" Then
                        Motakainak3 = "A"
                    Else
                        Motakainak3 = "B"
                    End If
                    ' The A table needs all three floors to be class A.
                    If Motakainak1 = "A" And Motakainak2 = "A" And Motakainak3 = "A" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    ElseIf Motakainak1 = "B" And Motakainak2 = "B" And Motakainak3 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    ElseIf Motakainak1 = "B" Or Motakainak2 = "B" Or Motakainak3 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    Else
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    End If
                ElseIf dtfloor.Rows.Count <= 4 And dtfloor.Rows.Count > 3 Then
                    strUsage1 = strUsageTypename(0)
                    strUsage2 = strUsageTypename(1)
                    strUsage3 = strUsageTypename(2)
                    strUsage4 = strUsageTypename(3)
                    If strUsage1 = "Residential" Or strUsage1 = "NoUses" Or strUsage1 = "Toilet" Or strUsage1 = "OpenPlot" Or strUsage1 = "OpenTerrace" Or strUsage1 = "Educational" Or strUsage1 = "Gotha" Then
                        Motakainak1 = "A"
                    Else
                        Motakainak1 = "B"
                    End If
                    If strUsage2 = "Residential" Or strUsage2 = "NoUses" Or strUsage2 = "Toilet" Or strUsage2 = "OpenPlot" Or strUsage2 = "OpenTerrace" Or strUsage2 = "Educational" Or strUsage2 = "Gotha" Then
                        Motakainak2 = "A"
                    Else
                        Motakainak2 = "B"
                    End If
                    If strUsage3 = "Residential" Or strUsage3 = "NoUses" Or strUsage3 = "Toilet" Or strUsage3 = "OpenPlot" Or strUsage3 = "OpenTerrace" Or strUsage3 = "Educational" Or strUsage3 = "Gotha" Then
                        Motakainak3 = "A"
                    Else
                        Motakainak3 = "B"
                    End If
                    If strUsage4 = "Residential" Or strUsage4 = "NoUses" Or strUsage4 = "Toilet" Or strUsage4 = "OpenPlot" Or strUsage4 = "OpenTerrace" Or strUsage4 = "Educational" Or strUsage4 = "Gotha" Then
                        Motakainak4 = "A"
                    Else
                        Motakainak4 = "B"
                    End If
                    ' The A table applies only when all four letters are A.
                    If Motakainak1 = "A" And Motakainak2 = "A" And Motakainak3 = "A" And Motakainak4 = "A" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    ElseIf Motakainak1 = "B" And Motakainak2 = "B" And Motakainak3 = "B" And Motakainak4 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    ElseIf Motakainak1 = "B" Or Motakainak2 = "B" Or Motakainak3 = "B" Or Motakainak4 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    Else
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    End If
                ElseIf dtfloor.Rows.Count <= 5 And dtfloor.Rows.Count > 4 Then
                    strUsage1 = strUsageTypename(0)
                    strUsage2 = strUsageTypename(1)
                    strUsage3 = strUsageTypename(2)
                    strUsage4 = strUsageTypename(3)
                    strUsage5 = strUsageTypename(4)
                    If strUsage1 = "Residential" Or strUsage1 = "NoUses" Or strUsage1 = "Toilet" Or strUsage1 = "OpenPlot" Or strUsage1 = "OpenTerrace" Or strUsage1 = "Educational" Or strUsage1 = "Gotha" Then
                        Motakainak1 = "A"
                    Else
                        Motakainak1 = "B"
                    End If
                    If strUsage2 = "Residential" Or strUsage2 = "NoUses" Or strUsage2 = "Toilet" Or strUsage2 = "OpenPlot" Or strUsage2 = "OpenTerrace" Or strUsage2 = "Educational" Or strUsage2 = "Gotha" Then
                        Motakainak2 = "A"
                    Else
                        Motakainak2 = "B"
                    End If
                    If strUsage3 = "Residential" Or strUsage3 = "NoUses" Or strUsage3 = "Toilet" Or strUsage3 = "OpenPlot" Or strUsage3 = "OpenTerrace" Or strUsage3 = "Educational" Or strUsage3 = "Gotha" Then
                        Motakainak3 = "A"
                    Else
                        Motakainak3 = "B"
                    End If
                    If strUsage4 = "Residential" Or strUsage4 = "NoUses" Or strUsage4 = "Toilet" Or strUsage4 = "OpenPlot" Or strUsage4 = "OpenTerrace" Or strUsage4 = "Educational" Or strUsage4 = "Gotha" Then
                        Motakainak4 = "A"
                    Else
                        Motakainak4 = "B"
                    End If
                    If strUsage5 = "Residential" Or strUsage5 = "NoUses" Or strUsage5 = "Toilet" Or strUsage5 = "OpenPlot" Or strUsage5 = "OpenTerrace" Or strUsage5 = "Educational" Or strUsage5 = "Gotha" Then
                        Motakainak5 = "A"
                    Else
                        Motakainak5 = "B"
                    End If
                    If Motakainak1 = "A" And Motakainak2 = "A" And Motakainak3 = "A" And Motakainak4 = "A" And Motakainak5 = "A" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    ElseIf Motakainak1 = "B" And Motakainak2 = "B" And Motakainak3 = "B" And Motakainak4 = "B" And Motakainak5 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    ElseIf Motakainak1 = "B" Or Motakainak2 = "B" Or Motakainak3 = "B" Or Motakainak4 = "B" Or Motakainak5 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    Else
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    End If
                ElseIf dtfloor.Rows.Count <= 6 And dtfloor.Rows.Count > 5 Then
                    strUsage1 = strUsageTypename(0)
                    strUsage2 = strUsageTypename(1)
                    strUsage3 = strUsageTypename(2)
                    strUsage4 = strUsageTypename(3)
                    strUsage5 = strUsageTypename(4)
                    strUsage6 = strUsageTypename(5)
                    If strUsage1 = "Residential" Or strUsage1 = "NoUses" Or strUsage1 = "Toilet" Or strUsage1 = "OpenPlot" Or strUsage1 = "OpenTerrace" Or strUsage1 = "Educational" Or strUsage1 = "Gotha" Then
                        Motakainak1 = "A"
                    Else
                        Motakainak1 = "B"
                    End If
                    If strUsage2 = "Residential" Or strUsage2 = "NoUses" Or strUsage2 = "Toilet" Or strUsage2 = "OpenPlot" Or strUsage2 = "OpenTerrace" Or strUsage2 = "Educational" Or strUsage2 = "Gotha" Then
                        Motakainak2 = "A"
                    Else
                        Motakainak2 = "B"
                    End If
                    If strUsage3 = "Residential" Or strUsage3 = "NoUses" Or strUsage3 = "Toilet" Or strUsage3 = "OpenPlot" Or strUsage3 = "OpenTerrace" Or strUsage3 = "Educational" Or strUsage3 = "Gotha" Then
                        Motakainak3 = "A"
                    Else
                        Motakainak3 = "B"
                    End If
                    If strUsage4 = "Residential" Or strUsage4 = "NoUses" Or strUsage4 = "Toilet" Or strUsage4 = "OpenPlot" Or strUsage4 = "OpenTerrace" Or strUsage4 = "Educational" Or strUsage4 = "Gotha" Then
                        Motakainak4 = "A"
                    Else
                        Motakainak4 = "B"
                    End If
                    If strUsage5 = "Residential" Or strUsage5 = "NoUses" Or strUsage5 = "Toilet" Or strUsage5 = "OpenPlot" Or strUsage5 = "OpenTerrace" Or strUsage5 = "Educational" Or strUsage5 = "Gotha" Then
                        Motakainak5 = "A"
                    Else
                        Motakainak5 = "B"
                    End If
                    If strUsage6 = "Residential" Or strUsage6 = "NoUses" Or strUsage6 = "Toilet" Or strUsage6 = "OpenPlot" Or strUsage6 = "OpenTerrace" Or strUsage6 = "Educational" Or strUsage6 = "Gotha" Then
                        Motakainak6 = "A"
                    Else
                        Motakainak6 = "B"
                    End If
                    If Motakainak1 = "A" And Motakainak2 = "A" And Motakainak3 = "A" And Motakainak4 = "A" And Motakainak5 = "A" And Motakainak6 = "A" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    ElseIf Motakainak1 = "B" And Motakainak2 = "B" And Motakainak3 = "B" And Motakainak4 = "B" And Motakainak5 = "B" And Motakainak6 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    ElseIf Motakainak1 = "B" Or Motakainak2 = "B" Or Motakainak3 = "B" Or Motakainak4 = "B" Or Motakainak5 = "B" Or Motakainak6 = "B" Then
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                            strRatel = "4%"
                            strPTax = "1%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                            strRatel = "6%"
                            strPTax = "1.5%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.08), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            strRatel = "8%"
                            strPTax = "2%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.1), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                            strRatel = "10%"
                            strPTax = "2.5%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.12), 0)
                            ServiceTaxAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            strRatel = "12%"
                            strPTax = "3%"
                        End If
                    Else
                        If FinalTaxableValue > 75 And FinalTaxableValue <= 150 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.02), 0)
                            ServiceTaxAmount = 0
                            strRatel = "2%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 150 And FinalTaxableValue <= 300 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.03), 0)
                            ServiceTaxAmount = 0
                            strRatel = "3%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 300 And FinalTaxableValue <= 3000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.04), 0)
                            ServiceTaxAmount = 0
                            strRatel = "4%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 3000 And FinalTaxableValue <= 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.05), 0)
                            ServiceTaxAmount = 0
                            strRatel = "5%"
                            strPTax = "0%"
                        ElseIf FinalTaxableValue > 6000 Then
                            EducationCessAmount = Math.Round((FinalTaxableValue * 0.06), 0)
                            ServiceTaxAmount = 0
                            strRatel = "6%"
                            strPTax = "0%"
                        End If
                    End If
                End If
                ' For properties not taxed on rent, not open plots, and meeting the new-assessment
                ' test, the slab results are discarded. EducationCessAmount takes the floor-summed
                ' EducationCess, ServiceTaxAmount takes the floor-summed ServiceTax from the
                ' per-floor calculation, and the rate labels are blanked. This step has to stay
                ' after the slab block.
                If intTaxonRent = CheckState.Unchecked Then
                    ' Both this test and the cap test treat only 1 as an open plot, so any other
                    ' stored value behaves like 0 in both places.
                    If intOpenPlot <> CheckState.Checked Then
                        ' This is the same test used when choosing TaxableAmount above; change
                        ' both together.
                        If OldTaxableValue = Decimal.Zero Or OldTaxableValue = Decimal.One Or intNewAssessment = CheckState.Checked Or intConstChange = CheckState.Checked Or intUsageChange = CheckState.Checked Then
                            strRatel = " "
                            strPTax = " "
                            ' EducationCess is the Integer sum of the per-floor results, so the
                            ' amount here is whatever those results added up to, before any
                            ' rebate.
                            EducationCessAmount = EducationCess
                            ServiceTaxAmount = ServiceTax
                        End If
                    End If
                End If
                ' Exemption depends only on the first floor's usage or on the total-rebate flag.
                ' It zeroes the slab figures as well, overriding the step above. Each "0" string
                ' converts to Decimal zero.
                If strUsage1 = "Temple" Or strUsage1 = "Church" Or strUsage1 = "Mosque" Or strUsage1 = "BuddhVihar" Or strUsage1 = "Gurudwara" Or strUsage1 = "Cemetry" Or strUsage1 = "NagarParishad" Or intTotalTaxRebate = CheckState.Checked Then
                    FireTaxAmount = "0"
                    TreeTaxAmount = "0"
                    VEducationCessAmount = "0"
                    EducationCessAmount = "0"
                    ServiceTaxAmount = "0"
                    GeneralTaxAmount = "0"
                    SwachtaTaxAmount = "0"
                Else
                    ' These levies are each a rounded share of FinalTaxableValue. For a value of
                    ' 2000: fire 30, tree 20, VEducationCess 50 and general 460. The sanitation
                    ' charge is 30 per toilet regardless of value, so 2 toilets give 60.
                    FireTaxAmount = Math.Round((FinalTaxableValue * 0.015), 0)
                    TreeTaxAmount = Math.Round((FinalTaxableValue * 0.01), 0)
                    VEducationCessAmount = Math.Round((FinalTaxableValue * 0.025), 0)
                    ' VB's / is floating division, so TAX_RATE / 100 keeps its fraction even when
                    ' TAX_RATE is an integer. The product is then rounded half to even.
                    GeneralTaxAmount = Math.Round((FinalTaxableValue * (TAX_RATE / 100)), 0)
                    ' NoOfToilets is already a whole number, so this needs no rounding, and 0
                    ' toilets give 0.
                    SwachtaTaxAmount = NoOfToilets * 30
                End If

                ' The waste-collection charge is a flat amount set by PropertyType. It applies
                ' only when the billing period starts in 2021 or later. A PropertyType not named
                ' below keeps the 0 set here.
                GhanKachraTax = 0
                dtSetting = New DataTable
                SQLSetting = "Select * From Settings"
                dtSetting = DB.ReturnDataTable(SQLSetting)
                ' BillPeriod must hold at least nine characters, with four-digit years at
                ' positions 0 and 5. A shorter or non-numeric value throws and ends the whole load
                ' at the message box. Only the first Settings row is used, and an empty table also
                ' throws. Settings are read again for every property.
                BillingPeriod = dtSetting.Rows(0)("BillPeriod").ToString
                IntBillingYear = BillingPeriod.Substring(0, 4)
                IntBillingYear1 = BillingPeriod.Substring(5, 4)
                If IntBillingYear < 2021 Then
                    GhanKachraTax = 0
                ElseIf IntBillingYear >= 2021 Then
                    ' Math.Round of a whole number returns it unchanged, so each branch is a flat
                    ' amount. For example, Residential gets 180, Educational 540 and WeddingHall
                    ' 3600.
                    If PropertyType = "Residential" Then
                        GhanKachraTax = Math.Round(180, 0)
                    ElseIf PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" Or PropertyType = "Industrial" Or PropertyType = "Garage" Then
                        GhanKachraTax = Math.Round(360, 0)
                    ElseIf PropertyType = "Educational" Then
                        GhanKachraTax = Math.Round(540, 0)
                    ElseIf PropertyType = "Hotel" Or PropertyType = "Godown" Then
                        GhanKachraTax = Math.Round(720, 0)
                    ElseIf PropertyType = "WeddingHall" Then
                        GhanKachraTax = Math.Round(3600, 0)
                    ElseIf PropertyType = "Hospital" Then
                        GhanKachraTax = Math.Round(720, 0)
                    ElseIf PropertyType = "GovtInst" Or PropertyType = "NagarParishad" Then
                        GhanKachraTax = Math.Round(540, 0)
                    ElseIf PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" Or PropertyType = "Church" Or PropertyType = "UC" Then
                        GhanKachraTax = Math.Round(0, 0)
                    End If
                End If

                ' Any row in Objection marks the property as under hearing. Its figures come from
                ' the stored Final columns as loaded at the start, not from this run's
                ' recalculation. dtfloor is reused for these rows; the floor rows are not needed
                ' after this point, and the floor areas are fetched again below.
                SQL = "SELECT * FROM Objection where PropertyID=" & SecondPK
                dtfloor = DB.ReturnDataTable(SQL)
                ' dt was read before any update in this run, so FinalGrossTax here is the figure
                ' stored by an earlier run, not the one written at the end of this pass. That
                ' stored figure leaves out the waste-collection charge (see the update below), so
                ' GhanKachraTax is added back to give the hearing total.
                TotalTax = dt.Rows(z)("FinalGrossTax") + GhanKachraTax
                ' Only whether the Objection query returned rows matters here; none of its columns
                ' are read.
                If dtfloor.Rows.Count > 0 Then
                    strTaxableValue = dt.Rows(z)("FinalTaxableValue").ToString
                    strPropertyTax = dt.Rows(z)("FinalPropertyTax").ToString
                    strEducationCess = dt.Rows(z)("FinalEducationCess").ToString
                    strVEduCess = dt.Rows(z)("FinalVEducationCess").ToString
                    strServiceTax = dt.Rows(z)("FinalServiceTax").ToString
                    strFireTax = dt.Rows(z)("FinalFireTax").ToString
                    strTreeTax = dt.Rows(z)("FinalTreeTax").ToString
                    strSwachtaTax = dt.Rows(z)("FinalSwachtaTax").ToString
                    ' TotalTax is Decimal and is stored as its text form for the report.
                    strObjGrossTax = TotalTax
                    strObjStatus = "Hearing"
                Else
                    strPropertyTax = " "
                    strTaxableValue = " "
                    strEducationCess = " "
                    strVEduCess = " "
                    strServiceTax = " "
                    strFireTax = " "
                    strTreeTax = " "
                    strSwachtaTax = " "
                    strObjGrossTax = " "
                    strObjStatus = " "
                End If

                ' Appeal rows come from afterobjection, apart from the Objection rows that mark a
                ' hearing. A property can have both, either or neither.
                SQLAppeal = "Select * From afterobjection Where PropertyId =" & SecondPK
                dtObjectionStatus = DB.ReturnDataTable(SQLAppeal)

                ObjectionStatusPTotal = 0
                ObjectionStatusSTotal = 0
                ObjectionStatusETotal = 0
                ObjectionStatusFTotal = 0
                ObjectionStatusTTotal = 0
                ObjectionStatusFireTaxTotal = 0
                ObjectionStatusTreeTax = 0
                ObjectionStatusSwachtaTax = 0
                ObjectionStatusGrandTotal = 0

                ' All appeal rows for the property are summed. Each value is turned into text and
                ' converted back by late binding, so a null column becomes an empty string, which
                ' throws and ends the load.
                For intRow = 0 To dtObjectionStatus.Rows.Count - 1
                    ' The sums from PTotal through SwachtaTax are Integer. Each string is
                    ' converted to Double, and storing the sum rounds half to even, so a stored
                    ' 10.5 added to 0 gives 10. The grand total is Decimal and keeps fractions.
                    ObjectionStatusPTotal = ObjectionStatusPTotal + dtObjectionStatus.Rows(intRow)("RateableValue").ToString
                    ObjectionStatusSTotal = ObjectionStatusSTotal + dtObjectionStatus.Rows(intRow)("PropertyTax").ToString
                    ObjectionStatusETotal = ObjectionStatusETotal + dtObjectionStatus.Rows(intRow)("EducationCess").ToString
                    ObjectionStatusFTotal = ObjectionStatusFTotal + dtObjectionStatus.Rows(intRow)("VEducationCess").ToString
                    ObjectionStatusTTotal = ObjectionStatusTTotal + dtObjectionStatus.Rows(intRow)("ServiceTax").ToString
                    ObjectionStatusFireTaxTotal = ObjectionStatusFireTaxTotal + dtObjectionStatus.Rows(intRow)("FireTax").ToString
                    ObjectionStatusTreeTax = ObjectionStatusTreeTax + dtObjectionStatus.Rows(intRow)("TreeTax").ToString
                    ObjectionStatusSwachtaTax = ObjectionStatusSwachtaTax + dtObjectionStatus.Rows(intRow)("SwachtaTax").ToString
                    ObjectionStatusGrandTotal = ObjectionStatusGrandTotal + dtObjectionStatus.Rows(intRow)("GrossTax").ToString
                Next

                ' The appeal total gets this run's waste charge added, just as the hearing total
                ' does.
                ObjectionTax = ObjectionStatusGrandTotal + GhanKachraTax
                ' A single space, not an empty string, means "no figure". The waste-charge columns
                ' further down test for exactly " ", so the marker must match in both places.
                If dtObjectionStatus.Rows.Count > 0 Then
                    ' The Integer and Decimal sums become text here through implicit conversion.
                    strVRateableValue = ObjectionStatusPTotal
                    strVPTax = ObjectionStatusSTotal
                    strVETax = ObjectionStatusETotal
                    strVEducationCess = ObjectionStatusFTotal
                    strVServiceTax = ObjectionStatusTTotal
                    strVFireTax = ObjectionStatusFireTaxTotal
                    strVTreeTax = ObjectionStatusTreeTax
                    strVSwachtaTax = ObjectionStatusSwachtaTax
                    strVGrandTotal = ObjectionTax
                Else
                    strVRateableValue = " "
                    strVPTax = " "
                    strVETax = " "
                    strVEducationCess = " "
                    strVServiceTax = " "
                    strVFireTax = " "
                    strVTreeTax = " "
                    strVSwachtaTax = " "
                    strVGrandTotal = " "
                End If

                ''Insert A Record

                row = dtPropertyMaster.NewRow
                ' Columns are filled by name. A name missing from the typed PropertyMaster table
                ' throws an ArgumentException and ends the load.
                row.Item("PropertyID") = SecondPK
                row.Item("ZoneNo") = ZoneNumber
                row.Item("NewWardNo") = NewWardNo
                ' Legal is held as text but compared as a number. "0" prints Y, any other number
                ' prints N, and non-numeric text throws.
                If strLegal = 0.0 Then
                    row.Item("Legal") = "Y"
                Else
                    row.Item("Legal") = "N"
                End If
                ' Each rebate is a whole percentage deducted from a levy, with the deduction
                ' rounded. For example, a levy of 230 with a rebate of 10 gives 230 - 23 = 207. A
                ' rebate of 100 zeroes the levy, and 0 leaves it unchanged.
                intFinalPropertyTax = GeneralTaxAmount - Math.Round(GeneralTaxAmount * intRebPropertyTax / 100)
                intFinalEducationCess = EducationCessAmount - Math.Round(EducationCessAmount * intRebEducationCess / 100)
                intFinalVEducationCess = VEducationCessAmount - Math.Round(VEducationCessAmount * intRebVEducationCess / 100)
                intFinalServiceTax = ServiceTaxAmount - Math.Round(ServiceTaxAmount * intRebServiceTax / 100)
                intFinalSwachtaTax = SwachtaTaxAmount - Math.Round(SwachtaTaxAmount * intRebSwachtaTax / 100)
                row.Item("NewPropertyNumber") = strname
                row.Item("OldPropertyNumber") = Nagar_Parishad
                ' The old value is copied straight from the row as loaded, which is the same
                ' figure as OldTaxableValue.
                row.Item("OldRatableValue") = dt.AsEnumerable().ElementAtOrDefault(z)("OldTaxableValue")
                ' ConstructionYear holds the last floor's year from the floor loop, or 0 when the
                ' property has no floors.
                row.Item("ConstructionYear") = ConstructionYear
                row.Item("OwnerName") = strOwnerName
                row.Item("TenantName") = strTenantName
                ' Properties taxed on rent show the rent, a 10% maintenance deduction and the
                ' remainder. For example, 12000 shows as 12000, 1200 and 10800.
                If intTaxonRent = CheckState.Checked Then
                    row.Item("ValueAfterDepriciation") = TaxableRent
                    row.Item("MaintenanceExpanse") = TaxableRent - FinalTaxableValue
                    row.Item("FinalTaxableValue") = FinalTaxableValue
                    row.Item("TaxablePropertyValue") = FinalTaxableValue
                Else
                    row.Item("ValueAfterDepriciation") = FloorTotalValuation
                    row.Item("MaintenanceExpanse") = MaintenanceExpanse
                    row.Item("FinalTaxableValue") = FinalTaxableValue
                    ' When the property is not taxed on rent, TaxablePropertyValue shows the
                    ' depreciated floor total while FinalTaxableValue shows the value the rules
                    ' chose. The two differ whenever the old value or a cap decided the result.
                    row.Item("TaxablePropertyValue") = FloorValueAfterDepriciation
                End If
                ' NetTax, FireTax, TreeTax and GrossTax are only set to 0 at the top of the pass,
                ' so these columns receive 0. EducationCess and ServiceTax carry the floor sums.
                row.Item("NettTax") = NetTax
                row.Item("EducationCess") = EducationCess
                row.Item("ServiceTax") = ServiceTax
                row.Item("FireTax") = FireTax
                row.Item("TreeTax") = TreeTax
                ' This column always gets "0". The charge actually computed goes to
                ' GrandGhankachraTax below.
                row.Item("GhanKachra") = "0"
                row.Item("GrossTax") = GrossTax
                row.Item("TotalAreaSqMt") = CarpetAreaSqMt
                row.Item("FloorTotalValuation") = FloorTotalValuation
                row.Item("NonRentedFloorsValuation") = FloorTotalValuation
                row.Item("TotalDepriciation") = Depreciation
                row.Item("OldCarpetArea") = intOldCarpetArea
                row.Item("TotalRent") = TaxableRent
                ' This holds 1.5 times the old value, the same cap used when choosing
                ' TaxableAmount.
                row.Item("ThreeTimesRatableValue") = 1.5 * OldTaxableValue
                row.Item("FinalMalNisaran") = FinalMalNisaran
                ' WadhivArea, summed over the floors, goes into the square-feet column as it
                ' stands; no unit conversion happens here.
                row.Item("TotalAreaSqFt") = WadhivArea
                ' Several columns hold figures other than their names suggest. OldPropertyTax gets
                ' the rebated VEducationCess and FinalGhanKachra gets the rebated sanitation
                ' charge, so the report layout has to read them that way.
                row.Item("FinalNetTax") = intFinalPropertyTax
                row.Item("FinalEduCess") = intFinalEducationCess
                row.Item("OldPropertyTax") = intFinalVEducationCess
                row.Item("FinalServiceTax") = intFinalServiceTax
                ' Tree and fire taxes have no rebate field, so they go into the row unchanged.
                row.Item("FinalTreeTax") = TreeTaxAmount
                row.Item("FinalFireTax") = FireTaxAmount
                row.Item("FinalGhanKachra") = intFinalSwachtaTax
                ' For example, a general tax of 460, cess of 80, VEducationCess of 50, fire tax of
                ' 30, tree tax of 20, sanitation charge of 60, no service tax and a waste charge
                ' of 180 give 880.
                row.Item("FinalGrossTax") = intFinalPropertyTax + intFinalServiceTax + intFinalEducationCess + intFinalVEducationCess + FireTaxAmount + TreeTaxAmount + intFinalSwachtaTax + GhanKachraTax

                row.Item("OldTaxableValue") = OldTaxableValue
                ' The hearing columns carry the stored figures as loaded at the start, or a single
                ' space when the property has no objection.
                row.Item("ObjTaxableValue") = strTaxableValue
                row.Item("ObjNetTax") = strPropertyTax
                row.Item("ObjEduCess") = strEducationCess
                row.Item("ObjVEduCess") = strVEduCess
                row.Item("ObjServiceTax") = strServiceTax
                row.Item("ObjTreeTax") = strTreeTax
                row.Item("ObjFireTax") = strFireTax
                row.Item("ObjGhanKachra") = strSwachtaTax
                row.Item("ObjGrossTax") = strObjGrossTax
                ' The appeal columns carry the summed afterobjection figures, or a single space
                ' when there are no appeal rows.
                row.Item("AppealTaxableValue") = strVRateableValue
                row.Item("AppealNetTax") = strVPTax
                row.Item("AppealEduCess") = strVETax
                row.Item("AppealVEduCess") = strVEducationCess
                row.Item("AppealServiceTax") = strVServiceTax
                row.Item("AppealTreeTax") = strVTreeTax
                row.Item("AppealFireTax") = strVFireTax
                row.Item("AppealGhanKachra") = strVSwachtaTax
                row.Item("AppealGrossTax") = strVGrandTotal
                row.Item("HearingText") = strObjStatus

                ' The hearing and appeal columns get the waste charge only when their own block
                ' above was filled in.
                If strTaxableValue <> " " Then
                    row.Item("FinalGhanKachraVTax") = GhanKachraTax
                Else
                    row.Item("FinalGhanKachraVTax") = " "
                End If
                If strVPTax <> " " Then
                    row.Item("ThakbakiGhankachraTax") = GhanKachraTax
                Else
                    row.Item("ThakbakiGhankachraTax") = " "
                End If

                ' GrandGhankachraTax always gets this run's charge, whether or not a hearing or
                ' appeal exists.
                row.Item("GrandGhankachraTax") = GhanKachraTax

                ' A second Settings read supplies the heading fields, and only its first row is
                ' used. An empty Settings table would already have thrown when the billing period
                ' was read.
                dtSetting1 = New DataTable
                SQLSetting1 = "Select * From Settings"
                dtSetting1 = DB.ReturnDataTable(SQLSetting1)
                row.Item("CouncilName") = dtSetting1.Rows(0)("CouncilName").ToString
                row.Item("DistrictName") = dtSetting1.Rows(0)("DistrictName").ToString
                row.Item("Session") = dtSetting1.Rows(0)("Session").ToString

                ' The stored FinalGrossTax leaves out GhanKachraTax, while the report's
                ' FinalGrossTax above includes it. The hearing total on a later run relies on this
                ' and adds the charge back. If either sum changes, keep the two in step.
                FinalGrossTax = intFinalPropertyTax + intFinalServiceTax + intFinalEducationCess + intFinalVEducationCess + FireTaxAmount + TreeTaxAmount + intFinalSwachtaTax
                ' Each property is written back as it is processed, before the report row is
                ' complete. If a later property throws, the floors and properties already written
                ' stay updated, and only the message is shown.
                SQLUpdate = "Update Property_Master Set FinalTaxableValue = '" & FinalTaxableValue & "', TotalCarpetArea = '" & CarpetAreaSqMt & _
                "', FinalPropertyTax = '" & intFinalPropertyTax & "', FinalEducationCess = '" & intFinalEducationCess & _
                "', FinalVEducationCess = '" & intFinalVEducationCess & " ', FinalServiceTax = ' " & intFinalServiceTax & _
                " ', FinalTreeTax =' " & TreeTaxAmount & "',  FinalFireTax = '" & FireTaxAmount & _
                "', FinalSwachtaTax = '" & intFinalSwachtaTax & "', FinalGrossTax = '" & FinalGrossTax & "' Where PropertyID = '" & SecondPK & "' "
                ' The Property_Master update runs after this property's floor updates and before
                ' its report row is added to the table.
                DB.ExecDB(SQLUpdate)

                ' The per-floor lists are joined with line breaks so that each report cell lines
                ' up floor by floor. Open-plot floors leave LBuildingYear unset, and String.Join
                ' prints that as a blank line, which keeps years aligned with usages.
                row.Item("UsageType") = String.Join("" & Environment.NewLine, strUsageTypename)
                ' Construction types print as enum names, one per line, with "-" for open-plot
                ' floors.
                row.Item("ConstructionType") = String.Join("" & Environment.NewLine, ConstructionTypename)

                row.Item("ConstructionYears") = String.Join("" & Environment.NewLine, LBuildingYear)
                ' This replaces the summed area set earlier with the per-floor list. The summed
                ' area is kept only in TotalCarpetArea in the database update.
                row.Item("TotalAreaSqMt") = String.Join("" & Environment.NewLine, strOuterAreas)
                dtPropertyMaster.Rows.Add(row)

                ' On the old basis, the old value is raised by 30%, so 1000 becomes 1300. Only an
                ' old value of exactly 0 zeroes these figures. An old value of 1, treated above as
                ' no assessment, is still taxed here.
                arrTmp = New mdlGlobal.PropertyTaxInfo
                ' OldTaxableValue * 0.3 is Decimal times Double, so the raised value is worked out
                ' in Double before it is stored.
                arrTmp.TaxablePropertyValue = OldTaxableValue + (OldTaxableValue * 0.3)
                If OldTaxableValue = Decimal.Zero Then
                    arrTmp.NettTax = Decimal.Zero
                    arrTmp.ServiceTax = Decimal.Zero
                    arrTmp.FireTax = Decimal.Zero
                    arrTmp.TreeTax = Decimal.Zero
                    arrTmp.EducationCess = Decimal.Zero
                    arrTmp.GrossTax = Decimal.Zero
                Else
                    ' TAX_RATE / 100 uses floating division, as in the general tax above, but no
                    ' figure on the old basis is rounded.
                    arrTmp.NettTax = arrTmp.TaxablePropertyValue * (mdlGlobal.TAX_RATE / 100)
                    ' UsageType is the last floor's usage from the floor loop, or the previous
                    ' property's when this one has no floors.
                    arrTmp.ServiceTax = mdlGlobal.GetServiceTaxOld(UsageType, arrTmp.TaxablePropertyValue)
                    ' On the old basis, fire tax is a share of NettTax, while tree tax is a share
                    ' of the raised value itself.
                    arrTmp.FireTax = arrTmp.NettTax * (mdlGlobal.FIRE_TAX_RATE / 100)
                    arrTmp.TreeTax = arrTmp.TaxablePropertyValue * (mdlGlobal.TREE_TAX_RATE / 100)
                    ' Cess and service tax both depend on UsageType as well as the raised value,
                    ' so the same value can give different figures for different usages.
                    arrTmp.EducationCess = mdlGlobal.GetEducationalCess(UsageType, arrTmp.TaxablePropertyValue)
                    ' GrossTax is the plain sum of the five old-basis figures, unrounded. No
                    ' sanitation or waste charge is included.
                    arrTmp.GrossTax = arrTmp.NettTax + arrTmp.ServiceTax + arrTmp.FireTax + arrTmp.TreeTax + arrTmp.EducationCess
                End If

                row = dtOldTaxMaster.NewRow
                row.Item("PropertyID") = SecondPK
                row.Item("TaxablePropertyValue") = arrTmp.TaxablePropertyValue
                row.Item("NettTax") = arrTmp.NettTax
                row.Item("EducationCess") = arrTmp.EducationCess
                row.Item("ServiceTax") = arrTmp.ServiceTax
                row.Item("FireTax") = arrTmp.FireTax
                row.Item("TreeTax") = arrTmp.TreeTax
                row.Item("GrossTax") = arrTmp.GrossTax
                ' WardName is the caller's PrabhagNo, not the NewWardNo read from the row. For
                ' rows the ward query returned, the two match under the database's comparison.
                row.Item("WardName") = PrabhagNo
                dtOldTaxMaster.Rows.Add(row)

                ''dtFloorMaster

                SQL = "SELECT OuterArea From Property_Floor Where PropertyID=" & SecondPK
                dtFloors = DB.ReturnDataTable(SQL)
                row = dtFloorMaster.NewRow
                ' The report has room for three floor areas. With no floors or more than three, no
                ' case matches and all three keep "-". Areas are rounded to two decimals.
                Select Case dtFloors.Rows.Count - 1
                    Case 0
                        ' Math.Round on a Decimal to 2 places rounds half to even, so 12.345
                        ' prints as 12.34. The result becomes text by implicit conversion.
                        strOA1 = Math.Round(Convert.ToDecimal(dtFloors.Rows(0)("OuterArea")), 2)
                    Case 1
                        strOA1 = Math.Round(Convert.ToDecimal(dtFloors.Rows(0)("OuterArea")), 2)
                        strOA2 = Math.Round(Convert.ToDecimal(dtFloors.Rows(1)("OuterArea")), 2)
                    Case 2
                        strOA1 = Math.Round(Convert.ToDecimal(dtFloors.Rows(0)("OuterArea")), 2)
                        strOA2 = Math.Round(Convert.ToDecimal(dtFloors.Rows(1)("OuterArea")), 2)
                        strOA3 = Math.Round(Convert.ToDecimal(dtFloors.Rows(2)("OuterArea")), 2)
                End Select
                row.Item("OuterArea1") = strOA1
                row.Item("OuterArea2") = strOA2
                row.Item("OuterArea3") = strOA3
                row.Item("PropertyID") = SecondPK
                dtFloorMaster.Rows.Add(row)
            Next
            ' A DataTable can belong to only one DataSet. These tables are created fresh in this
            ' load, so adding them succeeds.
            ds.Tables.Add(dtPropertyMaster)
            ds.Tables.Add(dtOldTaxMaster)
            ds.Tables.Add(dtFloorMaster)

            ' Three tables were just added, so this test always passes and the report source is
            ' always replaced.
            If ds.Tables.Count > 0 Then
                ' The report gets every property's rows in one binding after the loop. Nothing new
                ' shows in the viewer until the whole ward has been processed.
                objProperty.SetDataSource(ds)
                CrystalReportViewer1.ReportSource = objProperty
            End If
        Catch ex As Exception
            ' A failure only shows the message. The viewer keeps the report set in the designer,
            ' and database writes already made stay in place.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On close, the viewer itself, not the report object, is passed to ReleaseReport. Load bound
    ''' objProperty to this viewer only if it ran to the end.
    ''' </summary>
    Private Sub frmAssessmentNakal_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

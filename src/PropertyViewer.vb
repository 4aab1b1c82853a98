''' <summary>
''' Calculation sheet viewer. The caller sets the public fields before the form loads, and Load
''' builds the three report tables in one pass.
''' </summary>
Public Class PropertyViewer
    ''' <summary>
    ''' A non-empty value switches to range mode and is the inclusive lower bound of the range.
    ''' </summary>
    Public FormNumber As String
    ''' <summary>
    ''' Inclusive upper bound of the range; only read in range mode.
    ''' </summary>
    Public FormNumberFrom As String
    ''' <summary>
    ''' Ward filter, applied in both modes.
    ''' </summary>
    Public PrabhagNo As String
    Public FromNo As String
    Public ToNo As String
    ''' <summary>
    ''' Must name an existing Property_Master column when FormNumber is set, or Load throws before
    ''' querying.
    ''' </summary>
    Public ReportType As String

    ''' <summary>
    ''' Load runs the whole calculation inside one Try. For each master row picked by the ward
    ''' query, or by the ward-and-range query, it reads the property's floors and sends each floor
    ''' through CalculatePropertyTaxExtension. It writes one floor row per result and totals the
    ''' results. It then picks the final taxable value from the old RV rules, the open-plot caps and
    ''' the rent override. The cess and service-tax slabs, the exemption test and the rebates
    ''' follow. Last it writes the master row and an old-scheme row. Only after the last property
    ''' are the tables put into a DataSet and given to the report.
    ''' </summary>
    Private Sub PropertyViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any exception in this method ends the load with no report source set and shows its
        ' message to the user.
        Try
            ' The report object is created before any data is read but gets its data only after
            ' the loop. If any property throws, it is never given to the viewer.
            Dim rptCalculation As New rptCalculationsheet
            ' The three typed tables gather rows for every property as the loop runs. They are
            ' handed to the DataSet only after the last property, so a throw partway through
            ' leaves them unused.
            Dim dtPropertyMaster As New ReportData.PropertyMasterDataTable
            Dim dtPropertyFloor As New ReportData.PropertyFloorDataTable
            Dim dtOldPropertyRecord As New ReportData.OldPropertyTaxDataTable
            ' One FloorListViewItem serves every floor of every property. Here it is used only to
            ' turn a floor number into the FloorName text, and it keeps whichever FloorNumber was
            ' set last.
            Dim lvwOwnerList As New FloorListViewItem
            ' rwData is shared by all three tables. Each use starts from the target table's
            ' NewRow: floor rows inside the floor loop, then the master row, then the old-scheme
            ' row. So no row is ever filled with another table's columns.
            Dim rwData As DataRow

            Dim ds As DataSet
            ' The DataSet is named ReportData, the same name that prefixes the typed table classes
            ' above.
            ds = New DataSet("ReportData")
            Dim dtMaster As DataTable
            ' strQuery takes one of two shapes below. Both limit the rows to the ward in PrabhagNo
            ' and sort by FormNumber, so the report keeps that order within a ward.
            Dim strQuery As String
            ' In VB, Nothing equals "" here, so an unset FormNumber selects the whole-ward query.
            If (FormNumber <> "") Then
                ' The WHERE 1=0 query returns only the schema. It is used to check ReportType
                ' against real column names before the name is put into SQL.
                Dim dtColumns As DataTable = DB.ReturnDataTable("SELECT * FROM Property_Master WHERE 1=0")
                ' OrElse keeps Contains from being called when ReportType is Nothing. Any name
                ' missing from the schema, an empty string included, reaches the same Throw.
                If ReportType Is Nothing OrElse Not dtColumns.Columns.Contains(ReportType) Then
                    ' The exception message is just the word ReportType. The Catch at the end of
                    ' Load shows exactly that text, and no data query has run yet.
                    Throw New ArgumentException("ReportType")
                End If
                ' The column name is taken from the schema, so the SQL gets the name exactly as
                ' the table spells it rather than the caller's text.
                Dim strColumn As String = dtColumns.Columns(ReportType).ColumnName
                ' ReportType picks the column the range applies to, with FormNumber as the lower
                ' bound and FormNumberFrom as the upper bound. Both bounds are inclusive and the
                ' range is limited to the ward. Quotes in the values are doubled. The results are
                ' always sorted by FormNumber.
                strQuery = "SELECT * FROM Property_Master where " & strColumn & ">='" & Replace(FormNumber, "'", "''") & "'And " & strColumn & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                ' An empty result is not an error. The loop runs zero times, the three empty
                ' tables are still added, and the report is bound with no rows.
                dtMaster = DB.ReturnDataTable(strQuery)
            Else
                ' Without FormNumber, the range fields and ReportType are not read at all, and
                ' every property in the ward is loaded.
                strQuery = "SELECT * FROM Property_Master where NewWardNo='" & Replace(PrabhagNo, "'", "''") & "' ORDER BY FormNumber ASC"
                dtMaster = DB.ReturnDataTable(strQuery)
            End If
            ' Each property adds one master row and one old-tax row, plus one floor row per floor.
            For i = 0 To dtMaster.Rows.Count - 1
                ' PropertyID stays text. It keys the rows of all three report tables and is pasted
                ' into the floor query.
                Dim strPropertyId = dtMaster.Rows(i)("PropertyID").ToString
                ' A DBNull in any of these columns makes the conversion throw. That ends the whole
                ' load in the Catch below, so no property in the range is shown.
                Dim dblZoneNumber = CDec(dtMaster.Rows(i)("ZoneNumber"))
                ' Going through CDec accepts decimal values. The following CInt rounds to even, so
                ' 2.5 toilets becomes 2.
                Dim intToilets = CInt(CDec(dtMaster.Rows(i)("NoOfToilets")))
                ' These text columns use ToString, so a DBNull becomes an empty string instead of
                ' throwing, unlike the CDec and CInt reads around them. An empty ward or property
                ' number still flows on into the image and map paths.
                Dim strNewWardNo = dtMaster.Rows(i)("NewWardNo").ToString
                Dim strNewPropertyNumber = dtMaster.Rows(i)("NewPropertyNumber").ToString
                Dim strOldPropertyNo = dtMaster.Rows(i)("OldPropertyNumber").ToString
                ' The old RV drives most of the later branching. Both 0 and 1 count as no usable
                ' old value when the taxable value is chosen. The old-scheme row at the end treats
                ' only 0 that way.
                Dim dblOldRatableValue = CDec(dtMaster.Rows(i)("OldTaxableValue"))
                Dim dblOldPropertyTax = CDec(dtMaster.Rows(i)("OldPropertyTax"))
                Dim dblOldCarpetArea = CDec(dtMaster.Rows(i)("OldCarpetArea"))
                ' Owner and tenant names are read as stored. They pass through StripSpaces only
                ' just before the master row is written.
                Dim strOwnerName = dtMaster.Rows(i)("OwnerName").ToString
                Dim strTenantName = dtMaster.Rows(i)("TenantName").ToString
                ' The change flags are compared with 1 everywhere, so any other stored number, 2
                ' or -1 for example, acts as not set.
                Dim intNewAssessment = CInt(dtMaster.Rows(i)("NewAssessment"))
                Dim intConstChange = CInt(dtMaster.Rows(i)("ConstChange"))
                Dim intUsageChange = CInt(dtMaster.Rows(i)("UsageChange"))
                ' TaxonRent = 1 makes the rent override replace the final taxable value. TaxonRent
                ' = 0 allows the per-floor cess and service tax to replace the slab results. Any
                ' other value does neither.
                Dim intTaxOnRent = CInt(dtMaster.Rows(i)("TaxonRent"))
                ' OpenPlot has an effect only when the old RV is exactly 0.
                Dim intOpenPlot = CInt(dtMaster.Rows(i)("OpenPlot"))
                ' OldRVRise is read only when the floor RV total falls below the old RV. In that
                ' case it lifts the old RV by 10% before it is used.
                Dim intOldRVRise = CInt(dtMaster.Rows(i)("OldRVRise"))

                ' TotalTaxRebate = 1 zeroes property tax, fire tax, tree tax, cess, service tax,
                ' the 2.5% amount and the per-toilet charge. It takes the same path as the exempt
                ' usage names.
                Dim intTotalTaxRebate = CInt(dtMaster.Rows(i)("TotalTaxRebate"))
                ' The five Reb values are whole-number percentages used at the rebate step. A
                ' value of 0 leaves a tax unchanged and 100 removes it.
                Dim intRebatePropertyTax = CInt(dtMaster.Rows(i)("RebPropertyTax"))
                Dim intRebateEducationCess = CInt(dtMaster.Rows(i)("RebEducationCess"))
                Dim intRebateVEducationCess = CInt(dtMaster.Rows(i)("RebVEducationCess"))
                Dim intRebateServiceTax = CInt(dtMaster.Rows(i)("RebServiceTax"))
                Dim intRebateSwachtaTax = CInt(dtMaster.Rows(i)("RebSwachtaTax"))

                ' The floor query has no ORDER BY, so floors come in whatever order the database
                ' returns them. That order decides which floor lands in aryOccupancy(0), and that
                ' slot alone feeds the exemption test and the first occupancy label.
                Dim strFloorQuery As String
                ' PropertyID goes into the SQL without quotes, so it must be numeric text as read
                ' from the master row.
                strFloorQuery = "SELECT * FROM Property_Floor where PropertyID=" & strPropertyId
                ' A property with no floor rows still gets a master row and an old-scheme row,
                ' with every floor total left at 0.
                Dim dtFloors As DataTable = DB.ReturnDataTable(strFloorQuery)
                ' Both arrays hold one slot per floor. With no floors they are empty and the loop
                ' below does not run.
                Dim dblTaxInfo(dtFloors.Rows.Count - 1) As PropertyTaxInfo
                ' intRowCount is the shared index into dblTaxInfo and aryOccupancy. It grows by
                ' one per floor, so after the loop it equals the floor count.
                Dim intRowCount As Integer = 0
                ' These scratch values are declared outside the floor loop, so afterwards they
                ' keep the last floor's values. The master row takes ConstructionYear from them
                ' and the old-scheme row takes intUsageType. With no floors both stay 0.
                Dim dblOuterArea As Decimal 'Wadhiv Part
                Dim intUsageType As Integer = 0
                Dim intConstructionType As Integer = 0
                Dim intFloor As Integer = 0
                Dim intConstructionYear As Integer = 0
                Dim shtOccupantType As Int16 = 0
                Dim dblRentAmount As Decimal = 0
                ' Assigning the Wadhiv column to a String fails on DBNull, which ends the whole
                ' load like the other non-text columns.
                Dim strWadhivStatus As String
                ' strOwnerDetail stays Nothing for a property with no floors, and that Nothing
                ' becomes the starting occupancy label.
                Dim strOwnerDetail As String
                ' Usage-type names in floor order; the A/B classification from 280 reads them by
                ' index.
                Dim aryOccupancy(dtFloors.Rows.Count - 1) As String 'To get Usagetype
                ' Each floor is converted, calculated, written as one floor row and recorded in
                ' both arrays before the next floor starts.
                For Each row As DataRow In dtFloors.Rows
                    rwData = dtPropertyFloor.NewRow
                    ' The same OuterArea value goes into the calculation and, unchanged, into the
                    ' CarpetAreaSqFt column.
                    dblOuterArea = CDec(row("OuterArea"))
                    ' Usage, construction type and floor number go through CDec first, so a stored
                    ' 3.0 reads as 3. CInt then rounds halves to even, so 2.5 becomes 2.
                    intUsageType = CInt(CDec(row("UsageType")))
                    intConstructionType = CInt(CDec(row("ConstructionType")))
                    intFloor = CInt(CDec(row("FloorNumber")))
                    ' FloorName is read at 148, so FloorNumber must be set first.
                    lvwOwnerList.FloorNumber = intFloor
                    intConstructionYear = CInt(CDec(row("ConstructionYear")))
                    ' CInt gives an Integer that is narrowed into an Int16 here, so a stored value
                    ' outside the Int16 range throws and ends the load.
                    shtOccupantType = CInt(CDec(row("OccupantTypes")))
                    dblRentAmount = CDec(row("RentAmount"))
                    ' The raw Wadhiv text goes into the calculation first. The relabel at 152 runs
                    ' afterwards, so the calculation always sees the stored value.
                    strWadhivStatus = row("Wadhiv")
                    ' The construction type reaches the calculation as the enum member's name. A
                    ' number with no matching member is passed as its digits, because that is what
                    ' Enum.ToString returns. Zone, rent, old RV and the stored Wadhiv text go in
                    ' with it. The returned PropertyTaxInfo supplies every calculated floor column
                    ' below and all the totals after the loop.
                    dblTaxInfo(intRowCount) = CalculatePropertyTaxExtension(intUsageType, CType(intConstructionType, FloorListViewItem.EConstructionType).ToString(), intConstructionYear, dblOuterArea, dblZoneNumber, shtOccupantType, dblRentAmount, dblOldRatableValue, strWadhivStatus)
                    rwData("PropertyID") = strPropertyId
                    rwData("Floor") = lvwOwnerList.FloorName
                    rwData("ConstructionYear") = intConstructionYear
                    ' The report shows enum names rather than stored numbers. The construction
                    ' type uses the same conversion as the calculation call, so both see the same
                    ' name.
                    rwData("ConstructionType") = CType(intConstructionType, FloorListViewItem.EConstructionType).ToString()
                    rwData("UsageType") = CType(intUsageType, FloorListViewItem.EUsageType).ToString()
                    ' "Normal" prints as a blank area type; every other value prints unchanged.
                    If strWadhivStatus = "Normal" Then
                        ' A single space, not an empty string, so the column holds a value that
                        ' prints as blank.
                        strWadhivStatus = " "
                    Else
                        If strWadhivStatus = "Wadhiv" Then
                            strWadhivStatus = "Wadhiv"
                        End If
                    End If
                    rwData("AreaType") = strWadhivStatus
                    ' The square-foot column is the stored area, while the square-metre and rate
                    ' columns come from the calculation, so the two area columns come from
                    ' different sources.
                    rwData("CarpetAreaSqFt") = dblOuterArea
                    rwData("CarpetAreaSqMt") = dblTaxInfo(intRowCount).CarpetAreaSqMt
                    rwData("ValuationRateSqFt") = dblTaxInfo(intRowCount).ValuationRateSqFt
                    rwData("ValuationRateSqMt") = dblTaxInfo(intRowCount).ValuationRateSqMt
                    rwData("Value") = dblTaxInfo(intRowCount).PropertyValue
                    rwData("Depriciation") = dblTaxInfo(intRowCount).Depriciation
                    ' Value after depreciation, for example 100000 - 20000 = 80000.
                    rwData("ValueAfterDepriciation") = CDec(dblTaxInfo(intRowCount).PropertyValue - CDec(dblTaxInfo(intRowCount).Depriciation))
                    rwData("MaintenanceExpanse") = dblTaxInfo(intRowCount).MaintenanceExpanse
                    rwData("TaxableValue") = dblTaxInfo(intRowCount).TaxablePropertyValue
                    ' The stored amount times 12, for example 1500 gives 18000.
                    rwData("RentAmount") = CDec(dblRentAmount * 12)

                    ' The floor row is added only after every column is set, so a throw in any
                    ' column above leaves it out.
                    dtPropertyFloor.Rows.Add(rwData)
                    ' The stored names are EUsageType member names. The A/B test and the exemption
                    ' test compare them with fixed strings, so renaming an enum member changes how
                    ' a floor is classed.
                    aryOccupancy(intRowCount) = CType(CInt(row("UsageType")), FloorListViewItem.EUsageType).ToString()
                    ' Reassigned on every floor, but always to the first floor's usage name.
                    strOwnerDetail = aryOccupancy(0)
                    ' Raising the index after the writes keeps dblTaxInfo and aryOccupancy aligned
                    ' slot for slot.
                    intRowCount = intRowCount + 1
                Next
                ' The Wadhiv area total ends up in the ExtensionArea column of the master row.
                Dim dblTotalExtensionArea As Decimal = 0
                ' This is Decimal, so fractional square metres are kept. It fills TotalAreaSqMt
                ' and picks the open-plot cap.
                Dim intTotalCarpetAreaSq As Decimal = 0 'Total Carpetarea after wadhiv and extension calculation
                Dim intTotalNonResidentialArea As Decimal = 0
                Dim intExtensionValue As Decimal = 0
                ' Integer totals round to even at each addition. The extension RV total is added
                ' to dblsasu in every branch of the taxable-value choice.
                Dim intExtensionRatableValue As Integer = 0
                Dim intTotalPropertyValue As Integer = 0
                ' A Decimal total that is compared with the old RV to pick the capped, raised or
                ' unchanged taxable value.
                Dim intOldAreaRatableValue As Decimal = 0
                ' An Integer rent total. It becomes TotalRent and, when TaxonRent is 1, the base
                ' of the rent override.
                Dim intTaxableRent As Integer = 0

                'FinalTaxableValue
                Dim dblTaxableValue As Decimal
                Dim intNettTax As Integer = 0
                Dim intServiceTax As Integer = 0
                Dim intFireTax As Integer = 0
                Dim intTreeTax As Integer = 0
                Dim intEducationCess As Integer = 0
                ' The per-floor ghan kachra total. It is reduced to 1200 once it reaches 2400
                ' before it is reported.
                Dim intGhanKachra As Integer = 0
                Dim intMaintenanceExpanse As Integer = 0
                Dim intMalNisaran As Integer = 0
                Dim intJalKar As Decimal = 0
                ' The floor gross tax total, reported with a fixed 120 and the ghan kachra figure
                ' added.
                Dim intGrossTax As Integer = 0
                ' It drives the new-assessment branch, both open-plot cap tests and the NettTax
                ' column.
                Dim intTaxableArea As Integer = 0
                Dim dblValuationRate As Decimal = 0
                ' Some accumulators carry other fields than their names suggest. intNettTax sums
                ' Depriciation, intTaxableArea sums TaxablePropertyValue, and intJalKar sums
                ' NettTax. Integer accumulators round to even at every addition. Two floors of
                ' 100.5 therefore sum to 200, not 201.
                For Each v In dblTaxInfo
                    ' This pass reads only the results already stored per floor. For a property
                    ' with no floors the array is empty and every total keeps its starting 0.
                    dblTotalExtensionArea = dblTotalExtensionArea + v.WadhivArea
                    intTotalCarpetAreaSq = intTotalCarpetAreaSq + v.CarpetAreaSqMt
                    dblValuationRate = dblValuationRate + v.ValuationRateSqMt
                    intTotalPropertyValue = intTotalPropertyValue + v.PropertyValue
                    intNettTax = intNettTax + v.Depriciation
                    intMaintenanceExpanse = intMaintenanceExpanse + v.MaintenanceExpanse
                    intTaxableArea = intTaxableArea + v.TaxablePropertyValue
                    ' The extension RV is not part of the capped floor value. It is added on top
                    ' of whichever taxable value the old-RV rules choose.
                    intExtensionRatableValue = intExtensionRatableValue + v.ExtensionRatableValue
                    ' A Decimal sum, so fractional OldAreaRV values survive to the comparison with
                    ' the old RV.
                    intOldAreaRatableValue = intOldAreaRatableValue + v.OldAreaRV
                    intTaxableRent = intTaxableRent + v.TaxableRent
                    intJalKar = intJalKar + v.NettTax
                    ' The per-floor service tax and cess totals are used only when the
                    ' new-assessment test after the slabs replaces the slab results.
                    intServiceTax = intServiceTax + v.ServiceTax
                    intEducationCess = intEducationCess + v.EducationCess
                    intFireTax = intFireTax + v.FireTax
                    intTreeTax = intTreeTax + v.TreeTax
                    intGhanKachra = intGhanKachra + v.GhanKachra
                    intMalNisaran = intMalNisaran + v.MalNisaran
                    intGrossTax = intGrossTax + v.GrossTax
                    'End of the back code for report
                Next

                ' strOccupany starts as the first floor's usage name, or Nothing when there are no
                ' floors. The floor-count branches then set it again from the same slot.
                Dim strOccupany As String
                strOccupany = strOwnerDetail
                ' The extra occupancy holders are filled only inside the branch that matches the
                ' floor count; the rest stay Nothing.
                Dim strOccupany2 As String
                Dim strOccupany3 As String
                Dim strOccupany4 As String
                Dim strOccupany5 As String
                Dim strOccupany6 As String

                ' dblsasu is the final taxable value. Each branch of the old-RV choice sets it,
                ' then the open-plot caps and the rent override may replace it. Every slab, every
                ' tax and FinalTaxableValue are taken from it.
                Dim dblsasu As Decimal
                ' Both start at 0 and stay 0 when no slab matches, for example when dblsasu is 75
                ' or less or the floor count is outside 1 to 6.
                Dim dblEducationCess As Decimal = 0
                Dim dblServiceTax As Decimal = 0

                ' Old RV of 0 or 1, or any of the three change flags, means the floor-sum taxable
                ' value is used unchanged. Otherwise the floor-sum RV is held between the old RV
                ' and 1.5 times it. With old RV 2000, a floor-sum of 3500 gives 3000 and 2500
                ' stays 2500. A floor-sum of 1800 gives 2000, or 2200 when OldRVRise is 1. Every
                ' branch then adds the extension ratable value to give dblsasu.
                If (dblOldRatableValue = 0) Or (dblOldRatableValue = 1) Or intNewAssessment = 1 Or intConstChange = 1 Or intUsageChange = 1 Then
                    ' The Integer floor total becomes Decimal unchanged, so 4500 stays 4500.
                    dblTaxableValue = intTaxableArea
                    dblsasu = CDec(dblTaxableValue) + CDec(intExtensionRatableValue)
                Else
                    ' Equality does not trigger the cap. With an old RV of 2000, a total of
                    ' exactly 3000 falls through to the last branch and stays 3000.
                    If intOldAreaRatableValue > (1.5 * dblOldRatableValue) Then
                        ' The cap is not rounded, so an old RV of 2001 gives 3001.5.
                        dblTaxableValue = CDec(1.5 * dblOldRatableValue)
                        dblsasu = CDec(dblTaxableValue) + CDec(intExtensionRatableValue)
                    Else
                        ' A total exactly equal to the old RV is not below it. It reaches the
                        ' unchanged branch and gets no 10% rise.
                        If intOldAreaRatableValue < dblOldRatableValue Then
                            If intOldRVRise = 1 Then
                                ' The rise is not rounded either, so 1995 becomes 2194.5.
                                dblTaxableValue = CDec(dblOldRatableValue + (dblOldRatableValue * 0.1))
                            Else
                                dblTaxableValue = dblOldRatableValue
                            End If
                            dblsasu = CDec(dblTaxableValue) + CDec(intExtensionRatableValue)
                        Else
                            ' Here the floor RV total lies between the old RV and 1.5 times it,
                            ' both ends included, so it is used as it is.
                            dblTaxableValue = intOldAreaRatableValue ' Agr 1.5 times nasel
                            dblsasu = CDec(dblTaxableValue) + CDec(intExtensionRatableValue)
                        End If
                    End If
                End If

                ' An open plot with no old RV always went through the first branch above, so
                ' dblTaxableValue equals intTaxableArea here. The uncapped result therefore drops
                ' the extension ratable value added at 235. Up to 1500 sq m the cap is 1004 and
                ' above 1500 it is 1950. A total area of 0 or less leaves dblsasu as computed
                ' above.
                If intOpenPlot = 1 And dblOldRatableValue = 0 Then
                    ' The area test uses the Decimal total, so exactly 1500 still gets the 1004
                    ' cap and 1500.5 moves to the 1950 cap.
                    If intTotalCarpetAreaSq > 0 And intTotalCarpetAreaSq <= 1500 Then
                        ' The cap is checked against the floor taxable total, not dblsasu, so the
                        ' extension RV does not count toward it. With an area of 800 and a taxable
                        ' total of 1200, dblsasu becomes 1004.
                        If intTaxableArea > 1004 Then
                            'kharab jagechi rebate
                            dblsasu = 1004
                        Else
                            dblsasu = dblTaxableValue
                        End If
                    ElseIf intTotalCarpetAreaSq > 1500 Then
                        'kharab jagecha rebate corporation nasel tr kitihi vadhle tr 1950 ha max cap ahe
                        If intTaxableArea > 1950 Then
                            'kharab jagechi rebate
                            dblsasu = 1950
                        Else
                            ' With an area of 1600 and a taxable total of 1800, dblsasu becomes
                            ' 1800 even if an extension RV was added before.
                            dblsasu = dblTaxableValue
                        End If
                    End If
                End If
                ' Rent overrides every earlier value and cap: 90% of the annual taxable rent,
                ' rounded to even by CInt. For example, 12000 gives 10800 and 15 gives 14 (13.5
                ' rounds to even).
                If intTaxOnRent = 1 Then
                    ' This runs after the open-plot caps, so an open plot taxed on rent is charged
                    ' on the rent figure, not on a cap.
                    dblsasu = CInt(intTaxableRent - (intTaxableRent * 0.1))
                End If

                'eduction cess % and service tax%
                Dim dblEducationCessPC As String = Nothing
                ' Both labels are plain strings that hold the printed rate, such as "8%". They
                ' stay Nothing when no slab matches.
                Dim dblServiceTaxPC As String = Nothing
                ' One branch per floor count from 1 to 6. A floor is class A when its usage name
                ' is in the fixed list, otherwise B. If any floor is B, the B rates apply, because
                ' the all-B and any-B blocks use identical rates. With no floors or more than six,
                ' no branch runs, so the cess and service tax stay 0 and their labels stay Nothing
                ' unless 1035 applies.
                If dtFloors.Rows.Count <= 1 And dtFloors.Rows.Count > 0 Then
                    ' Exactly one floor, so aryOccupancy(0) is the only slot that exists and the
                    ' only one this branch reads.
                    strOccupany = aryOccupancy(0)
                    Dim strOcc As String
                    ' These seven names make class A, and every other name is class B. That
                    ' includes the exempt usages such as Temple. When such a name is on the first
                    ' floor, the exemption test later zeroes cess and service tax anyway.
                    If strOccupany = "Residential" Or strOccupany = "NoUses" Or strOccupany = "Toilet" Or strOccupany = "OpenPlot" Or strOccupany = "OpenTerrace" Or strOccupany = "Educational" Or strOccupany = "Gotha" Then
                        strOcc = "A"
                    Else
                        strOcc = "B"
                    End If
                    If strOcc = "A" Then
                        ' Class A slabs charge cess only, no service tax. A dblsasu of 75 or less
                        ' matches no slab, so both stay 0 and the labels stay Nothing. Upper
                        ' bounds are inclusive: 150 falls in the 2% slab and 150.5 in the 3% slab.
                        ' CInt rounds to even, so 2% of 125 (2.5) gives 2.
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            ' The 4% cess slab: a dblsasu of 2000 gives 80, with no service tax.
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            ' The 5% slab: 4000 gives a cess of 200.
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            ' Above 6000 there is no upper bound: 10000 gives a cess of 600.
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    ElseIf strOcc = "B" Then
                        ' Class B rates, for example dblsasu 2500 gives cess 200 (8%) and service
                        ' tax 50 (2%).
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            ' For example, 200 gives a cess of 12 and a service tax of 3.
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            ' For example, 4000 gives a cess of 400 and a service tax of 100.
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            ' For example, 10000 gives a cess of 1200 and a service tax of 300.
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    End If
                ElseIf dtFloors.Rows.Count <= 2 And dtFloors.Rows.Count > 1 Then
                    ' Two floors. Each slot is classed A or B on its own, and the property gets
                    ' the B rates as soon as either floor is B. So a class A ground floor with a
                    ' class B floor above is charged exactly like two class B floors.
                    strOccupany = aryOccupancy(0)
                    Dim strOcc1 As String 'For 1st
                    Dim strOcc2 As String 'For 2nd
                    If strOccupany = "Residential" Or strOccupany = "NoUses" Or strOccupany = "Toilet" Or strOccupany = "OpenPlot" Or strOccupany = "OpenTerrace" Or strOccupany = "Educational" Or strOccupany = "Gotha" Then
                        strOcc1 = "A"
                    Else
                        strOcc1 = "B"
                    End If
                    strOccupany2 = aryOccupancy(1)
                    If strOccupany2 = "Residential" Or strOccupany2 = "NoUses" Or strOccupany2 = "Toilet" Or strOccupany2 = "OpenPlot" Or strOccupany2 = "OpenTerrace" Or strOccupany2 = "Educational" Or strOccupany2 = "Gotha" Then
                        strOcc2 = "A" 'A=FS agr 1st floor A and 2nd floor B then taxrate=2ndfloor
                    Else
                        strOcc2 = "B"
                    End If

                    ' Both floors class A: the same cess-only slabs as a single class A floor.
                    If strOcc1 = "A" And strOcc2 = "A" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    ElseIf strOcc1 = "B" And strOcc2 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    ElseIf strOcc1 = "B" Or strOcc2 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    Else
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    End If
                ElseIf dtFloors.Rows.Count <= 3 And dtFloors.Rows.Count > 2 Then
                    ' Three floors. Slots 0 to 2 exist because the count is exactly three. The
                    ' tables are the same as for one and two floors, and a single B floor is
                    ' enough for the B rates.
                    strOccupany = aryOccupancy(0)
                    Dim strOcc1 As String 'For 1st
                    Dim strOcc2 As String 'For 2nd
                    Dim strOcc3 As String 'For 3rd
                    If strOccupany = "Residential" Or strOccupany = "NoUses" Or strOccupany = "Toilet" Or strOccupany = "OpenPlot" Or strOccupany = "OpenTerrace" Or strOccupany = "Educational" Or strOccupany = "Gotha" Then
                        strOcc1 = "A"
                    Else
                        strOcc1 = "B"
                    End If
                    strOccupany2 = aryOccupancy(1)
                    If strOccupany2 = "Residential" Or strOccupany2 = "NoUses" Or strOccupany2 = "Toilet" Or strOccupany2 = "OpenPlot" Or strOccupany2 = "OpenTerrace" Or strOccupany2 = "Educational" Or strOccupany2 = "Gotha" Then
                        strOcc2 = "A"
                    Else
                        strOcc2 = "B"
                    End If
                    strOccupany3 = aryOccupancy(2)
                    If strOccupany3 = "Residential" Or strOccupany3 = "NoUses" Or strOccupany3 = "Toilet" Or strOccupany3 = "OpenPlot" Or strOccupany3 = "OpenTerrace" Or strOccupany3 = "Educational" Or strOccupany3 = "Gotha" Then
                        strOcc3 = "A"
                    Else
                        strOcc3 = "B"
                    End If
                    If strOcc1 = "A" And strOcc2 = "A" And strOcc3 = "A" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    ElseIf strOcc1 = "B" And strOcc2 = "B" And strOcc3 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    ElseIf strOcc1 = "B" Or strOcc2 = "B" Or strOcc3 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    Else
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    End If
                ElseIf dtFloors.Rows.Count <= 4 And dtFloors.Rows.Count > 3 Then
                    ' Four floors, with slots 0 to 3 read and the same A-only or any-B choice of
                    ' rate table.
                    strOccupany = aryOccupancy(0)
                    Dim strOcc1 As String 'For 1st
                    Dim strOcc2 As String 'For 2nd
                    Dim strOcc3 As String 'For 3rd
                    Dim strOcc4 As String 'For 4th
                    If strOccupany = "Residential" Or strOccupany = "NoUses" Or strOccupany = "Toilet" Or strOccupany = "OpenPlot" Or strOccupany = "OpenTerrace" Or strOccupany = "Educational" Or strOccupany = "Gotha" Then
                        strOcc1 = "A"
                    Else
                        strOcc1 = "B"
                    End If
                    strOccupany2 = aryOccupancy(1)
                    If strOccupany2 = "Residential" Or strOccupany2 = "NoUses" Or strOccupany2 = "Toilet" Or strOccupany2 = "OpenPlot" Or strOccupany2 = "OpenTerrace" Or strOccupany2 = "Educational" Or strOccupany2 = "Gotha" Then
                        strOcc2 = "A"
                    Else
                        strOcc2 = "B"
                    End If
                    strOccupany3 = aryOccupancy(2)
                    If strOccupany3 = "Residential" Or strOccupany3 = "NoUses" Or strOccupany3 = "Toilet" Or strOccupany3 = "OpenPlot" Or strOccupany3 = "OpenTerrace" Or strOccupany3 = "Educational" Or strOccupany3 = "Gotha" Then
                        strOcc3 = "A"
                    Else
                        strOcc3 = "B"
                    End If
                    strOccupany4 = aryOccupancy(3)
                    If strOccupany4 = "Residential" Or strOccupany4 = "NoUses" Or strOccupany4 = "Toilet" Or strOccupany4 = "OpenPlot" Or strOccupany4 = "OpenTerrace" Or strOccupany4 = "Educational" Or strOccupany4 = "Gotha" Then
                        strOcc4 = "A"
                    Else
                        strOcc4 = "B"
                    End If
                    If strOcc1 = "A" And strOcc2 = "A" And strOcc3 = "A" And strOcc4 = "A" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    ElseIf strOcc1 = "B" And strOcc2 = "B" And strOcc3 = "B" And strOcc4 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    ElseIf strOcc1 = "B" Or strOcc2 = "B" Or strOcc3 = "B" Or strOcc4 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    Else
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    End If
                ElseIf dtFloors.Rows.Count <= 5 And dtFloors.Rows.Count > 4 Then
                    ' Five floors, with slots 0 to 4 read and the same rate tables.
                    strOccupany = aryOccupancy(0)
                    Dim strOcc1 As String 'For 1st
                    Dim strOcc2 As String 'For 2nd
                    Dim strOcc3 As String 'For 3rd
                    Dim strOcc4 As String 'For 4th
                    Dim strOcc5 As String 'For 5th
                    If strOccupany = "Residential" Or strOccupany = "NoUses" Or strOccupany = "Toilet" Or strOccupany = "OpenPlot" Or strOccupany = "OpenTerrace" Or strOccupany = "Educational" Or strOccupany = "Gotha" Then
                        strOcc1 = "A"
                    Else
                        strOcc1 = "B"
                    End If
                    strOccupany2 = aryOccupancy(1)
                    If strOccupany2 = "Residential" Or strOccupany2 = "NoUses" Or strOccupany2 = "Toilet" Or strOccupany2 = "OpenPlot" Or strOccupany2 = "OpenTerrace" Or strOccupany2 = "Educational" Or strOccupany2 = "Gotha" Then
                        strOcc2 = "A"
                    Else
                        strOcc2 = "B"
                    End If
                    strOccupany3 = aryOccupancy(2)
                    If strOccupany3 = "Residential" Or strOccupany3 = "NoUses" Or strOccupany3 = "Toilet" Or strOccupany3 = "OpenPlot" Or strOccupany3 = "OpenTerrace" Or strOccupany3 = "Educational" Or strOccupany3 = "Gotha" Then
                        strOcc3 = "A"
                    Else
                        strOcc3 = "B"
                    End If
                    strOccupany4 = aryOccupancy(3)
                    If strOccupany4 = "Residential" Or strOccupany4 = "NoUses" Or strOccupany4 = "Toilet" Or strOccupany4 = "OpenPlot" Or strOccupany4 = "OpenTerrace" Or strOccupany4 = "Educational" Or strOccupany4 = "Gotha" Then
                        strOcc4 = "A"
                    Else
                        strOcc4 = "B"
                    End If
                    strOccupany5 = aryOccupancy(4)
                    If strOccupany5 = "Residential" Or strOccupany5 = "NoUses" Or strOccupany5 = "Toilet" Or strOccupany5 = "OpenPlot" Or strOccupany5 = "OpenTerrace" Or strOccupany5 = "Educational" Or strOccupany5 = "Gotha" Then
                        strOcc5 = "A"
                    Else
                        strOcc5 = "B"
                    End If
                    If strOcc1 = "A" And strOcc2 = "A" And strOcc3 = "A" And strOcc4 = "A" And strOcc5 = "A" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    ElseIf strOcc1 = "B" And strOcc2 = "B" And strOcc3 = "B" And strOcc4 = "B" And strOcc5 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    ElseIf strOcc1 = "B" Or strOcc2 = "B" Or strOcc3 = "B" Or strOcc4 = "B" Or strOcc5 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    Else
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    End If
                ElseIf dtFloors.Rows.Count <= 6 And dtFloors.Rows.Count > 5 Then
                    ' Six floors, the last branch. A property with seven or more floors skips
                    ' every branch, so its cess and service tax come only from the new-assessment
                    ' substitution or stay 0.
                    strOccupany = aryOccupancy(0)
                    Dim strOcc1 As String 'For 1st
                    Dim strOcc2 As String 'For 2nd
                    Dim strOcc3 As String 'For 3rd
                    Dim strOcc4 As String 'For 4th
                    Dim strOcc5 As String 'For 5th
                    Dim strOcc6 As String 'For 6th
                    If strOccupany = "Residential" Or strOccupany = "NoUses" Or strOccupany = "Toilet" Or strOccupany = "OpenPlot" Or strOccupany = "OpenTerrace" Or strOccupany = "Educational" Or strOccupany = "Gotha" Then
                        strOcc1 = "A"
                    Else
                        strOcc1 = "B"
                    End If
                    strOccupany2 = aryOccupancy(1)
                    If strOccupany2 = "Residential" Or strOccupany2 = "NoUses" Or strOccupany2 = "Toilet" Or strOccupany2 = "OpenPlot" Or strOccupany2 = "OpenTerrace" Or strOccupany2 = "Educational" Or strOccupany2 = "Gotha" Then
                        strOcc2 = "A"
                    Else
                        strOcc2 = "B"
                    End If
                    strOccupany3 = aryOccupancy(2)
                    If strOccupany3 = "Residential" Or strOccupany3 = "NoUses" Or strOccupany3 = "Toilet" Or strOccupany3 = "OpenPlot" Or strOccupany3 = "OpenTerrace" Or strOccupany3 = "Educational" Or strOccupany3 = "Gotha" Then
                        strOcc3 = "A"
                    Else
                        strOcc3 = "B"
                    End If
                    strOccupany4 = aryOccupancy(3)
                    If strOccupany4 = "Residential" Or strOccupany4 = "NoUses" Or strOccupany4 = "Toilet" Or strOccupany4 = "OpenPlot" Or strOccupany4 = "OpenTerrace" Or strOccupany4 = "Educational" Or strOccupany4 = "Gotha" Then
                        strOcc4 = "A"
                    Else
                        strOcc4 = "B"
                    End If
                    strOccupany5 = aryOccupancy(4)
                    If strOccupany5 = "Residential" Or strOccupany5 = "NoUses" Or strOccupany5 = "Toilet" Or strOccupany5 = "OpenPlot" Or strOccupany5 = "OpenTerrace" Or strOccupany5 = "Educational" Or strOccupany5 = "Gotha" Then
                        strOcc5 = "A"
                    Else
                        strOcc5 = "B"
                    End If
                    strOccupany6 = aryOccupancy(5)
                    If strOccupany6 = "Residential" Or strOccupany6 = "NoUses" Or strOccupany6 = "Toilet" Or strOccupany6 = "OpenPlot" Or strOccupany6 = "OpenTerrace" Or strOccupany6 = "Educational" Or strOccupany6 = "Gotha" Then
                        strOcc6 = "A"
                    Else
                        strOcc6 = "B"
                    End If
                    If strOcc1 = "A" And strOcc2 = "A" And strOcc3 = "A" And strOcc4 = "A" And strOcc5 = "A" And strOcc6 = "A" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    ElseIf strOcc1 = "B" And strOcc2 = "B" And strOcc3 = "B" And strOcc4 = "B" And strOcc5 = "B" And strOcc6 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    ElseIf strOcc1 = "B" Or strOcc2 = "B" Or strOcc3 = "B" Or strOcc4 = "B" Or strOcc5 = "B" Or strOcc6 = "B" Then
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(dblsasu * 0.01)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "1%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(dblsasu * 0.015)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "1.5%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.08)
                            dblServiceTax = CInt(dblsasu * 0.02)
                            dblEducationCessPC = "8%"
                            dblServiceTaxPC = "2%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.1)
                            dblServiceTax = CInt(dblsasu * 0.025)
                            dblEducationCessPC = "10%"
                            dblServiceTaxPC = "2.5%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.12)
                            dblServiceTax = CInt(dblsasu * 0.03)
                            dblEducationCessPC = "12%"
                            dblServiceTaxPC = "3%"
                        End If
                    Else
                        If 75 < dblsasu And dblsasu <= 150 Then
                            dblEducationCess = CInt(dblsasu * 0.02)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "2%"
                            dblServiceTaxPC = "0%"
                        ElseIf 150 < dblsasu And dblsasu <= 300 Then
                            dblEducationCess = CInt(dblsasu * 0.03)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "3%"
                            dblServiceTaxPC = "0%"
                        ElseIf 300 < dblsasu And dblsasu <= 3000 Then
                            dblEducationCess = CInt(dblsasu * 0.04)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "4%"
                            dblServiceTaxPC = "0%"
                        ElseIf 3000 < dblsasu And dblsasu <= 6000 Then
                            dblEducationCess = CInt(dblsasu * 0.05)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "5%"
                            dblServiceTaxPC = "0%"
                        ElseIf 6000 < dblsasu Then
                            dblEducationCess = CInt(dblsasu * 0.06)
                            dblServiceTax = CInt(0)
                            dblEducationCessPC = "6%"
                            dblServiceTaxPC = "0%"
                        End If
                    End If
                End If
                ' Rent-based properties keep the slab results. Otherwise the same new-assessment
                ' test as at 233 throws away the slab cess and service tax. It uses the per-floor
                ' sums instead and blanks both percentage labels.
                If intTaxOnRent = 0 Then
                    ' This repeats the same five-way test that picks the new-assessment branch for
                    ' the taxable value. The substituted per-floor figures match that branch only
                    ' while both copies of the test agree.
                    If (dblOldRatableValue = 0) Or (dblOldRatableValue = 1) Or intNewAssessment = 1 Or intConstChange = 1 Or intUsageChange = 1 Then
                        dblEducationCessPC = " "
                        dblServiceTaxPC = " "
                        ' CInt does not change these Integer totals. The values are the per-floor
                        ' sums, each already rounded at every addition.
                        dblEducationCess = CInt(intEducationCess)
                        dblServiceTax = CInt(intServiceTax)
                    End If
                End If
                ' Neither starts with a value. Both branches of the exemption test assign them, so
                ' they are set before the rebate step reads them.
                Dim dblPropertyTax As Decimal
                Dim dblSwachtaTax As Decimal
                ' strOccupany always holds the first floor's usage here. It is set from
                ' strOwnerDetail at 222, then from aryOccupancy(0) in whichever floor-count branch
                ' ran. So the exemption depends only on the first floor or the TotalTaxRebate
                ' flag. This block must follow the override at 1035, or the per-floor cess and
                ' service tax put back there would survive an exemption.
                If strOccupany = "Temple" Or strOccupany = "Church" Or strOccupany = "Mosque" Or strOccupany = "BuddhVihar" Or strOccupany = "Gurudwara" Or strOccupany = "Cemetry" Or strOccupany = "NagarParishad" Or intTotalTaxRebate = 1 Then
                    ' The zeroes are parsed from the text "0", which gives the same result as a
                    ' literal 0.
                    intFireTax = CInt("0")
                    intTreeTax = CInt("0")
                    intJalKar = CInt("0")
                    dblEducationCess = CInt("0")
                    dblServiceTax = CInt("0")
                    dblPropertyTax = CDec("0")
                    dblSwachtaTax = CDec("0")
                Else
                    ' Everything is charged on dblsasu: fire 1.5%, tree 1%, the intJalKar amount
                    ' 2.5% and property tax 23%, plus 30 per toilet. For example, dblsasu 4000
                    ' with 3 toilets gives 60, 40, 100, 920 and 90.
                    intFireTax = CInt(dblsasu * 0.015)
                    intTreeTax = CInt(dblsasu * 0.01)
                    intJalKar = CInt(dblsasu * 0.025)
                    dblPropertyTax = CInt(dblsasu * (TAX_RATE / 100))
                    ' The per-toilet charge does not depend on dblsasu. Zero toilets gives 0, and
                    ' 4 toilets give 120.
                    dblSwachtaTax = intToilets * 30
                End If
                Dim intFinalNettTax As Integer
                Dim intFinalEduCess As Integer
                Dim intFinalVEduCess As Integer
                Dim intFinalServiceTax As Integer
                Dim intFinalTreeTax As Integer
                Dim intFinalFireTax As Integer
                Dim intFinalGhanKachra As Integer
                ' Rebates are whole percentages taken off each tax, with Math.Round rounding the
                ' rebate to even. For example, 920 with 25% leaves 690, and 925 with 50% rebates
                ' 462 and leaves 463. FinalEduCess applies RebEducationCess to the cess.
                ' FinalVEduCess applies RebVEducationCess to the 2.5% intJalKar amount. Fire and
                ' tree tax get no rebate.
                intFinalNettTax = CInt(dblPropertyTax - Math.Round((dblPropertyTax * intRebatePropertyTax) / 100))
                intFinalEduCess = CInt(dblEducationCess - Math.Round((dblEducationCess * intRebateEducationCess) / 100))
                intFinalVEduCess = CInt(intJalKar - Math.Round((intJalKar * intRebateVEducationCess) / 100))
                ' For example, a service tax of 50 with a 10% rebate loses 5 and leaves 45.
                intFinalServiceTax = CInt(dblServiceTax - Math.Round((dblServiceTax * intRebateServiceTax) / 100))
                ' The per-toilet charge takes its own rebate. For example, 90 with 50% leaves 45.
                intFinalGhanKachra = CInt(dblSwachtaTax - Math.Round((dblSwachtaTax * intRebateSwachtaTax) / 100))
                ' The master row stores the names as StripSpaces returns them; the values as read
                ' are not used after this.
                strOwnerName = StripSpaces(strOwnerName)
                strTenantName = StripSpaces(strTenantName)
                rwData = dtPropertyMaster.NewRow
                rwData("PropertyID") = strPropertyId
                rwData("ZoneNo") = CDec(dblZoneNumber)
                rwData("NewWardNo") = strNewWardNo
                rwData("NewPropertyNumber") = strNewPropertyNumber
                rwData("OldPropertyNumber") = strOldPropertyNo
                rwData("OldRatableValue") = CDec(dblOldRatableValue)
                rwData("OldPropertyTax") = dblOldPropertyTax
                rwData("OldCarpetArea") = dblOldCarpetArea
                ' TotalRent is the floor total of TaxableRent. It is stored even when the rent
                ' override is off.
                rwData("TotalRent") = intTaxableRent
                ' Taken from the last floor processed, or 0 when the property has no floors.
                rwData("ConstructionYear") = intConstructionYear
                rwData("OwnerName") = strOwnerName
                rwData("TenantName") = strTenantName
                ' The Integer floor total, unaffected by the old-RV caps, the open-plot caps or
                ' rent.
                rwData("TaxablePropertyValue") = intTaxableArea
                ' This is 23% of the floor-sum taxable value, so it ignores the caps, rent
                ' override and exemptions that shape dblPropertyTax. For example, 5000 gives 1150.
                rwData("NettTax") = intTaxableArea * (TAX_RATE / 100)
                ' Cess and service tax as they stand after the slabs, the per-floor substitution
                ' and the exemption, before any rebate.
                rwData("EducationCess") = dblEducationCess
                rwData("ServiceTax") = dblServiceTax
                ' Fire and tree tax get no rebate, so the FinalFireTax and FinalTreeTax columns
                ' carry these same numbers.
                rwData("FireTax") = intFireTax
                rwData("TreeTax") = intTreeTax
                ' Holds 1.5 times the old RV, the same cap used at 237 (2000 gives 3000), and 0
                ' when any change flag is set.
                If intNewAssessment = 1 Or intConstChange = 1 Or intUsageChange = 1 Then
                    rwData("ThreeTimesRatableValue") = CDec(0)
                Else
                    rwData("ThreeTimesRatableValue") = CDec(1.5 * CDec(dblOldRatableValue))
                End If
                ' The extension totals are reported apart from the taxable value, even though the
                ' extension RV is also inside dblsasu.
                rwData("ExtensionRatableValue") = intExtensionRatableValue
                rwData("ExtensionArea") = dblTotalExtensionArea
                rwData("TotalAreaSqMt") = intTotalCarpetAreaSq
                ' Construction change takes precedence over usage change, which takes precedence
                ' over new assessment, then tax on rent. The change flags only produce a label
                ' together with NewAssessment = 1; otherwise "-".
                If intNewAssessment = 1 And intConstChange = 1 Then
                    rwData("PropertyChange") = "बांधकाम बदल"
                Else
                    If intNewAssessment = 1 And intUsageChange = 1 Then
                        rwData("PropertyChange") = "वापरात बदल"
                    Else
                        If intNewAssessment = 1 Then
                            rwData("PropertyChange") = "नवीन असेसमेंट"
                        Else
                            If intTaxOnRent = 1 Then
                                rwData("PropertyChange") = "भाडे वर टेक्स"
                            Else
                                rwData("PropertyChange") = "-"
                            End If
                        End If
                    End If
                End If
                ' From here intJalKar holds the ghan kachra figure, not the 2.5% amount from 1056.
                ' FinalVEduCess was already taken from the 2.5% amount at 1069, so that line must
                ' stay above this one. A per-floor sum of 2400 or more gives 1200; anything lower
                ' is kept, so 2000 stays 2000 while 2400 becomes 1200.
                If intGhanKachra >= 2400 Then
                    intJalKar = 1200
                Else
                    intJalKar = intGhanKachra
                End If
                ' The ghan kachra column gets the capped figure, so a floor total of 3000 prints
                ' as 1200.
                rwData("GhanKachra") = CInt(intJalKar)
                ' A fixed 120, which is also added into GrossTax on the next line.
                rwData("MalNisaran") = CInt(120)
                ' For example, a floor gross total of 5000 with ghan kachra 1200 gives 5000 + 120
                ' + 1200 = 6320.
                rwData("GrossTax") = CInt(intGrossTax + 120 + intJalKar)
                ' dblsasu after every override. It differs from OldAreaTaxableValue by the
                ' extension RV, the open-plot caps and the rent override.
                rwData("FinalTaxableValue") = dblsasu
                Dim dtSetting As New DataTable
                Dim strSettingsQuery As String
                strSettingsQuery = "Select * From Settings"
                ' Read again for every property, and only the first row is used. An empty Settings
                ' table throws and ends the load.
                dtSetting = DB.ReturnDataTable(strSettingsQuery)
                ' CouncilName and DistrictName are copied onto every master row from the same
                ' first Settings row.
                rwData("CouncilName") = dtSetting.Rows(0)("CouncilName").ToString
                rwData("DistrictName") = dtSetting.Rows(0)("DistrictName").ToString
                ' ImagePath is used as a plain prefix with no separator check, so a trailing
                ' backslash in the setting doubles the one added below.
                Dim strImagePath As String = dtSetting.Rows(0)("ImagePath").ToString
                ' Slashes become hyphens for file names. Property "12/3" maps to
                ' ImagePath\Images\<ward>\12-3.jpg and ImagePath\Maps\<ward>-12-3.jpg. The files
                ' are not checked for existence here.
                Dim strNewPropertyNo As String = strNewPropertyNumber.Replace("/", "-")
                ' The ward text goes into the path as it is. An empty ward gives an empty folder
                ' name between the two backslashes.
                Dim PicPath As String = strImagePath & "\Images\" & strNewWardNo & "\" & strNewPropertyNo & ".jpg"
                Dim MapPath As String = strImagePath & "\Maps\" & strNewWardNo & "-" & strNewPropertyNo & ".jpg"
                rwData("MapPath") = MapPath
                rwData("PicPath") = PicPath
                ' The labels are "2%" and the like from a slab, a single space after the per-floor
                ' substitution, or Nothing when no slab matched.
                rwData("EducationCessPC") = dblEducationCessPC
                rwData("ServiceTaxPC") = dblServiceTaxPC
                ' The taxable value before extension RV, open-plot caps and rent are applied.
                rwData("OldAreaTaxableValue") = CDec(dblTaxableValue)
                ' The Final columns carry the post-rebate figures for property tax, cess, the 2.5%
                ' amount, service tax and the per-toilet charge.
                rwData("FinalNetTax") = CInt(intFinalNettTax)
                rwData("FinalEduCess") = CInt(intFinalEduCess)
                rwData("FinalVEduCess") = CInt(intFinalVEduCess)
                rwData("FinalServiceTax") = CInt(intFinalServiceTax)
                rwData("FinalTreeTax") = CInt(intTreeTax)
                rwData("FinalFireTax") = CInt(intFireTax)
                rwData("FinalGhanKachra") = CInt(intFinalGhanKachra)
                ' The sum of the post-rebate figures plus the unrebated fire and tree tax.
                ' FinalGhanKachra here is the per-toilet amount. The GhanKachra and MalNisaran
                ' columns set at 1123 and 1124 are not part of it.
                rwData("FinalGrossTax") = CInt(intFinalNettTax + intFinalServiceTax + intFinalEduCess + intFinalVEduCess + intFireTax + intTreeTax + intFinalGhanKachra)
                ' Holds the same old RV as the OldRatableValue column.
                rwData("OldTaxableValue") = CDec(dblOldRatableValue)
                ' The master row is added before the old-scheme figures are computed. A throw in
                ' them still ends the load, and all rows are lost.
                dtPropertyMaster.Rows.Add(rwData)
                ' Old-scheme figures use the old RV plus 30%, for example 2000 gives 2600. Fire
                ' tax is taken on the nett tax, while tree tax is taken on the taxable value. An
                ' old RV of 0 zeroes the whole row.
                Dim TaxInfo As PropertyTaxInfo = New PropertyTaxInfo
                ' For example, an old RV of 2000 gives 2600, and an old RV of 1 gives 1.3.
                TaxInfo.TaxablePropertyValue = CDec(dblOldRatableValue + (dblOldRatableValue * 0.3))
                ' Only exactly 0 zeroes the row. An old RV of 1, which counted as no old value in
                ' the new calculation, is taxed here on 1.3.
                If dblOldRatableValue = 0 Then
                    TaxInfo.NettTax = CDec(0)
                    TaxInfo.ServiceTax = CDec(0)
                    TaxInfo.FireTax = CDec(0)
                    TaxInfo.TreeTax = CDec(0)
                    TaxInfo.EducationCess = CDec(0)
                    TaxInfo.GrossTax = CDec(0)
                Else
                    ' The nett tax is taken on the raised value and is not rounded, so fractions
                    ' reach the report.
                    TaxInfo.NettTax = CDec(TaxInfo.TaxablePropertyValue * (TAX_RATE / 100))
                    ' intUsageType is whatever the last floor in the loop left, or 0 when the
                    ' property has no floors.
                    TaxInfo.ServiceTax = GetServiceTaxOld(intUsageType, TaxInfo.TaxablePropertyValue)
                    TaxInfo.FireTax = CDec(TaxInfo.NettTax * (FIRE_TAX_RATE / 100))
                    TaxInfo.TreeTax = CDec(TaxInfo.TaxablePropertyValue * (TREE_TAX_RATE / 100))
                    TaxInfo.EducationCess = GetEducationalCess(intUsageType, TaxInfo.TaxablePropertyValue)
                    ' GrossTax adds the five old-scheme figures as computed, with no rounding
                    ' step.
                    TaxInfo.GrossTax = CDec(TaxInfo.NettTax + TaxInfo.ServiceTax + TaxInfo.FireTax + TaxInfo.TreeTax + TaxInfo.EducationCess)
                End If
                ' The old-scheme row shares the PropertyID of the master and floor rows, which
                ' links the three tables.
                rwData = dtOldPropertyRecord.NewRow
                rwData("PropertyID") = strPropertyId
                rwData("TaxablePropertyValue") = TaxInfo.TaxablePropertyValue
                rwData("NettTax") = TaxInfo.NettTax
                rwData("EducationCess") = TaxInfo.EducationCess
                rwData("ServiceTax") = TaxInfo.ServiceTax
                rwData("FireTax") = TaxInfo.FireTax
                rwData("TreeTax") = TaxInfo.TreeTax
                rwData("GrossTax") = TaxInfo.GrossTax
                dtOldPropertyRecord.Rows.Add(rwData)
            Next
            ' The tables join the DataSet only after every property has gone through, so a failed
            ' load binds nothing.
            ds.Tables.Add(dtOldPropertyRecord)
            ds.Tables.Add(dtPropertyFloor)
            ds.Tables.Add(dtPropertyMaster)
            ' Three tables are always added above, so this check always passes.
            If ds.Tables.Count > 0 Then
                ' The whole DataSet goes to the report at once, and only then does the viewer get
                ' the report.
                rptCalculation.SetDataSource(ds)
                Me.CrystalReportViewer1.ReportSource = rptCalculation
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load

    End Sub

    Private Sub PropertyViewer_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' When the form closes, the viewer holding the report bound in Load is passed to
        ' ReleaseReport.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

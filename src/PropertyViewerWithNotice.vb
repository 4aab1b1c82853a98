Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
''' <summary>
''' Loads every property of one ward, optionally limited to a range, builds three tables (property,
''' floor and old-rate figures) and binds them to the calculation sheet report. The public fields
''' must be set before the form is shown, because Load reads them.
''' </summary>
Public Class PropertyViewerWithNotice
    ''' <summary>
    ''' Lower bound of the range. An empty value means the whole ward is loaded.
    ''' </summary>
    Public FormNumber As String
    ''' <summary>
    ''' Upper bound of the range, compared with the same column as FormNumber.
    ''' </summary>
    Public FormNumberFrom As String
    ''' <summary>
    ''' Ward number, matched against NewWardNo in both queries.
    ''' </summary>
    Public PrabhagNo As String
    Public FromNo As String
    Public ToNo As String
    'added for print range issue
    Public ReportType As String

    ''' <summary>
    ''' All queries and calculations run in this handler on the UI thread. Each property costs three
    ''' extra queries: its floors, its master row again, and Settings.
    ''' </summary>
    Private Sub PropertyViewerWithNotice_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Everything below runs inside one Try. The first failure anywhere stops the whole load: a
        ' rejected ReportType, a null numeric column, a floor value outside the Short range or an
        ' empty Settings table. That happens even if earlier properties were already processed.
        ' The handler then shows the message, and the viewer never receives a report source.
        Try
            ' A new report instance is made each time the form loads. It is attached to the viewer
            ' only after all three tables have been filled and added to the DataSet.
            Dim report As New rpt119noticeCalculationsheet
            ' This table gets one row per property. Each row holds the summed floor figures, the
            ' chosen taxable figure, the derived charges, the paths for the photo and map, and the
            ' stored Final* figures copied from the master row.
            Dim pd As New ReportData.PropertyMasterDataTable
            ' This table gets one row per floor of every property, in the order the floors are
            ' read. Each row carries its PropertyID, so the report can place floors under their
            ' property.
            Dim fd As New ReportData.PropertyFloorDataTable
            ' This table gets one row per property, holding the comparison figures worked out from
            ' the old rateable value raised by 30%.
            Dim od As New ReportData.OldPropertyTaxDataTable
            ' One variable is reused for new rows of the floor table, the property table and the
            ' old-tax table in turn. Each row is added to its table before the variable is pointed
            ' at the next new row, so no row is overwritten after it is added.
            Dim row As System.Data.DataRow
            ' Only its FloorNumber setter and its FloorName are used here. They turn a stored
            ' floor number into the text printed in the Floor column.
            Dim fli As New FloorListViewItem
            ' The three typed tables are added to this DataSet only after every property has been
            ' processed, so the report receives them together.
            Dim ds As New System.Data.DataSet("ReportData")
            ' The path variables are declared once and overwritten for every property. Each
            ' property row receives the path strings built for that property.
            Dim MapPath As String
            Dim PicPath As String

            ' sqlStr holds the master query first. It is then reused for each property's floor
            ' query inside the loop.
            Dim sqlStr As String
            Dim dt As System.Data.DataTable


            ' In Visual Basic a Nothing string compares equal to "". An unset FormNumber and an
            ' empty one both take the whole-ward branch, and ReportType is then not checked at
            ' all.
            If FormNumber <> "" Then
                ' WHERE 1=0 returns no rows but keeps the table's columns, so the column name can
                ' be checked before it is put into SQL text.
                Dim masterColumns As System.Data.DataTable = DB.ReturnDataTable("SELECT * FROM Property_Master WHERE 1=0")
                ' Any name that is not a column stops the load before a data query is built.
                If ReportType Is Nothing OrElse Not masterColumns.Columns.Contains(ReportType) Then
                    ' The exception goes straight to the Catch at the end of this handler. The
                    ' user sees "Unknown report column." and no data query is run.
                    Throw New ArgumentException("Unknown report column.", "ReportType")
                End If
                ' The name is taken from the schema rather than from ReportType itself, so the SQL
                ' gets the table's own spelling. Columns.Contains ignores case.
                Dim rangeColumn As String = masterColumns.Columns(ReportType).ColumnName
                ' Doubling single quotes keeps each value inside its quoted literal. The bounds
                ' are compared as quoted text, so on a text column the order is lexical ("10"
                ' sorts before "9"). Rows are ordered by FormNumber even when the range uses
                ' another column.
                sqlStr = "SELECT * FROM Property_Master where " & rangeColumn & ">=" & "'" & Replace(FormNumber, "'", "''") & "'And " & rangeColumn & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                ' Both bounds and the ward are applied together. If the upper bound sorts below
                ' the lower bound, the query returns no rows, the loop below adds nothing, and the
                ' report is bound to empty tables.
                dt = DB.ReturnDataTable(sqlStr)
            Else
                ' Whole-ward query, ordered by FormNumber so the sheets print in form order.
                sqlStr = "SELECT * FROM Property_Master where NewWardNo='" & Replace(PrabhagNo, "'", "''") & "' ORDER BY FormNumber ASC"
                ' A ward with no properties returns an empty table. The loop is then skipped, and
                ' the report is still bound, showing three empty tables.
                dt = DB.ReturnDataTable(sqlStr)
            End If

            ' These per-property variables are declared outside the loop. Each is overwritten at
            ' the start of every iteration from the current master row before anything reads it.
            Dim PropertyId As String
            ' The zone is kept as Decimal. It is passed unchanged with every floor of the property
            ' to the shared calculation, and it is printed as ZoneNo.
            Dim ZoneNumber As Decimal
            ' ToiletCount is used only for the flat charge of 100 per toilet. The Decimal read
            ' from the column is narrowed into this Integer.
            Dim ToiletCount As Integer
            Dim PrabhagNumber As String

            Dim NewPropertyNumber As String
            Dim OldPropertyNumber As String
            Dim OldAnnualRateableValue As Decimal
            Dim OldRatesPayable As Decimal
            Dim OldCarpetArea As Decimal
            ' The flags here are compared with 1 in several places. NewAssessment, ConstChange and
            ' UseChange select the no-old-value path and the change label. RentTax switches to the
            ' rent-based figure. OpenPlot enables the plot caps, and OldRVRise lifts the old-value
            ' floor by 10%.
            Dim NewAssessment As Integer
            Dim ConstChange As Integer
            Dim UseChange As Integer
            Dim RentTax As Integer
            Dim OpenPlot As Integer
            Dim OldRVRise As Integer
            Dim TotalTax As Integer
            Dim PropertyTax As Integer
            Dim EducationCess As Integer
            Dim VEducationCess As Integer
            Dim ServiceTax As Integer
            Dim SawachataTax As Integer
            Dim OwnerName As String
            Dim TenantName As String
            Dim Address As String
            Dim Contactno As String
            Dim RendedArea As Decimal
            Dim Wadhiv As String
            Dim Longitude As String
            Dim Latitude As String

            ' dt1 holds the current property's floor rows. It is replaced by a new query result
            ' for every property.
            Dim dt1 As System.Data.DataTable

            ' PropertyTax1 is the taxable figure the cess, service tax, fire, tree and Jal Nisaran
            ' charges are derived from. Every branch of the old-value choice assigns it, so no
            ' figure carries over from the previous property. The open-plot caps and the rent rule
            ' may replace it afterwards.
            Dim PropertyTax1 As Decimal
            ' EducationCess1 and ServiceTax1 are cleared for every property before the slabs run.
            ' Then either a slab, the per-floor sums or the exemption sets them.
            Dim EducationCess1 As Decimal
            Dim ServiceTax1 As Decimal
            ' FireTax1, TreeTax1, JalNisaranTax1, GhanKachra1 and ToiletTax1 are set in both
            ' branches of the exemption test. Each property therefore gets values worked out for
            ' that property alone.
            Dim FireTax1 As Decimal
            Dim TreeTax1 As Decimal
            Dim JalNisaranTax1 As Decimal
            Dim GhanKachra1 As Decimal
            Dim MalNisaran1 As Decimal
            Dim ToiletTax1 As Decimal

            ' One pass is made per master row, in FormNumber order. The index i is used again near
            ' the end of the pass to read the stored Final* columns of the same master row.
            For i = 0 To dt.Rows.Count - 1

                ' PropertyId is concatenated unquoted into the floor and master queries, so it
                ' must be numeric text.
                PropertyId = dt.Rows(i).Item("PropertyID").ToString()
                ' The zone is read once per property and passed with every floor to the shared
                ' calculation.
                ZoneNumber = Convert.ToDecimal(dt.Rows(i).Item("ZoneNumber"))

                ' Convert.ToDecimal throws on DBNull, so every column read this way must be
                ' non-null for every row in the ward. The Decimal is then narrowed to Integer with
                ' banker's rounding.
                ToiletCount = Convert.ToDecimal(dt.Rows(i).Item("NoOfToilets"))
                ' ToString turns a DBNull into an empty string, so the text columns read this way
                ' may be null. The ward number read here also names the folders used for the photo
                ' and map paths.
                PrabhagNumber = dt.Rows(i).Item("NewWardNo").ToString()
                NewPropertyNumber = dt.Rows(i).Item("NewPropertyNumber").ToString()
                OldPropertyNumber = dt.Rows(i).Item("OldPropertyNumber").ToString()
                ' The old rateable value drives every branch of the property tax choice below. 0
                ' and 1 are both treated as having no old value.
                OldAnnualRateableValue = Convert.ToDecimal(dt.Rows(i).Item("OldTaxableValue"))
                ' The old tax and old carpet area are only copied onto the property row. No
                ' calculation in this method reads them.
                OldRatesPayable = Convert.ToDecimal(dt.Rows(i).Item("OldPropertyTax"))
                OldCarpetArea = Convert.ToDecimal(dt.Rows(i).Item("OldCarpetArea"))
                ' Both names are passed through mdlGlobal.StripSpaces just before they are written
                ' to the property row. The master table itself is not changed.
                OwnerName = dt.Rows(i).Item("OwnerName").ToString()
                TenantName = dt.Rows(i).Item("TenantName").ToString()
                ' These flags are read through implicit conversion from Object and compared with 1
                ' below. Any other value counts as not set.
                NewAssessment = (dt.Rows(i).Item("NewAssessment"))
                ConstChange = (dt.Rows(i).Item("ConstChange"))
                UseChange = (dt.Rows(i).Item("UsageChange"))
                RentTax = (dt.Rows(i).Item("TaxonRent"))
                OpenPlot = (dt.Rows(i).Item("OpenPlot"))
                OldRVRise = (dt.Rows(i).Item("OldRVRise"))
                ' TotalTaxRebate = 1 zeroes the derived charges at 1324, whatever the usage.
                TotalTax = (dt.Rows(i).Item("TotalTaxRebate"))
                PropertyTax = (dt.Rows(i).Item("RebPropertyTax"))
                EducationCess = (dt.Rows(i).Item("RebEducationCess"))
                VEducationCess = (dt.Rows(i).Item("RebVEducationCess"))
                ServiceTax = (dt.Rows(i).Item("RebServiceTax"))
                SawachataTax = (dt.Rows(i).Item("RebSwachtaTax"))
                ' Address, contact number and coordinates go to the property row exactly as read.
                ' The longitude comes from the column spelled Longitide.
                Address = dt.Rows(i).Item("Address").ToString()
                Contactno = dt.Rows(i).Item("ContactNo").ToString()
                Longitude = dt.Rows(i).Item("Longitide").ToString()
                Latitude = dt.Rows(i).Item("Latitude").ToString()

                'Getting Floor Details
                sqlStr = "SELECT * FROM Property_Floor where PropertyID=" & PropertyId
                ' Floors come back in the database's order. No ORDER BY is used, and the per-index
                ' usages follow that order.
                dt1 = DB.ReturnDataTable(sqlStr)

                'New PropertyTaxInfo Structure Elements based on number of rows of floor data table
                Dim NewPropertyInfo(dt1.Rows.Count - 1) As mdlGlobal.PropertyTaxInfo

                'For Calculating Propert Tax
                Dim cntr As Integer = 0
                ' These locals are reset for each property. After the floor loop they hold the
                ' last floor's values. The property row prints that last floor's construction
                ' year, and the old-tax calculation uses that last floor's usage.
                Dim UsageInt As Integer = 0
                Dim ConstructionInt As Integer = 0
                Dim Constructionyear As Integer = 0
                Dim FloorNumber As Integer = 0
                Dim RentAmount As Decimal = 0

                'for sweeping no cleaning
                Dim OccupantInt As Short = 0
                ' Holds each floor's usage as an enum name. The slab branches read it by index.
                Dim strUsag(dt1.Rows.Count - 1) As String
                Dim fu As String

                ' Each floor row produces one entry in NewPropertyInfo, one usage name in strUsag
                ' and one row in the floor table, all at the same position.
                For Each rw As System.Data.DataRow In dt1.Rows

                    ' The new row takes the floor table's columns. It is not part of the table
                    ' until it is added, after all its fields are set.
                    row = fd.NewRow()

                    'Goes to datatable line by line
                    RendedArea = Convert.ToDecimal(rw.Item("OuterArea"))
                    ' The Decimal values are narrowed into Integer variables, so a fractional code
                    ' would be rounded half to even.
                    UsageInt = Convert.ToDecimal(rw.Item("UsageType"))
                    ' The construction type is stored as a number. It is converted to its
                    ' EConstructionType name both for the calculation and for the sheet.
                    ConstructionInt = Convert.ToDecimal(rw.Item("ConstructionType"))
                    ' The floor number is used only to obtain the floor name printed on the sheet.
                    FloorNumber = Convert.ToDecimal(rw.Item("FloorNumber"))
                    ' One FloorListViewItem is reused for every floor of every property. Its
                    ' FloorName is read at 217 right after this assignment.
                    fli.FloorNumber = FloorNumber
                    ' After the loop this holds the last floor's year. That year is the one
                    ' printed on the property row.
                    Constructionyear = Convert.ToDecimal(rw.Item("ConstructionYear"))
                    ' The value goes through Int32 into a Short, so a code outside the Short range
                    ' throws.
                    OccupantInt = Convert.ToInt32(rw.Item("OccupantTypes"))
                    ' This is the monthly rent as stored. It goes to the floor calculation
                    ' unchanged and is multiplied by twelve only for display.
                    RentAmount = Convert.ToDecimal(rw.Item("RentAmount"))
                    ' Implicit conversion of DBNull to String throws, so Wadhiv must be non-null
                    ' on every floor row.
                    Wadhiv = rw.Item("Wadhiv")

                    'Assigning in NewPropertyInfo
                    NewPropertyInfo(cntr) = mdlGlobal.CalculatePropertyTaxExtension(UsageInt, CType(ConstructionInt, FloorListViewItem.EConstructionType).ToString(), Constructionyear, RendedArea, ZoneNumber, OccupantInt, RentAmount, OldAnnualRateableValue, Wadhiv)


                    ' PropertyID ties each floor row to its property row in the report.
                    row("PropertyID") = PropertyId
                    row("Floor") = fli.FloorName
                    ' The construction year is printed per floor. The property row later shows
                    ' only the last floor's year.
                    row("ConstructionYear") = Constructionyear
                    ' A number with no matching EConstructionType member prints as the number
                    ' itself instead of a name.
                    row("ConstructionType") = CType(ConstructionInt, FloorListViewItem.EConstructionType).ToString()
                    ' The calculation receives the usage as a number, but the sheet shows its
                    ' EUsageType name.
                    row("UsageType") = CType(UsageInt, FloorListViewItem.EUsageType).ToString()
                    ' "Normal" is shown as a blank area type, and any other value is shown as
                    ' stored. This only changes the display; the calculation already ran at 213.
                    If Wadhiv = "Normal" Then
                        Wadhiv = " "
                    ElseIf Wadhiv = "Wadhiv" Then
                        Wadhiv = "Wadhiv"
                    End If
                    row("AreaType") = Wadhiv

                    ' The sq ft area comes straight from the floor row, while the sq m area comes
                    ' from the calculation. Both appear side by side on the sheet.
                    row("CarpetAreaSqFt") = RendedArea
                    row("CarpetAreaSqMt") = NewPropertyInfo(cntr).CarpetAreaSqMt

                    ' Both valuation rates are the calculation's figures for this floor. They are
                    ' printed as returned.
                    row("ValuationRateSqFt") = NewPropertyInfo(cntr).ValuationRateSqFt
                    row("ValuationRateSqMt") = NewPropertyInfo(cntr).ValuationRateSqMt

                    row("Value") = NewPropertyInfo(cntr).PropertyValue
                    row("Depriciation") = NewPropertyInfo(cntr).Depriciation
                    ' The value after depreciation is worked out here for the sheet, not taken
                    ' from the floor calculation.
                    row("ValueAfterDepriciation") = NewPropertyInfo(cntr).PropertyValue - NewPropertyInfo(cntr).Depriciation

                    ' Maintenance and taxable value are the calculation's per-floor figures. Their
                    ' sums over all floors become the property totals used to choose PropertyTax1.
                    row("MaintenanceExpanse") = NewPropertyInfo(cntr).MaintenanceExpanse
                    row("TaxableValue") = NewPropertyInfo(cntr).TaxablePropertyValue
                    ' Shown as twelve times the stored rent; for example, 2000 becomes 24000.
                    row("RentAmount") = RentAmount * 12

                    ' The floor row is complete and joins the floor table here. The property row
                    ' is added only after all floors and all charges for the property are done.
                    fd.Rows.Add(row)
                    ' The raw column value is cast straight to the enum. Its name string is what
                    ' the group A list compares against.
                    strUsag(cntr) = CType(rw.Item("UsageType"), FloorListViewItem.EUsageType).ToString()
                    ' fu is always the first floor's usage, whichever floor is being read. CU, the
                    ' exemption test at 1324, and the single-floor slab all take their value from
                    ' it.
                    fu = strUsag(0)
                    ' cntr keeps NewPropertyInfo and strUsag aligned with the order of dt1's rows.
                    cntr = cntr + 1
                Next

                'For checking Wadhiv no tax
                Dim WadhivArea As Decimal = 0
                ' The property totals start at zero for each property. Areas, OldAreaRV and
                ' ValuationRateSqMt keep decimals. The Integer totals hold whole numbers.
                Dim CarpetAreaSqMt As Decimal = 0
                Dim PropertyValue As Integer = 0
                Dim Depriciation As Integer = 0
                Dim MaintenanceExpanse As Integer = 0
                Dim TaxablePropertyValue As Integer = 0
                ' ExtensionRatableValue is the summed extension value. It is added on top of the
                ' chosen old-area figure in every branch of the old-value choice.
                Dim ExtensionRatableValue As Integer = 0
                ' OldAreaRV is the summed value of the old area under the new valuation. The
                ' old-value path compares it with the old rateable value and 1.5 times that value.
                Dim OldAreaRV As Decimal = 0
                ' TaxableRent is the summed taxable rent from the floor calculation. It becomes
                ' the base figure when RentTax is 1, and it is printed as TotalRent.
                Dim TaxableRent As Integer = 0
                Dim NettTax As Integer = 0
                Dim ServiceTax1_ As Integer = 0
                ' EducationCess1_ and ServiceTax1_ hold the per-floor sums. These sums replace the
                ' slab results on the no-old-value path when rent tax is off.
                Dim EducationCess1_ As Integer = 0
                Dim FireTax1_ As Integer = 0
                Dim TreeTax1_ As Integer = 0
                ' GhanKachra is the summed floor figure. It is capped for display and added into
                ' the printed gross tax.
                Dim GhanKachra As Integer = 0
                Dim MalNisaran As Integer = 0
                ' GrossTax is the summed floor gross tax. The printed gross tax adds 120 and the
                ' displayed Ghan Kachra figure to it.
                Dim GrossTax As Integer = 0
                Dim ValuationRateSqMt As Decimal = 0

                ' Sums every floor's figures into property totals. The Integer accumulators round
                ' each addition half to even.
                For Each p As mdlGlobal.PropertyTaxInfo In NewPropertyInfo
                    WadhivArea += p.WadhivArea
                    CarpetAreaSqMt += p.CarpetAreaSqMt
                    ValuationRateSqMt += p.ValuationRateSqMt
                    PropertyValue += p.PropertyValue
                    Depriciation += p.Depriciation
                    MaintenanceExpanse += p.MaintenanceExpanse
                    TaxablePropertyValue += p.TaxablePropertyValue
                    ExtensionRatableValue += p.ExtensionRatableValue
                    OldAreaRV += p.OldAreaRV
                    TaxableRent += p.TaxableRent
                    NettTax += p.NettTax
                    ServiceTax1_ += p.ServiceTax
                    EducationCess1_ += p.EducationCess
                    FireTax1_ += p.FireTax
                    TreeTax1_ += p.TreeTax
                    GhanKachra += p.GhanKachra
                    MalNisaran += p.MalNisaran
                    GrossTax += p.GrossTax
                Next

                ' CU starts as the first floor's usage. The slab branches reassign it to the same
                ' first-floor value.
                Dim CU As String = fu
                ' TaxIWadhivArea is the old-area figure chosen below. It is printed as
                ' OldAreaTaxableValue, and the open-plot rule falls back to it when the cap is not
                ' reached.
                Dim TaxIWadhivArea As Decimal
                ' An old rateable value of 0 or 1, or any of the three change flags, means there
                ' is no usable old value. In that case the full new taxable value is used, with
                ' the extension value added.
                If OldAnnualRateableValue = 0 Or OldAnnualRateableValue = 1 Or NewAssessment = 1 Or ConstChange = 1 Or UseChange = 1 Then
                    ' For example, a summed taxable value of 12000 with an extension value of 2000
                    ' gives PropertyTax1 = 14000.
                    TaxIWadhivArea = TaxablePropertyValue
                    PropertyTax1 = TaxIWadhivArea + ExtensionRatableValue

                Else
                    ' Otherwise the figure from the new valuation of the old area is kept between
                    ' the old value and 1.5 times the old value. Example with an old value of
                    ' 10000: 18000 becomes 15000, 8000 becomes 10000 (or 11000 with OldRVRise),
                    ' and 12000 stays 12000. ExtensionRatableValue is added to the result in every
                    ' case.
                    If OldAreaRV > 1.5 * OldAnnualRateableValue Then
                        ' For example, an old value of 10000 with an extension value of 500 gives
                        ' 15000 + 500 = 15500.
                        TaxIWadhivArea = 1.5 * OldAnnualRateableValue
                        PropertyTax1 = TaxIWadhivArea + ExtensionRatableValue

                    ElseIf OldAreaRV < OldAnnualRateableValue Then
                        ' OldRVRise is consulted only when the new valuation of the old area falls
                        ' below the old value. In the other branches it has no effect.
                        If OldRVRise = 1 Then
                            ' OldRVRise = 1 lifts the floor figure by 10%; for example, 10000
                            ' becomes 11000.
                            TaxIWadhivArea = OldAnnualRateableValue + OldAnnualRateableValue * 0.1
                        Else
                            TaxIWadhivArea = OldAnnualRateableValue
                        End If
                        PropertyTax1 = TaxIWadhivArea + ExtensionRatableValue

                    Else
                        ' Inside the band, the new valuation of the old area is used as it stands.
                        ' A value exactly equal to the old value, or exactly 1.5 times it, also
                        ' lands here. For example, an old value of 10000 and OldAreaRV of 15000
                        ' gives 15000.
                        TaxIWadhivArea = OldAreaRV
                        PropertyTax1 = TaxIWadhivArea + ExtensionRatableValue
                    End If
                End If

                'added for open plot

                If OpenPlot = 1 And OldAnnualRateableValue = 0 Then
                    ' This block runs only for open plots whose old value is exactly 0; an old
                    ' value of 1 does not qualify. It replaces the figure chosen above. A total
                    ' area of 0 takes neither branch, so the earlier figure stands.
                    If CarpetAreaSqMt > 0 And CarpetAreaSqMt <= 1500 Then
                        ' For example, a 1000 sq m plot with a taxable value of 1200 gets 1004,
                        ' while a taxable value of 900 keeps 900.
                        If TaxablePropertyValue > 1004 Then
                            PropertyTax1 = 1004
                        Else
                            ' On this path TaxIWadhivArea equals the summed taxable value. The
                            ' fallback therefore leaves out the extension value that was added
                            ' above.
                            PropertyTax1 = TaxIWadhivArea

                        End If

                    ElseIf CarpetAreaSqMt > 1500 Then
                        ' Plots over 1500 sq m are capped at 1950 instead. For example, 2000 sq m
                        ' with a taxable value of 2500 gives 1950, while a taxable value of 1800
                        ' keeps 1800.
                        If TaxablePropertyValue > 1950 Then
                            PropertyTax1 = 1950
                        Else
                            PropertyTax1 = TaxIWadhivArea

                        End If
                    End If
                End If
                'end of open plot
                'for rentax
                If RentTax = 1 Then
                    ' Rent tax overrides both the old-value choice and the open-plot caps. The
                    ' figure becomes 90% of the summed taxable rent, rounded half to even. For
                    ' example, 24000 gives 21600.
                    PropertyTax1 = Math.Round(TaxableRent - (TaxableRent * 0.1), 0)
                End If
                ''For Rebecca
                Dim PropertyTaxRebecca As String = " "
                Dim ServiceTaxRebecca As String = " "
                ' Clearing these for each property means three cases get 0 here rather than the
                ' previous property's values: a figure of 75 or less, a property with no floors,
                ' and a property with more than six floors.
                EducationCess1 = 0
                ServiceTax1 = 0

                ' Education cess and service tax slabs are applied only to properties with one to
                ' six floors; other floor counts take no branch here. Each branch below sorts
                ' every floor's usage into group A (Residential, NoUses, Toilet, OpenPlot,
                ' OpenTerrace, Educational, Gotha) or group B (anything else).
                If dt1.Rows.Count <= 1 And dt1.Rows.Count > 0 Then


                    ' With one floor, the first floor's usage alone picks the group.
                    CU = strUsag(0)

                    ' The seven group A names are compared as exact enum name strings. A usage
                    ' whose EUsageType name is anything else falls into group B.
                    If CU = "Residential" Or CU = "NoUses" Or CU = "Toilet" Or CU = "OpenPlot" Or CU = "OpenTerrace" Or CU = "Educational" Or CU = "Gotha" Then
                        Dim Key11 As String = "A"
                        If Key11 = "A" Then
                            ' Group A slabs on PropertyTax1: above 75 up to 150 gives 2%, up to
                            ' 300 gives 3%, up to 3000 gives 4%, up to 6000 gives 5%, and above
                            ' 6000 gives 6%. Service tax is 0 in every group A slab. A figure of
                            ' 75 or less matches no slab. For example, 2000 falls in the 4% slab,
                            ' so the cess is 80.
                            If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                ' For example, 130 gives 2.6, which rounds to a cess of 3.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                                ServiceTax1 = 0

                                PropertyTaxRebecca = "2%"
                                ServiceTaxRebecca = "0%"
                            ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                ' For example, 200 gives a cess of 6, with no service tax.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                                ServiceTax1 = 0

                                PropertyTaxRebecca = "3%"
                                ServiceTaxRebecca = "0%"
                            ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                ServiceTax1 = 0

                                PropertyTaxRebecca = "4%"
                                ServiceTaxRebecca = "0%"
                            ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                ' For example, 4000 gives a cess of 200.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                                ServiceTax1 = 0

                                PropertyTaxRebecca = "5%"
                                ServiceTaxRebecca = "0%"
                            ElseIf 6000 < PropertyTax1 Then
                                ' This top slab has no upper limit. For example, 8000 gives a cess
                                ' of 480.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                ServiceTax1 = 0

                                PropertyTaxRebecca = "6%"
                                ServiceTaxRebecca = "0%"
                            End If

                        End If

                    Else

                        Dim Key12 As String = "B"
                        If Key12 = "B" Then
                            ' Group B slabs: 4%/1%, 6%/1.5%, 8%/2%, 10%/2.5% and 12%/3%
                            ' (cess/service tax), with the same bounds as group A. For example,
                            ' 2000 gives a cess of 160 and a service tax of 40. The limits are
                            ' exclusive below and inclusive above, so exactly 150 still uses the
                            ' lowest slab.
                            If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                ' For example, 100 gives a cess of 4 and a service tax of 1.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                PropertyTaxRebecca = "4%"
                                ServiceTaxRebecca = "1%"
                            ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                ' For example, 200 gives a cess of 12 and a service tax of 3.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                PropertyTaxRebecca = "6%"
                                ServiceTaxRebecca = "1.5%"
                            ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                PropertyTaxRebecca = "8%"
                                ServiceTaxRebecca = "2%"
                            ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                ' For example, 4000 gives a cess of 400 and a service tax of 100.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                PropertyTaxRebecca = "10%"
                                ServiceTaxRebecca = "2.5%"
                            ElseIf 6000 < PropertyTax1 Then
                                ' This top B slab has no upper limit. For example, 8000 gives a
                                ' cess of 960 and a service tax of 240.
                                EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                PropertyTaxRebecca = "12%"
                                ServiceTaxRebecca = "3%"
                            End If


                        End If
                    End If

                ElseIf dt1.Rows.Count <= 2 And dt1.Rows.Count > 1 Then

                    ' With two floors, each floor's usage gets its own key, A or B. The two keys
                    ' together decide between the A and B rate tables.
                    Dim Key21 As String

                    Dim Key22 As String
                    CU = strUsag(0)
                    Dim CU2 As String = strUsag(1)

                    If CU = "Residential" Or CU = "NoUses" Or CU = "Toilet" Or CU = "OpenPlot" Or CU = "OpenTerrace" Or CU = "Educational" Or CU = "Gotha" Then
                        Key21 = "A"

                    Else
                        Key21 = "B"

                    End If
                    If CU2 = "Residential" Or CU2 = "NoUses" Or CU2 = "Toilet" Or CU2 = "OpenPlot" Or CU2 = "OpenTerrace" Or CU2 = "Educational" Or CU2 = "Gotha" Then

                        Key22 = "A"
                    Else
                        Key22 = "B"
                    End If
                    ' When every floor is in group A, the property gets the A rates. When any
                    ' floor falls in group B, the nested branches below all end in the B rates, so
                    ' a single commercial-type floor moves the whole property into B.
                    If Key21 = "A" And Key22 = "A" Then
                        ' For example, two group A floors with PropertyTax1 of 200 give a cess of
                        ' 6 and no service tax.
                        If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "2%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "3%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "4%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "5%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 6000 < PropertyTax1 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "6%"
                            ServiceTaxRebecca = "0%"
                        End If

                    Else
                        ' This branch is reached when the first floor is in group B, whatever the
                        ' second floor is. For example, 2000 gives a cess of 160 and a service tax
                        ' of 40.
                        If Key21 = "B" Then
                            If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                PropertyTaxRebecca = "4%"
                                ServiceTaxRebecca = "1%"
                            ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                PropertyTaxRebecca = "6%"
                                ServiceTaxRebecca = "1.5%"
                            ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                PropertyTaxRebecca = "8%"
                                ServiceTaxRebecca = "2%"
                            ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                PropertyTaxRebecca = "10%"
                                ServiceTaxRebecca = "2.5%"
                            ElseIf 6000 < PropertyTax1 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                PropertyTaxRebecca = "12%"
                                ServiceTaxRebecca = "3%"
                            End If

                        Else
                            ' This branch is reached when only the second floor is in group B. The
                            ' same B rates apply as when the first floor is in group B.
                            If Key21 = "B" Or Key22 = "B" Then
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "1%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "1.5%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                    PropertyTaxRebecca = "8%"
                                    ServiceTaxRebecca = "2%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                    PropertyTaxRebecca = "10%"
                                    ServiceTaxRebecca = "2.5%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                    PropertyTaxRebecca = "12%"
                                    ServiceTaxRebecca = "3%"
                                End If

                            Else
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "2%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "3%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "5%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "0%"

                                End If
                            End If
                        End If
                    End If

                    'for the Three uses
                ElseIf dt1.Rows.Count <= 3 And dt1.Rows.Count > 2 Then

                    ' With three floors, the same A/B grouping is done for each of the three
                    ' usages. The rate choice then follows from the three keys.
                    CU = strUsag(0)
                    Dim CU2 As String = strUsag(1)
                    Dim CU3 As String = strUsag(2)
                    Dim Key31 As String

                    Dim Key32 As String
                    Dim Key33 As String
                    If CU = "Residential" Or CU = "NoUses" Or CU = "Toilet" Or CU = "OpenPlot" Or CU = "OpenTerrace" Or CU = "Educational" Or CU = "Gotha" Then

                        Key31 = "A"

                    Else

                        Key31 = "B"
                    End If
                    If CU2 = "Residential" Or CU2 = "NoUses" Or CU2 = "Toilet" Or CU2 = "OpenPlot" Or CU2 = "OpenTerrace" Or CU2 = "Educational" Or CU2 = "Gotha" Then

                        Key32 = "A"
                    Else

                        Key32 = "B"
                    End If
                    If CU3 = "Residential" Or CU3 = "NoUses" Or CU3 = "Toilet" Or CU3 = "OpenPlot" Or CU3 = "OpenTerrace" Or CU3 = "Educational" Or CU3 = "Gotha" Then

                        Key33 = "A"
                    Else

                        Key33 = "B"
                    End If
                    ' When all three floors are in group A, the A rates apply. For example, 4000
                    ' gives a cess of 200 and no service tax.
                    If Key31 = "A" And Key32 = "A" And Key33 = "A" Then
                        If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "2%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "3%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "4%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "5%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 6000 < PropertyTax1 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "6%"
                            ServiceTaxRebecca = "0%"

                        End If

                    Else
                        ' When all three floors are in group B, the B rates apply. For example,
                        ' 500 gives a cess of 40 and a service tax of 10.
                        If Key31 = "B" And Key32 = "B" And Key33 = "B" Then
                            If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                PropertyTaxRebecca = "4%"
                                ServiceTaxRebecca = "1%"
                            ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                PropertyTaxRebecca = "6%"
                                ServiceTaxRebecca = "1.5%"
                            ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                PropertyTaxRebecca = "8%"
                                ServiceTaxRebecca = "2%"
                            ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                PropertyTaxRebecca = "10%"
                                ServiceTaxRebecca = "2.5%"
                            ElseIf 6000 < PropertyTax1 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                PropertyTaxRebecca = "12%"
                                ServiceTaxRebecca = "3%"
                            End If

                        Else
                            ' A mix of groups reaches this test. At least one floor is then in
                            ' group B, so the B rates apply, and a mixed property is charged like
                            ' an all-B one.
                            If Key31 = "B" Or Key32 = "B" Or Key33 = "B" Then
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "1%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "1.5%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                    PropertyTaxRebecca = "8%"
                                    ServiceTaxRebecca = "2%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                    PropertyTaxRebecca = "10%"
                                    ServiceTaxRebecca = "2.5%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                    PropertyTaxRebecca = "12%"
                                    ServiceTaxRebecca = "3%"
                                End If

                            Else
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "2%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "3%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "5%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "0%"
                                End If
                            End If

                        End If
                    End If

                ElseIf dt1.Rows.Count <= 4 And dt1.Rows.Count > 3 Then

                    ' With four floors, each of the four usages is grouped separately, in dt1's
                    ' row order.
                    CU = strUsag(0)
                    Dim CU2 As String = strUsag(1)
                    Dim CU3 As String = strUsag(2)
                    Dim CU4 As String = strUsag(3)
                    Dim Key41 As String

                    Dim Key42 As String
                    Dim Key43 As String
                    Dim Key44 As String
                    If CU = "Residential" Or CU = "NoUses" Or CU = "Toilet" Or CU = "OpenPlot" Or CU = "OpenTerrace" Or CU = "Educational" Or CU = "Gotha" Then
                        Key41 = "A"
                    Else
                        Key41 = "B"
                    End If
                    If CU2 = "Residential" Or CU2 = "NoUses" Or CU2 = "Toilet" Or CU2 = "OpenPlot" Or CU2 = "OpenTerrace" Or CU2 = "Educational" Or CU2 = "Gotha" Then
                        Key42 = "A"
                    Else
                        Key42 = "B"
                    End If
                    If CU3 = "Residential" Or CU3 = "NoUses" Or CU3 = "Toilet" Or CU3 = "OpenPlot" Or CU3 = "OpenTerrace" Or CU3 = "Educational" Or CU3 = "Gotha" Then
                        Key43 = "A"
                    Else
                        Key43 = "B"
                    End If
                    If CU4 = "Residential" Or CU4 = "NoUses" Or CU4 = "Toilet" Or CU4 = "OpenPlot" Or CU4 = "OpenTerrace" Or CU4 = "Educational" Or CU4 = "Gotha" Then
                        Key44 = "A"
                    Else
                        Key44 = "B"
                    End If
                    ' When all four floors are in group A, the A rates apply. For example, 250
                    ' falls in the 3% slab, and 1000 gives a cess of 40.
                    If Key41 = "A" And Key42 = "A" And Key43 = "A" And Key44 = "A" Then
                        If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "2%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "3%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "4%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "5%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 6000 < PropertyTax1 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "6%"
                            ServiceTaxRebecca = "0%"

                        End If

                    Else
                        ' When all four floors are in group B, the B rates apply. For example,
                        ' 1000 gives a cess of 80 and a service tax of 20.
                        If Key41 = "B" And Key42 = "B" And Key43 = "B" And Key44 = "B" Then
                            If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                PropertyTaxRebecca = "4%"
                                ServiceTaxRebecca = "1%"
                            ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                PropertyTaxRebecca = "6%"
                                ServiceTaxRebecca = "1.5%"
                            ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                PropertyTaxRebecca = "8%"
                                ServiceTaxRebecca = "2%"
                            ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                PropertyTaxRebecca = "10%"
                                ServiceTaxRebecca = "2.5%"
                            ElseIf 6000 < PropertyTax1 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                PropertyTaxRebecca = "12%"
                                ServiceTaxRebecca = "3%"
                            End If

                        Else
                            ' A mix of groups reaches this test. It always holds a group B floor,
                            ' so the B rates apply.
                            If Key41 = "B" Or Key42 = "B" Or Key43 = "B" Or Key44 = "B" Then
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "1%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "1.5%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                    PropertyTaxRebecca = "8%"
                                    ServiceTaxRebecca = "2%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                    PropertyTaxRebecca = "10%"
                                    ServiceTaxRebecca = "2.5%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                    PropertyTaxRebecca = "12%"
                                    ServiceTaxRebecca = "3%"
                                End If

                            Else
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "2%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "3%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "5%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "0%"
                                End If
                            End If


                        End If


                    End If


                ElseIf dt1.Rows.Count <= 5 And dt1.Rows.Count > 4 Then
                    ' With five floors, each of the five usages is grouped separately, in dt1's
                    ' row order.
                    CU = strUsag(0)
                    Dim CU2 As String = strUsag(1)
                    Dim CU3 As String = strUsag(2)
                    Dim CU4 As String = strUsag(3)
                    Dim CU5 As String = strUsag(4)
                    Dim Key51 As String

                    Dim Key52 As String
                    Dim Key53 As String
                    Dim Key54 As String
                    Dim Key55 As String
                    If CU = "Residential" Or CU = "NoUses" Or CU = "Toilet" Or CU = "OpenPlot" Or CU = "OpenTerrace" Or CU = "Educational" Or CU = "Gotha" Then

                        Key51 = "A"

                    Else

                        Key51 = "B"
                    End If
                    If CU2 = "Residential" Or CU2 = "NoUses" Or CU2 = "Toilet" Or CU2 = "OpenPlot" Or CU2 = "OpenTerrace" Or CU2 = "Educational" Or CU2 = "Gotha" Then

                        Key52 = "A"
                    Else

                        Key52 = "B"
                    End If
                    If CU3 = "Residential" Or CU3 = "NoUses" Or CU3 = "Toilet" Or CU3 = "OpenPlot" Or CU3 = "OpenTerrace" Or CU3 = "Educational" Or CU3 = "Gotha" Then

                        Key53 = "A"
                    Else

                        Key53 = "B"
                    End If
                    If CU4 = "Residential" Or CU4 = "NoUses" Or CU4 = "Toilet" Or CU4 = "OpenPlot" Or CU4 = "OpenTerrace" Or CU4 = "Educational" Or CU4 = "Gotha" Then

                        Key54 = "A"
                    Else

                        Key54 = "B"
                    End If
                    If CU5 = "Residential" Or CU5 = "NoUses" Or CU5 = "Toilet" Or CU5 = "OpenPlot" Or CU5 = "OpenTerrace" Or CU5 = "Educational" Or CU5 = "Gotha" Then

                        Key55 = "A"
                    Else

                        Key55 = "B"
                    End If
                    ' When all five floors are in group A, the A rates apply. For example, 5000
                    ' gives a cess of 250.
                    If Key51 = "A" And Key52 = "A" And Key53 = "A" And Key54 = "A" And Key55 = "A" Then
                        If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "2%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "3%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "4%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "5%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 6000 < PropertyTax1 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "6%"
                            ServiceTaxRebecca = "0%"
                        End If

                    Else
                        ' When all five floors are in group B, the B rates apply. For example,
                        ' 5000 gives a cess of 500 and a service tax of 125.
                        If Key51 = "B" And Key52 = "B" And Key53 = "B" And Key54 = "B" And Key55 = "B" Then
                            If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                PropertyTaxRebecca = "4%"
                                ServiceTaxRebecca = "1%"
                            ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                PropertyTaxRebecca = "6%"
                                ServiceTaxRebecca = "1.5%"
                            ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                PropertyTaxRebecca = "8%"
                                ServiceTaxRebecca = "2%"
                            ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                PropertyTaxRebecca = "10%"
                                ServiceTaxRebecca = "2.5%"
                            ElseIf 6000 < PropertyTax1 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                PropertyTaxRebecca = "12%"
                                ServiceTaxRebecca = "3%"
                            End If


                        Else
                            ' A mix of groups reaches this test. It always holds a group B floor,
                            ' so the B rates apply.
                            If Key51 = "B" Or Key52 = "B" Or Key53 = "B" Or Key54 = "B" Or Key55 = "B" Then
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "1%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "1.5%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                    PropertyTaxRebecca = "8%"
                                    ServiceTaxRebecca = "2%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                    PropertyTaxRebecca = "10%"
                                    ServiceTaxRebecca = "2.5%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                    PropertyTaxRebecca = "12%"
                                    ServiceTaxRebecca = "3%"
                                End If

                            Else
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "2%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "3%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "5%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "0%"
                                End If
                            End If

                        End If
                    End If

                ElseIf dt1.Rows.Count <= 6 And dt1.Rows.Count > 5 Then

                    ' With six floors, each of the six usages is grouped separately. No branch
                    ' handles seven or more floors, so such properties keep the cleared cess and
                    ' service tax.
                    CU = strUsag(0)
                    Dim CU2 As String = strUsag(1)
                    Dim CU3 As String = strUsag(2)
                    Dim CU4 As String = strUsag(3)
                    Dim CU5 As String = strUsag(4)
                    Dim CU6 As String = strUsag(5)
                    Dim Key61 As String

                    Dim Key62 As String
                    Dim Key63 As String
                    Dim Key64 As String
                    Dim Key65 As String
                    Dim Key66 As String
                    If CU = "Residential" Or CU = "NoUses" Or CU = "Toilet" Or CU = "OpenPlot" Or CU = "OpenTerrace" Or CU = "Educational" Or CU = "Gotha" Then

                        Key61 = "A"

                    Else

                        Key61 = "B"
                    End If
                    If CU2 = "Residential" Or CU2 = "NoUses" Or CU2 = "Toilet" Or CU2 = "OpenPlot" Or CU2 = "OpenTerrace" Or CU2 = "Educational" Or CU2 = "Gotha" Then

                        Key62 = "A"
                    Else

                        Key62 = "B"
                    End If
                    If CU3 = "Residential" Or CU3 = "NoUses" Or CU3 = "Toilet" Or CU3 = "OpenPlot" Or CU3 = "OpenTerrace" Or CU3 = "Educational" Or CU3 = "Gotha" Then

                        Key63 = "A"
                    Else

                        Key63 = "B"
                    End If
                    If CU4 = "Residential" Or CU4 = "NoUses" Or CU4 = "Toilet" Or CU4 = "OpenPlot" Or CU4 = "OpenTerrace" Or CU4 = "Educational" Or CU4 = "Gotha" Then

                        Key64 = "A"
                    Else

                        Key64 = "B"
                    End If
                    If CU5 = "Residential" Or CU5 = "NoUses" Or CU5 = "Toilet" Or CU5 = "OpenPlot" Or CU5 = "OpenTerrace" Or CU5 = "Educational" Or CU5 = "Gotha" Then

                        Key65 = "A"
                    Else

                        Key65 = "B"
                    End If
                    If CU6 = "Residential" Or CU6 = "NoUses" Or CU6 = "Toilet" Or CU6 = "OpenPlot" Or CU6 = "OpenTerrace" Or CU6 = "Educational" Or CU6 = "Gotha" Then
                        Key66 = "A"
                    Else
                        Key66 = "B"
                    End If

                    ' When all six floors are in group A, the A rates apply. For example, 7000
                    ' gives a cess of 420.
                    If Key61 = "A" And Key62 = "A" And Key63 = "A" And Key64 = "A" And Key65 = "A" And Key66 = "A" Then
                        If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "2%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "3%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "4%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "5%"
                            ServiceTaxRebecca = "0%"
                        ElseIf 6000 < PropertyTax1 Then
                            EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                            ServiceTax1 = 0

                            PropertyTaxRebecca = "6%"
                            ServiceTaxRebecca = "0%"
                        End If

                    Else
                        ' When all six floors are in group B, the B rates apply. For example, 7000
                        ' gives a cess of 840 and a service tax of 210.
                        If Key61 = "B" And Key62 = "B" And Key63 = "B" And Key64 = "B" And Key65 = "B" And Key66 = "B" Then
                            If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                PropertyTaxRebecca = "4%"
                                ServiceTaxRebecca = "1%"
                            ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                PropertyTaxRebecca = "6%"
                                ServiceTaxRebecca = "1.5%"
                            ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                PropertyTaxRebecca = "8%"
                                ServiceTaxRebecca = "2%"
                            ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                PropertyTaxRebecca = "10%"
                                ServiceTaxRebecca = "2.5%"
                            ElseIf 6000 < PropertyTax1 Then
                                EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                PropertyTaxRebecca = "12%"
                                ServiceTaxRebecca = "3%"
                            End If

                        Else
                            ' A mix of groups reaches this test. It always holds a group B floor,
                            ' so the B rates apply.
                            If Key61 = "B" Or Key62 = "B" Or Key63 = "B" Or Key64 = "B" Or Key65 = "B" Or Key66 = "B" Then
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.01, 0)

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "1%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.015, 0)

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "1.5%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.08, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.02, 0)

                                    PropertyTaxRebecca = "8%"
                                    ServiceTaxRebecca = "2%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.1, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.025, 0)

                                    PropertyTaxRebecca = "10%"
                                    ServiceTaxRebecca = "2.5%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.12, 0)
                                    ServiceTax1 = Math.Round(PropertyTax1 * 0.03, 0)

                                    PropertyTaxRebecca = "12%"
                                    ServiceTaxRebecca = "3%"
                                End If

                            Else
                                If 75 < PropertyTax1 And PropertyTax1 <= 150 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.02, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "2%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 150 < PropertyTax1 And PropertyTax1 <= 300 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.03, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "3%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 300 < PropertyTax1 And PropertyTax1 <= 3000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.04, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "4%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 3000 < PropertyTax1 And PropertyTax1 <= 6000 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.05, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "5%"
                                    ServiceTaxRebecca = "0%"
                                ElseIf 6000 < PropertyTax1 Then
                                    EducationCess1 = Math.Round(PropertyTax1 * 0.06, 0)
                                    ServiceTax1 = 0

                                    PropertyTaxRebecca = "6%"
                                    ServiceTaxRebecca = "0%"
                                End If
                            End If

                        End If

                    End If
                End If

                ' On the no-old-value path without rent tax, the slab results are discarded and
                ' replaced by the per-floor sums from the floor calculation, and the percentage
                ' labels are blanked. The slab block above therefore only decides the cess for
                ' capped old-value properties and for rent-tax properties.
                If RentTax = 0 Then
                    If OldAnnualRateableValue = 0 Or OldAnnualRateableValue = 1 Or NewAssessment = 1 Or ConstChange = 1 Or UseChange = 1 Then

                        PropertyTaxRebecca = " "
                        ServiceTaxRebecca = " "
                        ' For example, floors whose calculated cess totals 420 give 420 here,
                        ' whatever the slab produced.
                        EducationCess1 = EducationCess1_
                        ServiceTax1 = ServiceTax1_
                    End If
                End If


                ' Exemption is decided by the first floor's usage alone, or by the TotalTaxRebate
                ' flag. Usages on the other floors do not affect it.
                If CU = "Temple" Or CU = "Church" Or CU = "Mosque" Or CU = "BuddhVihar" Or CU = "Gurudwara" Or CU = "Cemetry" Or CU = "NagarParishad" Or TotalTax = 1 Then

                    ' The text "0" converts implicitly to a Decimal zero. On this path the
                    ' education cess and service tax from the slabs or the floor sums are cleared
                    ' as well.
                    FireTax1 = "0"
                    TreeTax1 = "0"
                    GhanKachra1 = "0"

                    EducationCess1 = "0"
                    ServiceTax1 = "0"
                    JalNisaranTax1 = "0"
                    ToiletTax1 = "0"

                Else
                    ' Derived charges: fire 1% and tree 1% of PropertyTax1, Jal Nisaran 25%, Ghan
                    ' Kachra 10% of Jal Nisaran, Mal Nisaran 2% of Jal Nisaran, and 100 per
                    ' toilet. For example, 10000 gives fire 100, tree 100, Jal Nisaran 2500, Ghan
                    ' Kachra 250, Mal Nisaran 50, and 3 toilets give 300.
                    FireTax1 = Math.Round(PropertyTax1 * 0.01, 0)
                    TreeTax1 = Math.Round(PropertyTax1 * 0.01, 0)
                    JalNisaranTax1 = Math.Round(PropertyTax1 * 0.25, 0)
                    GhanKachra1 = Math.Round(JalNisaranTax1 * 0.1, 0)
                    MalNisaran1 = Math.Round(JalNisaranTax1 * 0.02, 0)
                    ToiletTax1 = ToiletCount * 100
                End If

                Dim PropertyTaxReb As Integer = JalNisaranTax1 - Math.Round(JalNisaranTax1 * PropertyTax / 100)
                Dim EducationCessReb As Integer = EducationCess1 - Math.Round(EducationCess1 * EducationCess / 100)
                Dim ServiceTaxReb As Integer = GhanKachra1 - Math.Round(GhanKachra1 * VEducationCess / 100)
                Dim FireTaxReb As Integer = ServiceTax1 - Math.Round(ServiceTax1 * ServiceTax / 100)

                Dim TreeTaxReb As Integer = ToiletTax1 - Math.Round(ToiletTax1 * SawachataTax / 100)
                Dim dt2 As New System.Data.DataTable
                Dim sqlstr2 As String = "Select * From Property_Master Where PropertyId =" & PropertyId
                dt2 = DB.ReturnDataTable(sqlstr2)
                OwnerName = mdlGlobal.StripSpaces(OwnerName)
                TenantName = mdlGlobal.StripSpaces(TenantName)
                ' This starts the property row. The floor rows for this property are already in
                ' the floor table.
                row = pd.NewRow()

                row("PropertyID") = PropertyId
                row("ZoneNo") = ZoneNumber
                row("NewWardNo") = PrabhagNumber
                row("NewPropertyNumber") = NewPropertyNumber
                row("OldPropertyNumber") = OldPropertyNumber
                ' The same old value is printed again as OldTaxableValue further down.
                row("OldRatableValue") = OldAnnualRateableValue
                row("OldPropertyTax") = OldRatesPayable
                row("OldCarpetArea") = OldCarpetArea
                ' TotalRent is the summed taxable rent from the floor calculation, not the raw
                ' monthly rent from the floor rows.
                row("TotalRent") = TaxableRent

                row("ConstructionYear") = Constructionyear

                row("OwnerName") = OwnerName
                row("TenantName") = TenantName
                ' This is the summed new taxable value, taken before any old-value cap, open-plot
                ' cap or rent rule.
                row("TaxablePropertyValue") = TaxablePropertyValue
                ' The net tax on the sheet is 25% of the summed new taxable value. It does not use
                ' the capped or rent-based PropertyTax1; for example, 12000 gives 3000.
                row("NettTax") = TaxablePropertyValue * 0.25
                ' The cess and service tax printed here are one of three things: a slab result,
                ' the per-floor sums, or 0 for an exempt property.
                row("EducationCess") = EducationCess1

                row("ServiceTax") = ServiceTax1
                ' Fire tax and tree tax are each 1% of PropertyTax1, or 0 for an exempt property.
                row("FireTax") = FireTax1
                row("TreeTax") = TreeTax1
                ' Holds 1.5 times the old rateable value, the same ceiling used at 296; for
                ' example, 8000 gives 12000. It is 0 when any change flag is set.
                If NewAssessment = 1 Or ConstChange = 1 Or UseChange = 1 Then
                    row("ThreeTimesRatableValue") = 0
                Else
                    row("ThreeTimesRatableValue") = 1.5 * OldAnnualRateableValue
                End If

                ' ExtensionArea prints the summed WadhivArea from the floor calculation, next to
                ' the extension value it produced.
                row("ExtensionRatableValue") = ExtensionRatableValue
                row("ExtensionArea") = WadhivArea
                ' The total area in sq m is the sum over all floors. It is the same figure the
                ' open-plot caps test.
                row("TotalAreaSqMt") = CarpetAreaSqMt
                ' Construction change is checked before usage change, and both labels need
                ' NewAssessment = 1. The rent-tax label appears only when NewAssessment is not 1.
                If NewAssessment = 1 And ConstChange = 1 Then
                    row("PropertyChange") = "बांधकाम बदल"
                ElseIf NewAssessment = 1 And UseChange = 1 Then
                    row("PropertyChange") = "वापरात बदल"
                ElseIf NewAssessment = 1 Then
                    row("PropertyChange") = "नवीन असेसमेंट"
                ElseIf RentTax = 1 Then
                    row("PropertyChange") = "भाडे वर टेक्स"
                Else
                    ' "-" marks a property with no change label.
                    row("PropertyChange") = "-"
                End If
                row("ContactNo") = Contactno
                row("Longitude") = Longitude
                row("Latitude") = Latitude
                row("Address") = Address

                ' This uses the summed floor figure, not GhanKachra1. A sum of 2400 or more is
                ' printed as 1200, and a smaller sum is kept. For example, 2500 gives 1200 and
                ' 2300 stays 2300.
                If GhanKachra >= 2400 Then
                    GhanKachra = 1200
                Else
                    GhanKachra = GhanKachra
                End If
                row("GhanKachra") = GhanKachra
                ' The sheet shows a fixed Mal Nisaran of 120.
                row("MalNisaran") = 120

                ' Gross tax on the sheet is the summed floor gross tax plus the fixed 120 plus the
                ' Ghan Kachra figure; for example, 5000 + 120 + 300 gives 5420.
                row("GrossTax") = GrossTax + 120 + GhanKachra
                ' The final taxable value is PropertyTax1 after the old-value choice, then the
                ' open-plot caps, then the rent rule, with the later rules replacing the earlier
                ' ones.
                row("FinalTaxableValue") = PropertyTax1

                Dim dt5 As New System.Data.DataTable
                Dim sqlstr5 As String = "Select * From Settings"
                dt5 = DB.ReturnDataTable(sqlstr5)
                ' Settings must have at least one row; Rows(0) throws on an empty table. Only the
                ' first row is read.
                row("CouncilName") = dt5.Rows(0).Item("CouncilName").ToString()
                row("DistrictName") = dt5.Rows(0).Item("DistrictName").ToString()
                ' ImagePath is the root folder for both the photo and the map of every property.
                Dim fname As String = dt5.Rows(0).Item("ImagePath").ToString()
                ' "/" in the property number would act as a folder separator in the file path. For
                ' example, "12/3" becomes "12-3.jpg" under the ward's Images and Maps folders.
                Dim Key1 As String = NewPropertyNumber.Replace("/", "-")
                ' Only the path is stored; whether the file exists is not checked in this method.
                PicPath = fname & "\Images\" & PrabhagNumber & "\" & Key1 & ".jpg"
                ' For example, with root R, ward 5 and property 12-3, the map path is
                ' R\Maps\5\12-3.jpg.
                MapPath = fname & "\Maps\" & PrabhagNumber & "\" & Key1 & ".jpg"
                row("MapPath") = MapPath

                row("PicPath") = PicPath

                ' The percentage labels are blank when the per-floor sums replaced the slab result
                ' at 1313.
                row("EducationCessPC") = PropertyTaxRebecca
                row("ServiceTaxPC") = ServiceTaxRebecca
                ' TaxIWadhivArea is printed as the old-area figure even when rent tax or an
                ' open-plot cap replaced PropertyTax1.
                row("OldAreaTaxableValue") = TaxIWadhivArea
                ' The Final* columns are the stored figures from Property_Master, not the values
                ' computed in this method. Convert.ToInt32 rounds half to even and throws on
                ' DBNull.
                row("FinalNetTax") = Convert.ToInt32(dt.Rows(i).Item("FinalPropertyTax"))
                row("FinalEduCess") = Convert.ToInt32(dt.Rows(i).Item("FinalEducationCess"))

                row("FinalVEduCess") = Convert.ToInt32(dt.Rows(i).Item("FinalVEducationCess"))
                row("FinalServiceTax") = Convert.ToInt32(dt.Rows(i).Item("FinalServiceTax"))
                row("FinalTreeTax") = Convert.ToInt32(dt.Rows(i).Item("FinalTreeTax"))
                row("FinalFireTax") = Convert.ToInt32(dt.Rows(i).Item("FinalFireTax"))
                row("FinalJalnisaranTax") = Convert.ToInt32(dt.Rows(i).Item("FinalJalnisaran"))
                row("FinalGhanKachra") = Convert.ToInt32(dt.Rows(i).Item("FinalSwachtaTax"))
                row("FinalGrossTax") = Convert.ToInt32(dt.Rows(i).Item("FinalGrossTax"))
                ' This is the same old value that was printed as OldRatableValue above.
                row("OldTaxableValue") = OldAnnualRateableValue

                ' The property row is added only after the Settings lookup and every Final*
                ' conversion have succeeded.
                pd.Rows.Add(row)
                'ApartmentTax For Old Propertyt
                Dim OPT As New mdlGlobal.PropertyTaxInfo
                ' The old-rate comparison uses the old rateable value plus 30%; for example, 10000
                ' becomes 13000. A zero old value makes every old tax zero. UsageInt still holds
                ' the last floor's usage from the floor loop, or 0 when there were no floors.
                OPT.TaxablePropertyValue = OldAnnualRateableValue + (OldAnnualRateableValue * (30 / 100))

                ' Only an old value of exactly 0 zeroes the old taxes. An old value of 1 is still
                ' taxed here, whereas the new-tax path treats 1 as having no old value.
                If OldAnnualRateableValue = 0 Then
                    OPT.NettTax = 0
                    OPT.ServiceTax = 0
                    OPT.FireTax = 0
                    OPT.TreeTax = 0
                    OPT.EducationCess = 0
                    OPT.GrossTax = 0
                Else
                    ' Net old tax is the raised old value times mdlGlobal.TAX_RATE percent. For
                    ' example, an old value of 10000 is raised to 13000 and then multiplied by
                    ' that rate over 100.
                    OPT.NettTax = OPT.TaxablePropertyValue * (mdlGlobal.TAX_RATE / 100)
                    OPT.ServiceTax = mdlGlobal.GetServiceTaxOld(UsageInt, OPT.TaxablePropertyValue)
                    ' Fire tax is a percentage of the net tax, while tree tax is a percentage of
                    ' the raised taxable value itself.
                    OPT.FireTax = OPT.NettTax * (mdlGlobal.FIRE_TAX_RATE / 100)
                    OPT.TreeTax = OPT.TaxablePropertyValue * (mdlGlobal.TREE_TAX_RATE / 100)
                    OPT.EducationCess = mdlGlobal.GetEducationalCess(UsageInt, OPT.TaxablePropertyValue)

                    ' Gross old tax is the sum of the net tax, service tax, fire tax, tree tax and
                    ' education cess above.
                    OPT.GrossTax = OPT.NettTax + OPT.ServiceTax + OPT.FireTax + OPT.TreeTax + OPT.EducationCess
                End If
                ' Each property gets exactly one old-tax row, linked by PropertyID, even when its
                ' old value is 0.
                row = od.NewRow
                row("PropertyID") = PropertyId

                row("TaxablePropertyValue") = OPT.TaxablePropertyValue
                row("NettTax") = OPT.NettTax
                row("EducationCess") = OPT.EducationCess
                row("ServiceTax") = OPT.ServiceTax
                row("FireTax") = OPT.FireTax
                row("TreeTax") = OPT.TreeTax
                row("GrossTax") = OPT.GrossTax

                od.Rows.Add(row)
            Next

            ' Each table is created fresh for this load, so it belongs to no other DataSet when it
            ' is added. The report binds by table name, so the typed table names must stay as they
            ' are.
            ds.Tables.Add(od)
            ds.Tables.Add(fd)
            ds.Tables.Add(pd)

            If ds.Tables.Count > 0 Then
                ' The DataSet is named "ReportData" to match the typed dataset the report's tables
                ' come from.
                report.SetDataSource(ds)
                ' The data source is set on the report before the viewer receives it, so the
                ' viewer opens with all three tables already filled.
                Me.CrystalReportViewer1.ReportSource = report

            End If
        Catch ex As Exception
            ' Only the message text is shown. The rows built before the failure stay in the local
            ' tables and are never bound.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' This runs after the form has closed. The report made in Load is reachable only through the
    ''' viewer's ReportSource, so the viewer is what is passed to ReleaseReport.
    ''' </summary>
    Private Sub PropertyViewerWithNotice_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

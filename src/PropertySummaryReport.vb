''' <summary>
''' Builds a property-tax summary report for one ward when the form loads and shows it in a Crystal
''' Reports viewer. Before load, the caller sets PrabhagNo and, optionally, a ReportType column name
''' with a FormNumber to FormNumberFrom range. The load handler queries Property_Master with these
''' values. For each property it then reads the Property_Floor rows and totals the per-floor results
''' of CalculatePropertyTaxExtension. From those totals it derives a final taxable value and the
''' cess, service, fire, tree and flat charges. Each property adds one row, keyed by PropertyID, to
''' each of three typed tables, and the tables are bound to rptPropertySummary together. Any
''' exception stops the whole build and shows its message, and on close the viewer is handed to
''' ReleaseReport.
''' </summary>
Public Class PropertySummaryReport
    ''' <summary>
    ''' Lower bound of the optional range filter. When it is Nothing or empty, the range and
    ''' ReportType are ignored and the whole ward named by PrabhagNo is listed.
    ''' </summary>
    Public FormNumber As String
    ''' <summary>
    ''' Upper bound of the range, inclusive, compared against the same column as FormNumber. It is
    ''' read only when FormNumber is non-empty.
    ''' </summary>
    Public FormNumberFrom As String
    ''' <summary>
    ''' Inserted into the SQL as a column name, not as a value. Only OldPropertyNumber,
    ''' NewPropertyNumber and FormNumber build a query. With any other value and a non-empty
    ''' FormNumber, dataTableMaster stays Nothing, the loop below throws, and the catch shows the
    ''' message with no report bound.
    ''' </summary>
    Public ReportType As String
    ''' <summary>
    ''' Ward value matched against NewWardNo in all four query shapes, so one report never spans
    ''' more than one ward.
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
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0

    ''' <summary>
    ''' Runs the whole build during Load: one master query, then two Property_Floor queries and the
    ''' tax arithmetic for each property, and finally the data binding. Because Load runs before the
    ''' form first appears, a large ward delays the window by that many floor queries.
    ''' </summary>
    Private Sub PropertyViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strSelect As String
            Dim dataTableMaster As DataTable
            Dim dataTableFloor As DataTable
            Dim objRow As DataRow
            ' Typed report object. It receives the DataSet only at the very end, after every
            ' property has been processed without an exception.
            Dim ReportViewer As New rptPropertySummary
            ' The three typed tables are filled in step. Each property adds exactly one row to
            ' each table, and all three rows carry the same PropertyID.
            Dim ptMaster As New ReportData.PropertyMasterDataTable
            Dim ptOldTax As New ReportData.OldPropertyTaxDataTable
            Dim ptFloor As New ReportData.FloorDetailsDataTable
            ' One FloorListViewItem reused for every floor of every property. Its only job here is
            ' to turn a floor code into a display name through FloorName.
            Dim FloorItem As New FloorListViewItem
            ' Named ReportData, the same name as the typed dataset whose table classes are created
            ' above.
            Dim dataSet As DataSet = New DataSet("ReportData")
            Dim Strtorar As String
            Dim value As String
            Dim FinalFT As Decimal
            Dim FinalET As Decimal
            Dim FinalST As Decimal
            Dim FinalTT As Decimal
            Dim FinalGhanKachra As Decimal
            Dim FinalMalNisaran As Decimal
            Dim FinalTaxableValue As Decimal

            Dim NewWardP As String
            Dim NewWardN As String
            Dim FloorRepo As String
            Dim SString As String
            Dim PayID As String
            Dim WString As String
            Dim AssessType As String
            Dim ConstDate As String
            Dim UsageDate As String
            Dim FourthUsage As String
            Dim FifthUsage As String
            Dim SixthUsage As String
            Dim FifthType As String
            Dim SixthType As String


            ' In Visual Basic, Nothing and an empty string both compare equal to "", so either one
            ' selects the whole-ward query in the Else branch.
            If FormNumber <> "" Then
                Select Case ReportType
                    Case "OldPropertyNumber"
                        ' Single quotes in each value are doubled so they cannot end the SQL
                        ' literal early. ReportType is used as the column name, which is why only
                        ' these three Case names reach a query. Both range ends are inclusive, and
                        ' rows are always ordered by FormNumber, whichever column is filtered.
                        Strtorar = "SELECT * FROM Property_Master where " & ReportType & ">='" & Replace(FormNumber, "'", "''") & "' And " _
                                  & ReportType & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                        dataTableMaster = DB.ReturnDataTable(Strtorar)
                    Case "NewPropertyNumber"
                        ' Same query shape as the case above, with the range applied to
                        ' NewPropertyNumber.
                        Strtorar = "SELECT * FROM Property_Master where " & ReportType & ">='" & Replace(FormNumber, "'", "''") & "' And " _
                                  & ReportType & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                        dataTableMaster = DB.ReturnDataTable(Strtorar)
                    Case "FormNumber"
                        ' Same query shape again, filtering on FormNumber, so here the filter
                        ' column and the sort column coincide.
                        Strtorar = "SELECT * FROM Property_Master where " & ReportType & ">='" & Replace(FormNumber, "'", "''") & "' And " _
                                   & ReportType & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                        dataTableMaster = DB.ReturnDataTable(Strtorar)
                End Select
            Else
                ' Whole-ward query with no range, using the same FormNumber ordering as the range
                ' queries.
                Strtorar = "SELECT * FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dataTableMaster = DB.ReturnDataTable(Strtorar)
            End If

            ' One pass per property. Everything declared inside this loop is per-property state,
            ' rebuilt before the three Rows.Add calls for that property.
            For curRowMaster As Integer = 0 To dataTableMaster.Rows.Count - 1
                ' These six strings start as "-" for each property. NewWardP, NewWardN and
                ' FloorRepo keep "-" in the floor-area table when the property has fewer floors
                ' than slots. SString, PayID and WString are overwritten by the floor
                ' classification below.
                FloorRepo = "-"
                SString = "-"
                PayID = "-"
                WString = "-"
                NewWardP = "-"
                NewWardN = "-"
                ' Cess and service tax restart at 0 for each property. A property whose final
                ' taxable value is 75 or less, or whose floor count is zero or above six,
                ' therefore reports 0 rather than the previous property's figures.
                FinalET = 0
                FinalST = 0

                Dim propertyID As String = dataTableMaster.Rows(curRowMaster).Item("PropertyID").ToString()
                ' Convert.ToDecimal throws on DBNull, so a null ZoneNumber, NoOfToilets or
                ' OldTaxableValue ends the whole report through the catch, not just this property.
                Dim ZoneNo As Decimal = Convert.ToDecimal(dataTableMaster.Rows(curRowMaster).Item("ZoneNumber"))
                ' Read through Decimal and then Int32. A fractional count is rounded to the
                ' nearest integer, and exact halves go to the even one, so 2.5 becomes 2.
                Dim NoOfToilets As Integer = System.Convert.ToInt32(Convert.ToDecimal(dataTableMaster.Rows(curRowMaster).Item("NoOfToilets")))
                Dim NewWardNo As String = dataTableMaster.Rows(curRowMaster).Item("NewWardNo").ToString()
                ' Ratable is the stored old ratable value. It feeds every floor's calculation, the
                ' limits on FinalMalNisaran, the 1.5 times column and the old-tax estimate.
                Dim Ratable As Decimal = Convert.ToDecimal(dataTableMaster.Rows(curRowMaster).Item("OldTaxableValue"))
                Dim NewPropertyNumber As String = dataTableMaster.Rows(curRowMaster).Item("NewPropertyNumber").ToString()
                Dim OldPropertyNumber As String = dataTableMaster.Rows(curRowMaster).Item("OldPropertyNumber").ToString()
                Dim OwnerName As String = dataTableMaster.Rows(curRowMaster).Item("OwnerName").ToString()
                Dim Tenant As String = dataTableMaster.Rows(curRowMaster).Item("BhadekaruName").ToString()
                Dim oldBuiltArea As Decimal = dataTableMaster.Rows(curRowMaster).Item("OldTaxableValue")
                Dim oldCarpetArea As Decimal = dataTableMaster.Rows(curRowMaster).Item("OldCarpetArea")
                ' Legal is read as text and later compared with the number 0, so the column must
                ' hold numeric text for that comparison to succeed.
                Dim LegalValue As String = dataTableMaster.Rows(curRowMaster).Item("Legal")
                ' NewAssessment, ConstChange and UsageChange act as flags. A value of 1 in any of
                ' them makes the property bypass the old-value limits when the taxable base is
                ' chosen.
                Dim Assess As Integer = dataTableMaster.Rows(curRowMaster).Item("NewAssessment")
                Dim [Const] As Integer = dataTableMaster.Rows(curRowMaster).Item("ConstChange")
                Dim Usage As Integer = dataTableMaster.Rows(curRowMaster).Item("UsageChange")

                ' propertyID is concatenated without quotes, so the query relies on it being
                ' numeric text. The same form is used again for the OuterArea query further down.
                strSelect = "SELECT * FROM Property_Floor where PropertyID=" + propertyID
                dataTableFloor = DB.ReturnDataTable(strSelect)

                ' FloorIndex is the slot number in the per-floor arrays. It ends equal to the
                ' floor count.
                Dim FloorIndex As Integer = 0
                Dim TtlDepriciation As Integer = 0
                Dim EducationalCess As Integer = 0
                Dim NettTaxAmount As Integer = 0
                Dim FloorUsageType As Integer = 0
                Dim ConstructionType As Integer = 0
                Dim ConstructionYear As Integer = 0
                Dim FloorNumber As Integer = 0
                Dim Occup As Short = 0
                Dim Rent As Decimal = 0



                Dim TaxablePropertyValue As Integer = 0
                Dim ServiceTax As Integer = 0
                Dim FireTax As Integer = 0
                Dim TreeTax As Integer = 0
                Dim GrossTax As Integer = 0

                Dim TtlPropertyValue As Integer = 0
                Dim TtlMaintenanceExpanse As Integer = 0
                Dim TtlAreaSqMtBeforeExtension As Decimal = 0
                Dim TtlTaxablePropertyValue As Integer = 0
                Dim TtlFloorTotalValuation As Integer = 0
                Dim TtlFloorTotalValuationOfRented As Integer = 0
                Dim TtlFloorTotalValuationOfNonRented As Integer = 0
                Dim TtlExtensionRatableValue As Decimal = 0
                Dim TtlOldAreaRV As Decimal = 0
                Dim MalNistaran As Decimal = 0
                Dim BageechaCharge As Integer = 0
                Dim IsConstChange As Integer = 0
                Dim IsUsageChange As Integer = 0
                Dim TtlRentBudget As Integer = 0
                Dim TtlRent As Integer = 0
                ' Sized to the floor count. With no floors the upper bound is -1, which gives
                ' empty arrays, so the joins at the end write empty text.
                Dim UsageArray(dataTableFloor.Rows.Count - 1) As String
                Dim FloorArray(dataTableFloor.Rows.Count - 1) As String
                Dim ConstructionYears(dataTableFloor.Rows.Count - 1) As String
                Dim FloorArea(dataTableFloor.Rows.Count - 1) As String
                Dim FloorArrayBefore1(dataTableFloor.Rows.Count - 1) As String
                Dim FloorArrayAfter1(dataTableFloor.Rows.Count - 1) As String

                ' These totals are filled from differently named fields. TtlCarpetArea sums
                ' CarpetAreaSqMt, TtlOldCarpetArea sums ValuationRateSqMt, and TtlBuiltArea sums
                ' WadhivArea, which is later written as TotalAreaSqFt.
                Dim TtlBuiltArea As Decimal = 0
                Dim TtlCarpetArea As Decimal = 0
                Dim TtlOldCarpetArea As Decimal = 0

                For Each row As DataRow In dataTableFloor.Rows
                    ' Each floor's OuterArea goes to the tax calculation and is also kept as text
                    ' for the per-floor area list.
                    Dim FloorDecimal As Decimal = row.Item("OuterArea")
                    ' FloorNumber holds the row's UsageType code, and FloorUsageType holds its
                    ' FloorNumber code. The first feeds the tax calculation and the old-tax
                    ' helpers; the second feeds FloorItem for the floor name.
                    FloorNumber = System.Convert.ToInt32(Convert.ToDecimal(row.Item("UsageType")))
                    ConstructionType = System.Convert.ToInt32(Convert.ToDecimal(row.Item("ConstructionType")))
                    FloorUsageType = System.Convert.ToInt32(Convert.ToDecimal(row.Item("FloorNumber")))
                    ' This must be set before FloorName is read below, because the single shared
                    ' item serves every floor in turn.
                    FloorItem.FloorNumber = FloorUsageType
                    ConstructionYear = System.Convert.ToInt32(Convert.ToDecimal(row.Item("ConstructionYear")))
                    ' OccupantTypes is cast through the EOccupantType enum and stored in a Short,
                    ' which is the form the tax calculation receives.
                    Occup = CType(System.Convert.ToInt32(row.Item("OccupantTypes")), PropertyManager.FloorListViewItem.EOccupantType)
                    Rent = System.Convert.ToDecimal(row.Item("RentAmount"))
                    Dim CarpetArea As Decimal = CDec(row.Item("RentAmount"))
                    Dim strWadhiv As String = row.Item("Wadhiv")
                    ' Every per-floor money and area figure comes from this one call.
                    ' ConstructionType is passed as the enum member's name rather than its number.
                    ' The property's Ratable and the floor's Wadhiv text are passed with each
                    ' floor.
                    Dim PropertyTaxInfo As PropertyTaxInfo = CalculatePropertyTaxExtension(CType(FloorNumber, System.Int16), CType(ConstructionType, FloorListViewItem.EConstructionType).ToString(), ConstructionYear, FloorDecimal, ZoneNo, Occup, Rent, Ratable, strWadhiv)
                    Dim Floor As String = FloorItem.FloorName


                    ' Each floor's results are added into the property totals. These totals are
                    ' never reset inside the floor loop, so they cover all floors of this
                    ' property.
                    TtlCarpetArea += PropertyTaxInfo.CarpetAreaSqMt
                    TtlOldCarpetArea += PropertyTaxInfo.ValuationRateSqMt
                    TtlBuiltArea += PropertyTaxInfo.WadhivArea
                    TtlPropertyValue += PropertyTaxInfo.PropertyValue
                    TtlDepriciation += PropertyTaxInfo.Depriciation
                    TtlMaintenanceExpanse += PropertyTaxInfo.MaintenanceExpanse
                    ' BageechaCharge sums the floors' TaxablePropertyValue. It is written as
                    ' TaxablePropertyValue and becomes the taxable base whenever the old value is
                    ' bypassed below.
                    BageechaCharge += PropertyTaxInfo.TaxablePropertyValue
                    TtlExtensionRatableValue += PropertyTaxInfo.ExtensionRatableValue
                    ' TtlOldAreaRV is the figure held between Ratable and 1.5 times Ratable below.
                    ' TtlExtensionRatableValue is added on top of whichever base is chosen.
                    TtlOldAreaRV += PropertyTaxInfo.OldAreaRV
                    ' These summed figures are written to the row as they stand. They become the
                    ' final cess and service tax only when the floors are of mixed class.
                    ServiceTax += PropertyTaxInfo.ServiceTax
                    EducationalCess += PropertyTaxInfo.EducationCess
                    'Total Rent Calculation
                    If Rent >= 1 Then
                        ' Monthly rent is turned into a yearly figure, so a rent of 1500 adds
                        ' 18000 to TtlRent. A floor with rent below 1 adds its PropertyValue to
                        ' TtlRentBudget instead, which is reported as NonRentedFloorsValuation.
                        TtlRent += Rent * 12
                    Else
                        TtlRentBudget += PropertyTaxInfo.PropertyValue
                    End If

                    ' Enum member names become the report text. The usage name is also the string
                    ' that the class A or B test compares against.
                    FloorArray(FloorIndex) = CType(CInt(row.Item("ConstructionType")), PropertyManager.FloorListViewItem.EConstructionType).ToString()
                    UsageArray(FloorIndex) = CType(CInt(row.Item("UsageType")), PropertyManager.FloorListViewItem.EUsageType).ToString()
                    ' Open plots show "-" for both construction type and floor name. Their
                    ' ConstructionYears slot stays Nothing, which String.Join writes as an empty
                    ' line.
                    If UsageArray(FloorIndex) = "OpenPlot" Then
                        FloorArray(FloorIndex) = "-"
                        FloorArrayAfter1(FloorIndex) = "-"
                    Else
                        ConstructionYears(FloorIndex) = row.Item("ConstructionYear")
                        FloorArrayAfter1(FloorIndex) = Floor.ToString
                    End If
                    ' OuterArea is kept as its default text form, unrounded, for the joined area
                    ' list.
                    FloorArea(FloorIndex) = row.Item("OuterArea").ToString
                    ' Rewritten on every floor with the first floor's usage. After the loop,
                    ' Strtorar therefore holds floor 0's usage name whenever the property has at
                    ' least one floor.
                    Strtorar = UsageArray(0)
                    FloorIndex += 1
                Next
                OwnerName = StripSpaces(OwnerName)
                Tenant = StripSpaces(Tenant)
                value = Strtorar
                ' Choosing the taxable base. If Ratable is 0 or 1, or any change flag is 1, the
                ' floor-computed BageechaCharge is used. Otherwise TtlOldAreaRV is kept between
                ' Ratable and 1.5 times Ratable: with Ratable 1000, 1800 gives 1500, 800 gives
                ' 1000, and 1200 stays 1200. TtlExtensionRatableValue is then added in every
                ' branch.
                If Ratable = 0 Or Ratable = 1 Or Assess = 1 Or [Const] = 1 Or Usage = 1 Then
                    FinalMalNisaran = BageechaCharge
                    FinalTaxableValue = FinalMalNisaran + TtlExtensionRatableValue
                Else
                    ' The upper limit is tested first. The lower limit is checked only when
                    ' TtlOldAreaRV does not exceed 1.5 times Ratable.
                    If TtlOldAreaRV > (1.5 * Ratable) Then
                        FinalMalNisaran = (1.5 * Ratable)
                        FinalTaxableValue = FinalMalNisaran + TtlExtensionRatableValue
                    Else
                        If TtlOldAreaRV < Ratable Then
                            FinalMalNisaran = Ratable
                            FinalTaxableValue = FinalMalNisaran + TtlExtensionRatableValue
                        Else
                            FinalMalNisaran = TtlOldAreaRV
                            FinalTaxableValue = FinalMalNisaran + TtlExtensionRatableValue
                        End If
                    End If
                End If
                ' Education cess and service tax depend on how the floors classify. A floor is
                ' class A if its usage is Residential, NoUses, Toilet, OpenPlot, OpenTerrace,
                ' Educational or Gotha, and class B otherwise. All A uses the A bands and all B
                ' uses the B bands. A mix takes ServiceTax and EducationalCess, the sums of the
                ' floors' own figures. Properties with no floors or more than six floors reach none
                ' of these branches.
                If dataTableFloor.Rows.Count <= 1 And dataTableFloor.Rows.Count > 0 Then
                    ' With a single floor, that floor's usage alone sets the class.
                    Strtorar = UsageArray(0)
                    If Strtorar = "Residential" Or Strtorar = "NoUses" Or Strtorar = "Toilet" Or Strtorar = "OpenPlot" Or Strtorar = "OpenTerrace" Or Strtorar = "Educational" Or Strtorar = "Gotha" Then
                        value = "A"
                    Else
                        value = "B"
                    End If
                    If value = "A" Then
                        ' A bands give cess at 2, 3, 4, 5 or 6 percent and no service tax. Each
                        ' upper edge belongs to the lower band, so 150 gives 3 at 2 percent while
                        ' 151 gives 5 at 3 percent. A base of 75 or less matches no band and keeps
                        ' the 0 set at the start of the property.
                        If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                            ' Math.Round without a mode rounds exact halves to the even integer,
                            ' and the result is a whole amount.
                            FinalET = Math.Round(FinalTaxableValue * 0.02, 0)
                            FinalST = 0
                        ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                            FinalET = Math.Round(FinalTaxableValue * 0.03, 0)
                            FinalST = 0
                        ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                            FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                            FinalST = 0
                        ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                            FinalET = Math.Round(FinalTaxableValue * 0.05, 0)
                            FinalST = 0
                        ElseIf 6000 < FinalTaxableValue Then
                            FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                            FinalST = 0
                        End If
                    Else
                        If value = "B" Then
                            ' B bands give cess at 4, 6, 8, 10 or 12 percent and service tax at 1,
                            ' 1.5, 2, 2.5 or 3 percent. A base of 2000 falls in the 300 to 3000
                            ' band and gives cess 160 and service tax 40; a base of 7000 gives 840
                            ' and 210.
                            If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                FinalST = Math.Round(FinalTaxableValue * 0.01, 0)
                            ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                FinalST = Math.Round(FinalTaxableValue * 0.015, 0)
                            ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.08, 0)
                                FinalST = Math.Round(FinalTaxableValue * 0.02, 0)
                            ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.1, 0)
                                FinalST = Math.Round(FinalTaxableValue * 0.025, 0)
                            ElseIf 6000 < FinalTaxableValue Then
                                FinalET = Math.Round(FinalTaxableValue * 0.12, 0)
                                FinalST = Math.Round(FinalTaxableValue * 0.03, 0)
                            End If
                        Else
                            FinalST = ServiceTax
                            FinalET = EducationalCess

                        End If
                    End If
                Else
                    ' With two floors, each floor is classed separately: PayID holds the first
                    ' floor's class and WString the second's. Here these names serve only as A or
                    ' B flags.
                    If dataTableFloor.Rows.Count <= 2 And dataTableFloor.Rows.Count > 1 Then
                        Strtorar = UsageArray(0)
                        SString = UsageArray(1)
                        If Strtorar = "Residential" Or Strtorar = "NoUses" Or Strtorar = "Toilet" Or Strtorar = "OpenPlot" Or Strtorar = "OpenTerrace" Or Strtorar = "Educational" Or Strtorar = "Gotha" Then
                            PayID = "A"
                        Else
                            PayID = "B"
                        End If

                        If SString = "Residential" Or SString = "NoUses" Or SString = "Toilet" Or SString = "OpenPlot" Or SString = "OpenTerrace" Or SString = "Educational" Or SString = "Gotha" Then
                            WString = "A"
                        Else
                            WString = "B"
                        End If
                        ' Both floors are A, so the same A bands as the single-floor case apply.
                        ' For example, a base of 4000 gives cess 200.
                        If PayID = "A" And WString = "A" Then
                            If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.02, 0)
                                FinalST = 0
                            ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.03, 0)
                                FinalST = 0
                            ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                FinalST = 0
                            ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                FinalET = Math.Round(FinalTaxableValue * 0.05, 0)
                                FinalST = 0
                            ElseIf 6000 < FinalTaxableValue Then
                                FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                FinalST = 0
                            End If
                        Else
                            ' Both floors are B, so the B bands apply. For example, a base of 4000
                            ' gives cess 400 and service tax 100.
                            If PayID = "B" And WString = "B" Then
                                If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                    FinalST = Math.Round(FinalTaxableValue * 0.01, 0)
                                ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                    FinalST = Math.Round(FinalTaxableValue * 0.015, 0)
                                ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.08, 0)
                                    FinalST = Math.Round(FinalTaxableValue * 0.02, 0)
                                ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.1, 0)
                                    FinalST = Math.Round(FinalTaxableValue * 0.025, 0)
                                ElseIf 6000 < FinalTaxableValue Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.12, 0)
                                    FinalST = Math.Round(FinalTaxableValue * 0.03, 0)
                                End If
                            Else
                                ' One A floor and one B floor, for example Residential with any
                                ' usage outside the A list. The property then takes the two
                                ' floors' own cess and service tax, summed in the floor loop.
                                FinalST = ServiceTax
                                FinalET = EducationalCess
                            End If
                        End If
                    Else
                        ' With three floors, PayID, AssessType and ConstDate hold the classes of
                        ' floors 0, 1 and 2. These names are reused only as A or B flags.
                        If dataTableFloor.Rows.Count <= 3 And dataTableFloor.Rows.Count > 2 Then
                            Strtorar = UsageArray(0)
                            SString = UsageArray(1)
                            WString = UsageArray(2)
                            If Strtorar = "Residential" Or Strtorar = "NoUses" Or Strtorar = "Toilet" Or Strtorar = "OpenPlot" Or Strtorar = "OpenTerrace" Or Strtorar = "Educational" Or Strtorar = "Gotha" Then
                                PayID = "A"
                            Else
                                PayID = "B"
                            End If
                            If SString = "Residential" Or SString = "NoUses" Or SString = "Toilet" Or SString = "OpenPlot" Or SString = "OpenTerrace" Or SString = "Educational" Or SString = "Gotha" Then
                                AssessType = "A"
                            Else
                                AssessType = "B"
                            End If
                            If WString = "Residential" Or WString = "NoUses" Or WString = "Toilet" Or WString = "OpenPlot" Or WString = "OpenTerrace" Or WString = "Educational" Or WString = "Gotha" Then
                                ConstDate = "A"
                            Else
                                ConstDate = "B"
                            End If
                            ' The band tables are the same as in the one-floor case. Only the
                            ' all-A test grows with the floor count.
                            If PayID = "A" And AssessType = "A" And ConstDate = "A" Then
                                If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.02, 0)
                                    FinalST = 0
                                ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.03, 0)
                                    FinalST = 0
                                ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                    FinalST = 0
                                ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.05, 0)
                                    FinalST = 0
                                ElseIf 6000 < FinalTaxableValue Then
                                    FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                    FinalST = 0
                                End If
                            Else
                                ' All three floors are B, so the B bands apply to the combined
                                ' base.
                                If PayID = "B" And AssessType = "B" And ConstDate = "B" Then
                                    If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                        FinalST = Math.Round(FinalTaxableValue * 0.01, 0)
                                    ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                        FinalST = Math.Round(FinalTaxableValue * 0.015, 0)
                                    ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.08, 0)
                                        FinalST = Math.Round(FinalTaxableValue * 0.02, 0)
                                    ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.1, 0)
                                        FinalST = Math.Round(FinalTaxableValue * 0.025, 0)
                                    ElseIf 6000 < FinalTaxableValue Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.12, 0)
                                        FinalST = Math.Round(FinalTaxableValue * 0.03, 0)
                                    End If
                                Else
                                    ' Any mix of A and B among the three floors takes the summed
                                    ' per-floor figures.
                                    FinalST = ServiceTax
                                    FinalET = EducationalCess
                                End If
                            End If
                        Else
                            ' With four floors, UsageDate is added as the class of floor 3. The
                            ' other three flags keep their meaning from the three-floor case.
                            If dataTableFloor.Rows.Count <= 4 And dataTableFloor.Rows.Count > 3 Then
                                Strtorar = UsageArray(0)
                                SString = UsageArray(1)
                                WString = UsageArray(2)
                                FourthUsage = UsageArray(3)
                                If Strtorar = "Residential" Or Strtorar = "NoUses" Or Strtorar = "Toilet" Or Strtorar = "OpenPlot" Or Strtorar = "OpenTerrace" Or Strtorar = "Educational" Or Strtorar = "Gotha" Then
                                    PayID = "A"
                                Else
                                    PayID = "B"
                                End If
                                If SString = "Residential" Or SString = "NoUses" Or SString = "Toilet" Or SString = "OpenPlot" Or SString = "OpenTerrace" Or SString = "Educational" Or SString = "Gotha" Then
                                    AssessType = "A"
                                Else
                                    AssessType = "B"
                                End If
                                If WString = "Residential" Or WString = "NoUses" Or WString = "Toilet" Or WString = "OpenPlot" Or WString = "OpenTerrace" Or WString = "Educational" Or WString = "Gotha" Then
                                    ConstDate = "A"
                                Else
                                    ConstDate = "B"
                                End If
                                If FourthUsage = "Residential" Or FourthUsage = "NoUses" Or FourthUsage = "Toilet" Or FourthUsage = "OpenPlot" Or FourthUsage = "OpenTerrace" Or FourthUsage = "Educational" Or FourthUsage = "Gotha" Then
                                    UsageDate = "A"
                                Else
                                    UsageDate = "B"
                                End If
                                ' All four floors must be A for the A bands to apply. For example,
                                ' a base of 100 gives cess 2.
                                If PayID = "A" And AssessType = "A" And ConstDate = "A" And UsageDate = "A" Then
                                    If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.02, 0)
                                        FinalST = 0
                                    ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.03, 0)
                                        FinalST = 0
                                    ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                        FinalST = 0
                                    ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.05, 0)
                                        FinalST = 0
                                    ElseIf 6000 < FinalTaxableValue Then
                                        FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                        FinalST = 0
                                    End If
                                Else
                                    ' All four floors must be B for the B bands. For example, a
                                    ' base of 100 gives cess 4 and service tax 1.
                                    If PayID = "B" And AssessType = "B" And ConstDate = "B" And UsageDate = "B" Then
                                        If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                            FinalST = Math.Round(FinalTaxableValue * 0.01, 0)
                                        ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                            FinalST = Math.Round(FinalTaxableValue * 0.015, 0)
                                        ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.08, 0)
                                            FinalST = Math.Round(FinalTaxableValue * 0.02, 0)
                                        ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.1, 0)
                                            FinalST = Math.Round(FinalTaxableValue * 0.025, 0)
                                        ElseIf 6000 < FinalTaxableValue Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.12, 0)
                                            FinalST = Math.Round(FinalTaxableValue * 0.03, 0)
                                        End If
                                    Else
                                        ' A single floor of the other class among the four is
                                        ' enough to fall through to the summed per-floor figures.
                                        FinalST = ServiceTax
                                        FinalET = EducationalCess
                                    End If
                                End If
                            Else
                                ' With five floors, FifthType is added as the class of floor 4, on
                                ' top of the four flags above.
                                If dataTableFloor.Rows.Count <= 5 And dataTableFloor.Rows.Count > 4 Then
                                    Strtorar = UsageArray(0)
                                    SString = UsageArray(1)
                                    WString = UsageArray(2)
                                    FourthUsage = UsageArray(3)
                                    FifthUsage = UsageArray(4)

                                    If Strtorar = "Residential" Or Strtorar = "NoUses" Or Strtorar = "Toilet" Or Strtorar = "OpenPlot" Or Strtorar = "OpenTerrace" Or Strtorar = "Educational" Or Strtorar = "Gotha" Then
                                        PayID = "A"
                                    Else
                                        PayID = "B"
                                    End If
                                    If SString = "Residential" Or SString = "NoUses" Or SString = "Toilet" Or SString = "OpenPlot" Or SString = "OpenTerrace" Or SString = "Educational" Or SString = "Gotha" Then
                                        AssessType = "A"
                                    Else
                                        AssessType = "B"
                                    End If
                                    If WString = "Residential" Or WString = "NoUses" Or WString = "Toilet" Or WString = "OpenPlot" Or WString = "OpenTerrace" Or WString = "Educational" Or WString = "Gotha" Then
                                        ConstDate = "A"
                                    Else
                                        ConstDate = "B"
                                    End If
                                    If FourthUsage = "Residential" Or FourthUsage = "NoUses" Or FourthUsage = "Toilet" Or FourthUsage = "OpenPlot" Or FourthUsage = "OpenTerrace" Or FourthUsage = "Educational" Or FourthUsage = "Gotha" Then
                                        UsageDate = "A"
                                    Else
                                        UsageDate = "B"
                                    End If
                                    If FifthUsage = "Residential" Or FifthUsage = "NoUses" Or FifthUsage = "Toilet" Or FifthUsage = "OpenPlot" Or FifthUsage = "OpenTerrace" Or FifthUsage = "Educational" Or FifthUsage = "Gotha" Then
                                        FifthType = "A"
                                    Else
                                        FifthType = "B"
                                    End If
                                    ' Five-way all-A test, followed by the same A bands.
                                    If PayID = "A" And AssessType = "A" And ConstDate = "A" And UsageDate = "A" And FifthType = "A" Then
                                        If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.02, 0)
                                            FinalST = 0
                                        ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.03, 0)
                                            FinalST = 0
                                        ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                            FinalST = 0
                                        ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.05, 0)
                                            FinalST = 0
                                        ElseIf 6000 < FinalTaxableValue Then
                                            FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                            FinalST = 0
                                        End If
                                    Else
                                        ' Five-way all-B test, followed by the same B bands.
                                        If PayID = "B" And AssessType = "B" And ConstDate = "B" And UsageDate = "B" And FifthType = "B" Then
                                            If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                                FinalST = Math.Round(FinalTaxableValue * 0.01, 0)
                                            ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                                FinalST = Math.Round(FinalTaxableValue * 0.015, 0)
                                            ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.08, 0)
                                                FinalST = Math.Round(FinalTaxableValue * 0.02, 0)
                                            ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.1, 0)
                                                FinalST = Math.Round(FinalTaxableValue * 0.025, 0)
                                            ElseIf 6000 < FinalTaxableValue Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.12, 0)
                                                FinalST = Math.Round(FinalTaxableValue * 0.03, 0)
                                            End If
                                        Else
                                            ' Mixed classes among the five floors use the summed
                                            ' per-floor figures.
                                            FinalST = ServiceTax
                                            FinalET = EducationalCess
                                        End If
                                    End If
                                Else
                                    ' Six floors is the largest count handled. Larger properties
                                    ' get no cess or service tax.
                                    If dataTableFloor.Rows.Count <= 6 And dataTableFloor.Rows.Count > 5 Then

                                        ' Six floors, the largest count handled here, adds
                                        ' SixthType for floor 5. A property with seven or more
                                        ' floors keeps the cess and service tax of 0 set at the
                                        ' start.
                                        Strtorar = UsageArray(0)
                                        SString = UsageArray(1)
                                        WString = UsageArray(2)
                                        FourthUsage = UsageArray(3)
                                        FifthUsage = UsageArray(4)
                                        SixthUsage = UsageArray(5)


                                        If Strtorar = "Residential" Or Strtorar = "NoUses" Or Strtorar = "Toilet" Or Strtorar = "OpenPlot" Or Strtorar = "OpenTerrace" Or Strtorar = "Educational" Or Strtorar = "Gotha" Then
                                            PayID = "A"
                                        Else
                                            PayID = "B"
                                        End If
                                        If SString = "Residential" Or SString = "NoUses" Or SString = "Toilet" Or SString = "OpenPlot" Or SString = "OpenTerrace" Or SString = "Educational" Or SString = "Gotha" Then
                                            AssessType = "A"
                                        Else
                                            AssessType = "B"
                                        End If
                                        If WString = "Residential" Or WString = "NoUses" Or WString = "Toilet" Or WString = "OpenPlot" Or WString = "OpenTerrace" Or WString = "Educational" Or WString = "Gotha" Then
                                            ConstDate = "A"
                                        Else
                                            ConstDate = "B"
                                        End If
                                        If FourthUsage = "Residential" Or FourthUsage = "NoUses" Or FourthUsage = "Toilet" Or FourthUsage = "OpenPlot" Or FourthUsage = "OpenTerrace" Or FourthUsage = "Educational" Or FourthUsage = "Gotha" Then
                                            UsageDate = "A"
                                        Else
                                            UsageDate = "B"
                                        End If
                                        If FifthUsage = "Residential" Or FifthUsage = "NoUses" Or FifthUsage = "Toilet" Or FifthUsage = "OpenPlot" Or FifthUsage = "OpenTerrace" Or FifthUsage = "Educational" Or FifthUsage = "Gotha" Then
                                            FifthType = "A"
                                        Else
                                            FifthType = "B"
                                        End If
                                        If SixthUsage = "Residential" Or SixthUsage = "NoUses" Or SixthUsage = "Toilet" Or SixthUsage = "OpenPlot" Or SixthUsage = "OpenTerrace" Or SixthUsage = "Educational" Or SixthUsage = "Gotha" Then
                                            SixthType = "A"
                                        Else
                                            SixthType = "B"
                                        End If
                                        ' Six-way all-A test, followed by the same A bands.
                                        If PayID = "A" And AssessType = "A" And ConstDate = "A" And UsageDate = "A" And FifthType = "A" And SixthType = "A" Then
                                            If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.02, 0)
                                                FinalST = 0
                                            ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.03, 0)
                                                FinalST = 0
                                            ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                                FinalST = 0
                                            ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.05, 0)
                                                FinalST = 0
                                            ElseIf 6000 < FinalTaxableValue Then
                                                FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                                FinalST = 0
                                            End If
                                        Else
                                            ' Six-way all-B test, followed by the same B bands.
                                            If PayID = "B" And AssessType = "B" And ConstDate = "B" And UsageDate = "B" And FifthType = "B" And SixthType = "B" Then
                                                If 75 < FinalTaxableValue And FinalTaxableValue <= 150 Then
                                                    FinalET = Math.Round(FinalTaxableValue * 0.04, 0)
                                                    FinalST = Math.Round(FinalTaxableValue * 0.01, 0)
                                                ElseIf 150 < FinalTaxableValue And FinalTaxableValue <= 300 Then
                                                    FinalET = Math.Round(FinalTaxableValue * 0.06, 0)
                                                    FinalST = Math.Round(FinalTaxableValue * 0.015, 0)
                                                ElseIf 300 < FinalTaxableValue And FinalTaxableValue <= 3000 Then
                                                    FinalET = Math.Round(FinalTaxableValue * 0.08, 0)
                                                    FinalST = Math.Round(FinalTaxableValue * 0.02, 0)
                                                ElseIf 3000 < FinalTaxableValue And FinalTaxableValue <= 6000 Then
                                                    FinalET = Math.Round(FinalTaxableValue * 0.1, 0)
                                                    FinalST = Math.Round(FinalTaxableValue * 0.025, 0)
                                                ElseIf 6000 < FinalTaxableValue Then
                                                    FinalET = Math.Round(FinalTaxableValue * 0.12, 0)
                                                    FinalST = Math.Round(FinalTaxableValue * 0.03, 0)
                                                End If
                                            Else
                                                ' Mixed classes among the six floors use the summed
                                                ' per-floor figures.
                                                FinalST = ServiceTax
                                                FinalET = EducationalCess
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' Charges on the final base that do not depend on floor class: fire at 1.5
                ' percent, tree at 1 percent, and 2.5 percent stored as FinalGhanKachra. A base of
                ' 4000 gives 60, 40 and 100.
                FinalFT = Math.Round(FinalTaxableValue * 0.015, 0)
                FinalTT = Math.Round(FinalTaxableValue * 0.01, 0)
                FinalGhanKachra = Math.Round(FinalTaxableValue * 0.025, 0)
                ' Master row holding the per-floor totals and the final figures for this property.
                objRow = ptMaster.NewRow()
                objRow("PropertyID") = propertyID
                objRow("ZoneNo") = ZoneNo
                objRow("NewWardNo") = NewWardNo
                ' A Legal value of 0 shows Y and any other number shows N. The text is converted
                ' to a number for this comparison.
                If LegalValue = 0 Then
                    objRow("Legal") = "Y"
                Else
                    objRow("Legal") = "N"
                End If
                objRow("NewPropertyNumber") = NewPropertyNumber
                objRow("OldPropertyNumber") = OldPropertyNumber
                ' Written from the source row as stored, not from the converted Ratable variable.
                ' OldTaxableValue below gets the converted Decimal.
                objRow("OldRatableValue") = dataTableMaster.Rows(curRowMaster).Item("OldTaxableValue")
                ' Holds the year from the last floor read in the loop, or 0 for a property with no
                ' floors.
                objRow("ConstructionYear") = ConstructionYear
                objRow("OwnerName") = OwnerName
                objRow("TenantName") = Tenant
                ' The summed floor TaxablePropertyValue, the same BageechaCharge that may have
                ' served as the taxable base.
                objRow("TaxablePropertyValue") = BageechaCharge
                objRow("ValueAfterDepriciation") = TtlPropertyValue
                objRow("MaintenanceExpanse") = TtlMaintenanceExpanse
                objRow("NettTax") = NettTaxAmount
                objRow("EducationCess") = EducationalCess
                objRow("ServiceTax") = ServiceTax
                objRow("FireTax") = FireTax
                objRow("TreeTax") = TreeTax
                ' This column gets the text 0. The computed 2.5 percent figure goes to
                ' OldPropertyTax, and the FinalGhanKachra column gets the per-toilet charge.
                objRow("GhanKachra") = "0"
                objRow("GrossTax") = GrossTax
                ' This total is overwritten before the row is added: the joined per-floor areas
                ' further down replace it.
                objRow("TotalAreaSqMt") = TtlCarpetArea
                objRow("FloorTotalValuation") = TtlPropertyValue
                ' Sum of PropertyValue for floors whose monthly rent is below 1.
                objRow("NonRentedFloorsValuation") = TtlRentBudget
                objRow("TotalDepriciation") = TtlDepriciation
                objRow("OldCarpetArea") = oldCarpetArea
                objRow("TotalRent") = TtlRent
                ' Holds 1.5 times Ratable, the same upper limit applied to TtlOldAreaRV. With
                ' Ratable 1000 it is 1500.
                objRow("ThreeTimesRatableValue") = 1.5 * Ratable
                objRow("FinalMalNisaran") = FinalMalNisaran
                ' WadhivArea total from the floor results.
                objRow("TotalAreaSqFt") = TtlBuiltArea
                objRow("FinalTaxableValue") = FinalTaxableValue
                ' The division by 100 is floating-point, so an integer TAX_RATE still gives a
                ' fraction. The result is rounded to a whole amount, and the gross below
                ' recomputes it in exactly the same way.
                objRow("FinalNetTax") = Math.Round(FinalTaxableValue * (TAX_RATE / 100), 0)
                objRow("FinalEduCess") = FinalET
                ' OldPropertyTax receives the 2.5 percent charge on the final base, not an old-tax
                ' figure. The old-tax estimate goes to its own table.
                objRow("OldPropertyTax") = FinalGhanKachra
                objRow("FinalServiceTax") = FinalST
                objRow("FinalTreeTax") = FinalTT
                objRow("FinalFireTax") = FinalFT
                ' Flat charge of 30 per toilet, so 4 toilets give 120.
                objRow("FinalGhanKachra") = NoOfToilets * 30
                ' The gross is the 23 percent net tax plus cess, service tax, the 2.5 percent charge,
                ' fire tax, tree tax and 30 per toilet. Example: 2000, all
                ' class A, 3 toilets gives 460 + 80 + 0 + 50 + 30 + 20 + 90 = 730.
                objRow("FinalGrossTax") = (Math.Round(FinalTaxableValue * (TAX_RATE / 100), 0)) + FinalET + FinalST + FinalGhanKachra + FinalFT + FinalTT + (NoOfToilets * 30)
                ' The converted Decimal old value, which is the same number written to
                ' OldRatableValue.
                objRow("OldTaxableValue") = Ratable
                ' Each per-floor list becomes one cell, with a line break between floors. The four
                ' lists are filled in the same loop, so line n of each one describes the same
                ' floor.
                objRow("UsageType") = String.Join("" & Environment.NewLine, UsageArray)
                objRow("ConstructionType") = String.Join("" & Environment.NewLine, FloorArray)
                objRow("ConstructionYears") = String.Join("" & Environment.NewLine, ConstructionYears)
                ' Replaces the carpet-area total set earlier. Each line holds a floor's unrounded
                ' OuterArea text.
                objRow("TotalAreaSqMt") = String.Join("" & Environment.NewLine, FloorArea)
                ptMaster.Rows.Add(objRow)

                ' Old-tax estimate. It uses only Ratable, the fixed rate constants and the last
                ' floor's usage code.
                Dim OldPropTaxInfo As PropertyTaxInfo = New PropertyTaxInfo

                ' The old ratable value is raised by 30 percent, so a Ratable of 1000 gives a
                ' taxable value of 1300.
                OldPropTaxInfo.TaxablePropertyValue = System.Convert.ToDouble(Ratable) + (System.Convert.ToDouble(Ratable) * 0.3)
                ' A zero Ratable writes zero for every tax and skips both helper calls.
                If Ratable = 0 Then
                    OldPropTaxInfo.NettTax = 0
                    OldPropTaxInfo.ServiceTax = 0
                    OldPropTaxInfo.FireTax = 0
                    OldPropTaxInfo.TreeTax = 0
                    OldPropTaxInfo.EducationCess = 0
                    OldPropTaxInfo.GrossTax = 0
                Else
                    ' Net tax is TAX_RATE percent of the raised value. Fire tax is FIRE_TAX_RATE
                    ' percent of that net tax, not of the value, while tree tax is taken on the
                    ' value. None of these figures is rounded, unlike the new-tax figures in the
                    ' master row.
                    OldPropTaxInfo.NettTax = System.Convert.ToDouble(OldPropTaxInfo.TaxablePropertyValue) * (TAX_RATE / 100)
                    ' FloorNumber here is the UsageType code of the last floor read, or 0 when the
                    ' property has no floors. The old service tax and cess therefore follow that
                    ' one floor's usage.
                    OldPropTaxInfo.ServiceTax = GetServiceTaxOld(CType(FloorNumber, System.Int16), OldPropTaxInfo.TaxablePropertyValue)
                    OldPropTaxInfo.FireTax = System.Convert.ToDouble(OldPropTaxInfo.NettTax) * (FIRE_TAX_RATE / 100)
                    OldPropTaxInfo.TreeTax = System.Convert.ToDouble(OldPropTaxInfo.TaxablePropertyValue) * (TREE_TAX_RATE / 100)
                    OldPropTaxInfo.EducationCess = GetEducationalCess(CType(FloorNumber, System.Int16), OldPropTaxInfo.TaxablePropertyValue)
                    ' Old gross is the plain sum of the five old components.
                    OldPropTaxInfo.GrossTax = OldPropTaxInfo.NettTax + OldPropTaxInfo.ServiceTax + OldPropTaxInfo.FireTax + OldPropTaxInfo.TreeTax + OldPropTaxInfo.EducationCess
                End If
                ' Old-tax row keyed by the same PropertyID as the master row.
                objRow = ptOldTax.NewRow()
                objRow("PropertyID") = propertyID
                objRow("TaxablePropertyValue") = OldPropTaxInfo.TaxablePropertyValue
                objRow("NettTax") = OldPropTaxInfo.NettTax
                objRow("EducationCess") = OldPropTaxInfo.EducationCess
                objRow("ServiceTax") = OldPropTaxInfo.ServiceTax
                objRow("FireTax") = OldPropTaxInfo.FireTax
                objRow("TreeTax") = OldPropTaxInfo.TreeTax
                objRow("GrossTax") = OldPropTaxInfo.GrossTax
                ptOldTax.Rows.Add(objRow)

                ' Fetches the floors' OuterArea again, separately from the earlier floor query, to
                ' fill the three-slot floor-area table.
                Strtorar = "SELECT OuterArea From Property_Floor Where PropertyID=" + propertyID
                Dim ChkFloor As DataTable = DB.ReturnDataTable(Strtorar)

                objRow = ptFloor.NewRow()
                ' The Case value is the last row index: 0, 1 or 2 fills one, two or three slots.
                ' No floors (index -1) or four or more floors match no case and leave all three
                ' slots as "-", so areas appear here only for one to three floors.
                Select Case (ChkFloor.Rows.Count - 1)
                    Case 0
                        ' Math.Round on a Decimal rounds exact halves to even before the value is
                        ' stored as a String, so 12.345 becomes 12.34.
                        NewWardP = Math.Round(Convert.ToDecimal(ChkFloor.Rows(0)("OuterArea")), 2)
                    Case 1
                        NewWardP = Math.Round(Convert.ToDecimal(ChkFloor.Rows(0)("OuterArea")), 2)
                        NewWardN = Math.Round(Convert.ToDecimal(ChkFloor.Rows(1)("OuterArea")), 2)
                    Case 2
                        NewWardP = Math.Round(Convert.ToDecimal(ChkFloor.Rows(0)("OuterArea")), 2)
                        NewWardN = Math.Round(Convert.ToDecimal(ChkFloor.Rows(1)("OuterArea")), 2)
                        FloorRepo = Math.Round(Convert.ToDecimal(ChkFloor.Rows(2)("OuterArea")), 2)
                End Select
                ' Empty slots keep the "-" set at the start of the property.
                objRow("OuterArea1") = NewWardP
                objRow("OuterArea2") = NewWardN
                objRow("OuterArea3") = FloorRepo
                objRow("PropertyID") = propertyID
                ptFloor.Rows.Add(objRow)
            Next

            ' Tables are attached only after every property has been processed.
            dataSet.Tables.Add(ptMaster)
            dataSet.Tables.Add(ptOldTax)
            dataSet.Tables.Add(ptFloor)
            If dataSet.Tables.Count > 0 Then
                ' Binding happens last, so an exception for any property leaves the viewer with no
                ' report at all.
                ReportViewer.SetDataSource(dataSet)
                CrystalReportViewer1.ReportSource = ReportViewer
            End If
        Catch ex As Exception
            ' Any failure, whether from a query, a null column or a conversion, ends the build
            ' here and only its message is shown.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load

    End Sub

    Private Sub PropertySummaryReport_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Hands the viewer to ReleaseReport when the form closes.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

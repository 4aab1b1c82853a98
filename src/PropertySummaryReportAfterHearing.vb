''' <summary>
''' Builds the after-hearing property tax summary for either one form number or one ward, and shows
''' it in a Crystal Reports viewer. The Load handler reads each selected Property_Master row and its
''' Property_Floor rows. It computes taxes floor by floor through calculatePropertyTax, or through
''' calculatOpenPlotPropertyTax for open plots. It then limits the result against the old taxable
''' value and fills three typed ReportData tables. While doing so it adds to the public running
''' totals, shows them in the text boxes, and writes the area and final rateable value back to
''' Property_Master for each property. The caller must set FormNumber or PrabhagNo before the form
''' loads, because Load reads them once.
''' </summary>
Public Class PropertySummaryReportAfterHearing
    ''' <summary>
    ''' When FormNumber is non-empty it selects a single form and PrabhagNo is ignored. Otherwise
    ''' PrabhagNo is matched against Property_Master.NewWardNo.
    ''' </summary>
    Public FormNumber As String
    Public PrabhagNo As String
    ''' <summary>
    ''' Adds up CGrossTax for every reported property, meaning the gross tax of floors whose usage
    ''' code is 83, 85 or 78, plus the whole gross tax of an open plot.
    ''' </summary>
    Public GrandTotal As Integer = 0
    ''' <summary>
    ''' PTotal through TTotal, GKTotal and MalNisTotal add up the final, after-hearing components
    ''' (OldPT, OldST, OldEC and so on) over all properties. Load writes them to the text boxes
    ''' after each property.
    ''' </summary>
    Public PTotal As Integer = 0
    Public GKTotal As Integer = 0
    Public MalNisTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0
    Public FromNo As String
    Public ToNo As String
    ''' <summary>
    ''' The C-prefixed totals add up the Light* sums, which cover floors whose usage code is not 83,
    ''' 85 or 78. Open plots leave the Light* sums at zero, so they add nothing here.
    ''' </summary>
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0

    ''' <summary>
    ''' Builds the report in one pass over the selected properties. Any exception stops the pass and
    ''' shows its message. Rows already processed have by then updated the totals, the text boxes
    ''' and Property_Master, but the report is not bound.
    ''' </summary>
    Private Sub PropertyViewer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Try
            Dim report As New rptPropertySummaryAfterHearing
            Dim table As New ReportData.PropertyMasterDataTable
            Dim table1 As New ReportData.OldPropertyTaxDataTable
            Dim table2 As New ReportData.FloorDetailsDataTable
            Dim tblFloor As DataTable
            Dim tblFloorIn As DataTable
            Dim tblOuterArea As DataTable
            Dim sSQL As String
            Dim li As New FloorListViewItem
            ' The DataSet is given the name ReportData, the same name as the typed dataset that
            ' the three tables below come from.
            Dim ds As New DataSet("ReportData")
            Dim tax As mdlGlobal.PropertyTaxInfo
            Dim tax1 As mdlGlobal.PropertyTaxInfo
            Dim tax2 As mdlGlobal.PropertyTaxInfo
            Dim tax3 As mdlGlobal.PropertyTaxInfo
            Dim TotalAreaSqFt As Decimal
            Dim TotalAreaSqMt As Decimal
            Dim ValuationRateSqFt As Integer
            Dim ValuationRateSqMt As Decimal

            Dim AreaSqFt As Decimal = 0
            Dim AreaSqMt As Decimal = 0
            Dim Depriciation As Integer = 0
            Dim EducationCess As Integer = 0
            Dim FinalEducationCess As Integer = 0
            Dim FinalFireTax As Integer = 0
            Dim FinalGhanKachra As Integer = 0
            Dim FinalGrossTax As Integer = 0
            Dim FinalMalNisaran As Integer = 0
            Dim FinalNettTax As Integer = 0
            Dim FinalServiceTax As Integer = 0
            Dim FinalTaxablePropertyValue As Integer = 0
            Dim FinalTreeTax As Integer = 0
            Dim FireTax As Integer = 0
            Dim GhanKachra As Integer = 0
            Dim GhanKachraCapped As Integer = 0
            Dim GrossTax As Integer = 0
            Dim MaintenanceExpanse As Integer = 0
            Dim MalNisaran As Integer = 0
            Dim NettTax As Integer = 0
            Dim PropertyValue As Integer = 0
            Dim ServiceTax As Integer = 0
            Dim TaxablePropertyValue As Integer = 0
            Dim TreeTax As Integer = 0
            Dim RentedFloorsValuation As Integer = 0
            Dim NonRentedFloorsValuation As Integer = 0
            Dim CNettTax As Integer = 0
            Dim CSerTax As Integer = 0
            Dim CTreTax As Integer = 0
            Dim CFirTax As Integer = 0
            Dim CEduTax As Integer = 0
            Dim CGrossTax As Integer = 0
            Dim LightNettTax As Integer = 0
            Dim LightServiceTax As Integer = 0
            Dim LightEduTax As Integer = 0
            Dim LightTreeTax As Integer = 0
            Dim LightFirTax As Integer = 0
            Dim LightGrossTax As Integer = 0
            Dim ConsYear As Integer
            Dim Ratablevalue As Decimal
            Dim ZoneNumber As Decimal
            Dim occupantType As Short
            Dim ConstructionYear As Integer
            Dim ConstructionYear1 As String()
            Dim floortype As String
            Dim floortype1 As String()
            Dim year As Integer
            Dim Usage As Integer
            Dim Usage1 As String()
            Dim ConstructionType As String
            Dim row As String
            Dim llPropertyId As Decimal
            Dim Taxable As Decimal
            Dim oRow As DataRow
            Dim area As Decimal
            Dim RentAmount As Decimal
            Dim Value1 As String
            Dim newpropertyno As String
            Dim StrOuterArea1 As String
            Dim StrOuterArea2 As String
            Dim StrOuterArea3 As String

            ' Both queries read the same columns. Quotes in the filter value are doubled so the
            ' value stays inside its SQL literal. The ward query also requires Print_Id = 1 and
            ' leaves out open plots, so the open-plot branch further down is reached only through
            ' FormNumber.
            If FormNumber <> "" Then
                sSQL = "SELECT PropertyID,ZoneNumber,NewRateableValue,FlatsNo,FlatNo,Legal,NewWardNo,BhadekaruName, OldWardNo,NewPropertyNumber,OldPropertyNumber,OldTaxableValue,OldPropertyTax,OldCarpetArea,OwnerName,TenantName, OpenLandArea,PropertyType"
                sSQL = sSQL & " FROM Property_Master where FormNumber='" & Replace(FormNumber, "'", "''") & "' "
                tblFloorIn = DB.ReturnDataTable(sSQL)
            Else
                sSQL = "SELECT PropertyID,ZoneNumber,NewRateableValue,FlatsNo,FlatNo,Legal,NewWardNo,BhadekaruName, OldWardNo,NewPropertyNumber,OldPropertyNumber,OldTaxableValue,OldPropertyTax,OldCarpetArea,OwnerName,TenantName, OpenLandArea,PropertyType"
                sSQL = sSQL & " FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "' And Print_Id = 1 And PropertyType <> 'Open Plot'"
                tblFloorIn = DB.ReturnDataTable(sSQL)
            End If

            ' Each pass handles one property and adds exactly one row to each of table, table1 and
            ' table2.
            For i = 0 To tblFloorIn.Rows.Count - 1

                ' A dash is the default for each of the three floor-area cells. It stays when the
                ' property has no floor in that position.
                StrOuterArea1 = "-"
                StrOuterArea2 = "-"
                StrOuterArea3 = "-"

                ConstructionType = tblFloorIn.Rows(i).Item("PropertyType").ToString

                ' A NULL OpenLandArea becomes 0. The open-plot calculation then receives zero
                ' area, and the report shows 0.
                AreaSqMt = Convert.ToDecimal(IIf(IsDBNull(tblFloorIn.Rows(i).Item("OpenLandArea")) = True, 0, tblFloorIn.Rows(i).Item("OpenLandArea")))

                ' The land area is scaled by 0.0929 here. The result is written to the
                ' OpenLandAreaSqMt column, while the raw value goes to OpenLandArea.
                AreaSqFt = (AreaSqMt) * 0.0929
                row = tblFloorIn.Rows(i).Item("PropertyID").ToString()
                ' ZoneNumber has no DBNull guard. A NULL zone throws, and the outer Catch ends the
                ' whole report.
                ZoneNumber = Convert.ToDecimal(tblFloorIn.Rows(i).Item("ZoneNumber"))

                Dim newwardNo = tblFloorIn.Rows(i).Item("NewWardNo").ToString()
                ' The name newpropertyno holds the OldWardNo column, and that is the column it is
                ' written back to.
                newpropertyno = tblFloorIn.Rows(i).Item("OldWardNo").ToString()
                Dim flatno = tblFloorIn.Rows(i).Item("FlatsNo").ToString()
                Dim houseNo = tblFloorIn.Rows(i).Item("FlatNo").ToString()
                ' OldTaxableValue is converted implicitly to Decimal, so NULL throws here. This
                ' value drives the hearing limits, the doubled column and the old-tax table.
                Ratablevalue = (tblFloorIn.Rows(i).Item("OldTaxableValue"))
                Dim newrateablevalue As String
                newrateablevalue = tblFloorIn.Rows(i).Item("NewRateableValue").ToString()
                Dim Value As String
                Dim Value2 As String
                Dim Value8 As String
                Value = tblFloorIn.Rows(i).Item("NewPropertyNumber").ToString()
                Value1 = tblFloorIn.Rows(i).Item("OldPropertyNumber").ToString()
                Value2 = tblFloorIn.Rows(i).Item("OwnerName").ToString()
                Value8 = tblFloorIn.Rows(i).Item("BhadekaruName").ToString()
                Taxable = (tblFloorIn.Rows(i).Item("OldCarpetArea"))
                ' The Legal column is checked below: 0 is shown as "Y" and 1 as "N".
                llPropertyId = tblFloorIn.Rows(i).Item("Legal")


                ' The floor rows come back ordered by FloorId. That order sets the line order of
                ' the joined usage, construction-type and year lists in the report.
                sSQL = "SELECT * FROM Property_Floor where PropertyID=" & row & "Order By FloorId"

                tblFloor = DB.ReturnDataTable(sSQL)

                ' This counter is the write index into the three per-floor arrays. It advances
                ' once per floor.
                Dim count As Integer = 0

                ' Every accumulator is reset for each property so that no floor sums carry over
                ' from the previous one. Usage stays 0 for open plots and is later passed to the
                ' old-tax helpers.
                Usage = 0
                ConsYear = 0
                ConstructionYear = 0
                year = 0
                RentAmount = 0
                occupantType = 0
                Depriciation = 0
                EducationCess = 0
                FinalNettTax = 0
                FinalServiceTax = 0
                FinalEducationCess = 0
                FinalTreeTax = 0
                FinalFireTax = 0
                FinalGhanKachra = 0
                FinalMalNisaran = 0
                FinalGrossTax = 0
                FinalTaxablePropertyValue = 0
                GhanKachra = 0
                MalNisaran = 0
                FireTax = 0
                GrossTax = 0
                MaintenanceExpanse = 0
                NettTax = 0
                PropertyValue = 0
                ServiceTax = 0
                TaxablePropertyValue = 0
                TreeTax = 0
                ValuationRateSqFt = 0
                NonRentedFloorsValuation = 0
                RentedFloorsValuation = 0
                CNettTax = 0
                CEduTax = 0
                CSerTax = 0
                CFirTax = 0
                CTreTax = 0
                CGrossTax = 0
                LightNettTax = 0
                LightServiceTax = 0
                LightEduTax = 0
                LightTreeTax = 0
                LightFirTax = 0
                LightGrossTax = 0
                ValuationRateSqMt = 0
                TotalAreaSqMt = 0
                TotalAreaSqFt = 0
                floortype = ""
                ' The arrays get one slot per floor. With no floors, ReDim to -1 gives empty
                ' arrays, and the String.Join calls below then produce "".
                ReDim ConstructionYear1(tblFloor.Rows.Count - 1)
                ReDim Usage1(tblFloor.Rows.Count - 1)
                ReDim floortype1(tblFloor.Rows.Count - 1)
                ' ConstructionType here holds Property_Master.PropertyType. Only the exact text
                ' "Open Plot" takes the open-plot path.
                If Not ConstructionType = "Open Plot" Then
                    For Each floorRow As DataRow In tblFloor.Rows

                        area = floorRow("OuterArea")
                        Usage = Convert.ToDecimal(floorRow("UsageType"))

                        ' The variable names do not match the columns. ConsYear takes the
                        ' ConstructionType code, ConstructionYear takes FloorNumber, and year
                        ' takes ConstructionYear. The last value of year is the one written to the
                        ' report row.
                        ConsYear = Convert.ToDecimal(floorRow("ConstructionType"))
                        ConstructionYear = Convert.ToDecimal(floorRow("FloorNumber"))
                        li.FloorNumber = ConstructionYear
                        year = Convert.ToDecimal(floorRow("ConstructionYear"))
                        occupantType = Convert.ToInt32(floorRow("OccupantTypes"))
                        RentAmount = Convert.ToDecimal(floorRow("RentAmount"))


                        ' The construction code is passed as its EConstructionType enum name. Each
                        ' field of the result is added into the matching per-property sum below.
                        tax = calculatePropertyTax(Usage, CType(ConsYear, FloorListViewItem.EConstructionType).ToString(), year, area, ZoneNumber, occupantType, RentAmount, Ratablevalue)

                        ' The square-foot total comes from the helper's CarpetAreaSqFt. The
                        ' square-metre total is the raw OuterArea of each floor.
                        TotalAreaSqFt = TotalAreaSqFt + tax.CarpetAreaSqFt
                        TotalAreaSqMt = TotalAreaSqMt + area
                        Depriciation = Depriciation + tax.Depriciation
                        EducationCess = EducationCess + tax.EducationCess
                        FireTax = FireTax + tax.FireTax
                        GrossTax = GrossTax + tax.GrossTax

                        MaintenanceExpanse = MaintenanceExpanse + tax.MaintenanceExpanse
                        NettTax = NettTax + tax.NettTax
                        PropertyValue = PropertyValue + tax.PropertyValue
                        ServiceTax = ServiceTax + tax.ServiceTax
                        TaxablePropertyValue = TaxablePropertyValue + tax.TaxablePropertyValue
                        TreeTax = TreeTax + tax.TreeTax
                        GhanKachra = GhanKachra + tax.GhanKachra
                        MalNisaran = MalNisaran + tax.MalNisaran
                        ' The valuation rates are summed across floors like the amounts are, so a
                        ' property with several floors gets the sum of the per-floor rates.
                        ValuationRateSqFt = ValuationRateSqFt + tax.ValuationRateSqFt
                        ValuationRateSqMt = ValuationRateSqMt + tax.ValuationRateSqMt
                        FinalTaxablePropertyValue = FinalTaxablePropertyValue + tax.FinalTaxablePropertyValue

                        FinalNettTax = FinalNettTax + tax.FinalNettTax
                        FinalEducationCess = FinalEducationCess + tax.FinalEducationCess
                        FinalFireTax = FinalFireTax + tax.FinalFireTax
                        FinalTreeTax = FinalTreeTax + tax.FinalTreeTax
                        FinalGhanKachra = FinalGhanKachra + tax.FinalGhanKachra
                        FinalMalNisaran = FinalMalNisaran + tax.FinalMalNisaran
                        FinalGrossTax = FinalGrossTax + tax.FinalGrossTax

                        ' Each floor's tax is added to exactly one of two sets of totals, chosen
                        ' by its usage code. Codes 83, 85 and 78 go to the C* sums and every other
                        ' code goes to the Light* sums. The same helper is called again with
                        ' identical arguments to get those figures.
                        If Usage = 83 Or Usage = 85 Or Usage = 78 Then

                            tax1 = calculatePropertyTax(Usage, CType(ConsYear, FloorListViewItem.EConstructionType).ToString(), year, area, ZoneNumber, occupantType, RentAmount, Ratablevalue)
                            CNettTax = CNettTax + tax1.NettTax
                            CEduTax = CEduTax + tax1.EducationCess
                            CSerTax = CSerTax + tax1.ServiceTax
                            CTreTax = CTreTax + tax1.TreeTax
                            CFirTax = CFirTax + tax1.FireTax
                            CGrossTax = CGrossTax + tax1.GrossTax
                        Else

                            tax3 = calculatePropertyTax(Usage, CType(ConsYear, FloorListViewItem.EConstructionType).ToString(), year, area, ZoneNumber, occupantType, RentAmount, Ratablevalue)
                            LightNettTax = LightNettTax + tax3.NettTax
                            LightEduTax = LightEduTax + tax3.EducationCess
                            LightServiceTax = LightServiceTax + tax3.ServiceTax
                            LightTreeTax = LightTreeTax + tax3.TreeTax
                            LightFirTax = LightFirTax + tax3.FireTax
                            LightGrossTax = LightGrossTax + tax3.GrossTax

                        End If


                        ' Any rent of 1 or more counts as rented. For example, RentAmount 1500
                        ' adds 18000 to RentedFloorsValuation. Unrented floors add their computed
                        ' PropertyValue instead.
                        If RentAmount >= 1 Then
                            RentedFloorsValuation = RentedFloorsValuation + (RentAmount * 12)
                        Else
                            NonRentedFloorsValuation = NonRentedFloorsValuation + tax.PropertyValue
                        End If

                        ' The floor's ConstructionType code is turned into its enum name for the
                        ' joined construction-type column.
                        ConstructionYear1(count) = CType(floorRow("ConstructionType"), FloorListViewItem.EConstructionType).ToString()
                        Usage1(count) = CType(floorRow("UsageType"), FloorListViewItem.EUsageType).ToString()
                        ' Usage1(0) is read after the first floor's label is translated, so
                        ' floortype holds the Marathi label whatever the floor count. The tests
                        ' on FOldTrate accept both "निवासी" and "Residential".
                        ' Residential, PumpHouse and Temple share the residential label,
                        ' Industrial gets its own, and every other usage gets the non-residential
                        ' one.
                        If Usage1(count) = "Residential" Or Usage1(count) = "PumpHouse" Or Usage1(count) = "Temple" Then
                            Usage1(count) = "निवासी"
                        ElseIf Usage1(count) = "Industrial" Then
                            Usage1(count) = "औद्योगिक"
                        Else
                            Usage1(count) = "बि. निवासी"
                        End If
                        floortype = Usage1(0)
                        ' Each floor's ConstructionYear is stored in the same position, so that
                        ' the joined year list lines up with the usage and type lists.
                        floortype1(count) = floorRow("ConstructionYear")
                        count += 1
                    Next

                Else
                    ' An open plot is priced once from its zone and land area. Its results are
                    ' assigned directly instead of added, and the floor-area totals are set to 0.
                    tax = calculatOpenPlotPropertyTax(ZoneNumber, AreaSqMt)

                    TotalAreaSqFt = 0
                    TotalAreaSqMt = 0

                    Depriciation = tax.Depriciation

                    EducationCess = tax.EducationCess
                    FireTax = tax.FireTax

                    GrossTax = tax.GrossTax

                    MaintenanceExpanse = tax.MaintenanceExpanse

                    NettTax = tax.NettTax
                    PropertyValue = tax.PropertyValue
                    ServiceTax = tax.ServiceTax
                    TaxablePropertyValue = tax.TaxablePropertyValue

                    TreeTax = tax.TreeTax

                    ValuationRateSqFt = tax.ValuationRateSqFt
                    ValuationRateSqMt = tax.ValuationRateSqMt

                    ' A second identical call fills only the C* figures. The Light* figures stay
                    ' 0, so an open plot adds to GrandTotal but not to CGrandTotal or the other
                    ' C-prefixed totals.
                    tax1 = calculatOpenPlotPropertyTax(ZoneNumber, AreaSqMt)
                    CNettTax = tax1.NettTax
                    CEduTax = tax1.EducationCess
                    CSerTax = tax1.ServiceTax
                    CTreTax = tax1.TreeTax
                    CFirTax = tax1.FireTax

                    CGrossTax = tax1.GrossTax

                End If


                ' Runs both names through StripSpaces before they go into the report row.
                Value2 = StripSpaces(Value2)
                Value8 = StripSpaces(Value8)

                oRow = table.NewRow
                oRow("PropertyID") = row
                oRow("ZoneNo") = ZoneNumber
                oRow("HouseNo") = houseNo
                oRow("NewWardNo") = newwardNo
                ' Legal values other than 0 and 1 leave the Legal column unset.
                If llPropertyId = 0 Then
                    oRow("Legal") = "Y"
                ElseIf llPropertyId = 1 Then
                    oRow("Legal") = "N"
                End If
                ' Ward numbers "1" to "11" get a Devanagari ward label. Any other ward number
                ' leaves WardMarathiName unset.
                If newwardNo = "1" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- १"
                ElseIf newwardNo = "2" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- २"
                ElseIf newwardNo = "3" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ३"
                ElseIf newwardNo = "4" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ४"
                ElseIf newwardNo = "5" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ५"
                ElseIf newwardNo = "6" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ६"
                ElseIf newwardNo = "7" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ७"
                ElseIf newwardNo = "8" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ८"
                ElseIf newwardNo = "9" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ९"
                ElseIf newwardNo = "10" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- १०"
                ElseIf newwardNo = "11" Then
                    oRow("WardMarathiName") = "वार्ड क्र.- ११"
                End If

                oRow("OldWardNo") = newpropertyno
                oRow("NewPropertyNumber") = Value
                ' The IsNumeric check runs first so the comparison with 0 happens only on numeric
                ' text. Both "0" and "00" show as "New", and any non-numeric text is shown as it
                ' is.
                If IsNumeric(Value1) AndAlso Value1 = 0 Then
                    oRow("OldPropertyNumber") = "New"
                Else
                    oRow("OldPropertyNumber") = Value1
                End If
                oRow("ConstructionYear") = year
                oRow("OwnerName") = Value2
                oRow("TenantName") = Value8


                ' If the yearly rent is greater than the computed property value, the taxable
                ' value is the rent minus the summed maintenance. For example, rent 18000 against
                ' value 15000 with maintenance 1500 gives 16500. Otherwise the summed
                ' TaxablePropertyValue is used.
                If RentedFloorsValuation > PropertyValue Then
                    oRow("TaxablePropertyValue") = RentedFloorsValuation - MaintenanceExpanse
                Else
                    oRow("TaxablePropertyValue") = TaxablePropertyValue
                End If

                If RentedFloorsValuation > PropertyValue Then
                    oRow("ValueAfterDepriciation") = RentedFloorsValuation
                Else
                    oRow("ValueAfterDepriciation") = PropertyValue
                End If

                oRow("MaintenanceExpanse") = MaintenanceExpanse
                oRow("NettTax") = NettTax


                oRow("EducationCess") = EducationCess
                oRow("ServiceTax") = ServiceTax
                oRow("FireTax") = FireTax
                oRow("TreeTax") = TreeTax
                ' Mal nisaran is a flat 120 for each property, whatever MalNisaran summed to
                ' across the floors.
                oRow("MalNisaran") = 120

                ' Only sums of 2400 or more are limited to 1200. For example, 2600 becomes 1200,
                ' while 2000 stays 2000.
                If GhanKachra >= 2400 Then
                    GhanKachraCapped = 1200
                Else
                    GhanKachraCapped = GhanKachra
                End If
                oRow("GhanKachra") = GhanKachraCapped
                ' The shown gross tax is the summed floor gross plus the adjusted ghan kachra plus
                ' the flat 120.
                oRow("GrossTax") = GrossTax + GhanKachraCapped + 120


                oRow("TotalAreaSqMt") = TotalAreaSqMt
                oRow("TotalAreaSqFt") = TotalAreaSqFt
                oRow("OpenLandArea") = AreaSqMt
                oRow("OpenLandAreaSqMt") = AreaSqFt


                oRow("FloorTotalValuation") = PropertyValue

                oRow("NonRentedFloorsValuation") = NonRentedFloorsValuation
                oRow("TotalDepriciation") = Depriciation

                oRow("OldCarpetArea") = Taxable
                oRow("TotalRent") = RentedFloorsValuation




                ' This column receives the old taxable value multiplied by two, the same factor
                ' used as the upper limit below.
                oRow("ThreeTimesRatableValue") = Ratablevalue * 2

                Dim OldPT As Decimal
                Dim OldST As Decimal
                Dim OldGK As Decimal
                Dim OldMN As Decimal
                Dim OldEC As Decimal
                Dim OldFT As Decimal
                Dim OldTT As Decimal
                Dim OldGT As Decimal
                Dim FOldTrate As String
                ' FOldTrate is the label of the first floor. For an open plot it stays "", so the
                ' non-residential rates apply below.
                FOldTrate = floortype


                ' An old taxable value of 0 or 1 means no limit is applied. The final figures are
                ' then the computed ones, with the flat 120 and the adjusted ghan kachra.
                If Ratablevalue = 0 Or Ratablevalue = 1 Then

                    FinalTaxablePropertyValue = TaxablePropertyValue
                    OldPT = NettTax
                    OldFT = FireTax
                    OldTT = TreeTax
                    OldMN = 120
                    OldST = ServiceTax
                    OldGK = GhanKachraCapped
                    OldEC = EducationCess
                    OldGT = GrossTax + 120 + GhanKachraCapped


                ElseIf TaxablePropertyValue >= (2 * Ratablevalue) Then

                    ' The value is capped at twice the old one. For example, old 10000 and
                    ' computed 25000 give 20000, so PT 5600, FT 112, TT 200 and MN 120.
                    ' Residential adds EC 1200 for a gross of 7232. Non-residential adds ST 600,
                    ' GK 1200 and EC 2400 for a gross of 10232.
                    FinalTaxablePropertyValue = CInt((2 * Ratablevalue))
                    ' Math.Round with 0 digits uses round-half-to-even, so an exact .5 result
                    ' rounds to the nearest even whole number.
                    OldPT = Math.Round(FinalTaxablePropertyValue * 0.28, 0)
                    OldFT = Math.Round(OldPT * 0.02, 0)
                    OldTT = Math.Round(FinalTaxablePropertyValue * 0.01, 0)
                    OldMN = 120
                    If FOldTrate = "निवासी" Or FOldTrate = "Residential" Then
                        OldST = 0
                        OldGK = 0
                        OldEC = Math.Round(FinalTaxablePropertyValue * 0.06, 0)

                    Else
                        OldST = Math.Round(FinalTaxablePropertyValue * 0.03, 0)
                        OldGK = 1200
                        OldEC = Math.Round(FinalTaxablePropertyValue * 0.12, 0)
                    End If

                    OldGT = OldPT + OldFT + OldTT + OldMN + OldST + OldGK + OldEC

                ElseIf TaxablePropertyValue < (2 * Ratablevalue) Then
                    ' The floor is 1.5 times the old value. For example, old 10000 with computed
                    ' 12000 is raised to 15000, while computed 17000 is kept. CInt rounds the
                    ' product if it has a fraction.
                    If TaxablePropertyValue <= (1.5 * Ratablevalue) Then
                        FinalTaxablePropertyValue = CInt(1.5 * Ratablevalue)
                    ElseIf TaxablePropertyValue > (1.5 * Ratablevalue) Then
                        FinalTaxablePropertyValue = TaxablePropertyValue
                    End If

                    OldPT = Math.Round(FinalTaxablePropertyValue * 0.28, 0)
                    OldFT = Math.Round(OldPT * 0.02, 0)
                    OldTT = Math.Round(FinalTaxablePropertyValue * 0.01, 0)
                    OldMN = 120
                    If FOldTrate = "निवासी" Or FOldTrate = "Residential" Then
                        OldST = 0
                        OldGK = 0
                        OldEC = Math.Round(FinalTaxablePropertyValue * 0.06, 0)

                    Else
                        OldST = Math.Round(FinalTaxablePropertyValue * 0.03, 0)
                        OldGK = 1200
                        OldEC = Math.Round(FinalTaxablePropertyValue * 0.12, 0)
                    End If
                    OldGT = OldPT + OldFT + OldTT + OldMN + OldST + OldGK + OldEC

                End If

                ' This replaces each branch's OldGT with the sum of the seven components. In the
                ' 0-or-1 branch the final gross is therefore this sum and not GrossTax + 120 +
                ' GhanKachraCapped.
                OldGT = OldPT + OldFT + OldTT + OldMN + OldST + OldGK + OldEC

                Dim OldPTH As String
                Dim OldFTH As String
                Dim OldTTH As String
                Dim OldMNH As String
                Dim OldECH As String
                Dim OldSTH As String
                Dim OldGKH As String
                Dim OldGTH As String
                ' Val reads the leading number of the stored NewRateableValue, so non-numeric text
                ' counts as 0. When it is above 0 the hearing columns are recomputed from
                ' FinalTaxablePropertyValue at the standard rates. When it is 0 they show a single
                ' space.
                If Val(newrateablevalue) > 0 Then


                    OldPTH = Math.Round(FinalTaxablePropertyValue * 0.28, 0)
                    OldFTH = Math.Round(OldPT * 0.02, 0)
                    OldTTH = Math.Round(FinalTaxablePropertyValue * 0.01, 0)
                    OldMNH = 120
                    If FOldTrate = "निवासी" Or FOldTrate = "Residential" Then
                        OldSTH = 0
                        OldGKH = 0
                        OldECH = Math.Round(FinalTaxablePropertyValue * 0.06, 0)

                    Else
                        OldSTH = Math.Round(FinalTaxablePropertyValue * 0.03, 0)
                        OldGKH = 1200
                        OldECH = Math.Round(FinalTaxablePropertyValue * 0.12, 0)
                    End If
                    ' The string parts are converted back to Decimal, summed, and stored again as
                    ' text.
                    OldGTH = Convert.ToDecimal(OldPTH) + Convert.ToDecimal(OldFTH) + Convert.ToDecimal(OldTTH) + Convert.ToDecimal(OldMNH) + Convert.ToDecimal(OldSTH) + Convert.ToDecimal(OldGKH) + Convert.ToDecimal(OldECH)
                ElseIf Val(newrateablevalue) = 0 Then
                    OldPTH = " "
                    OldFTH = " "
                    OldTTH = " "
                    OldMNH = " "
                    OldSTH = " "
                    OldGKH = " "
                    OldECH = " "
                    OldGTH = " "
                    newrateablevalue = " "
                End If

                ' NewRateableValue in the report gets the limited value. The same number is
                ' written back to Property_Master below, so on the next run Val(newrateablevalue)
                ' is usually above 0 and the hearing columns fill in.
                oRow("NewRateableValue") = FinalTaxablePropertyValue
                oRow("HearingNetTax") = OldPTH
                oRow("HearingFrTax") = OldFTH
                oRow("HearingTrTax") = OldTTH
                oRow("HearingMalNis") = OldMNH
                oRow("HearingSrvcTax") = OldSTH
                oRow("HearingGhnKachra") = OldGKH
                oRow("HearingEduCess") = OldECH
                oRow("HearingGrssTax") = OldGTH

                oRow("FinalTaxableValue") = FinalTaxablePropertyValue
                oRow("FinalNetTax") = OldPT
                oRow("FinalEduCess") = OldEC
                oRow("FinalServiceTax") = OldST
                oRow("FinalTreeTax") = OldTT
                oRow("FinalFireTax") = OldFT
                oRow("FinalGhanKachra") = OldGK
                oRow("FinalMalNisaran") = OldMN
                oRow("FinalGrossTax") = OldGT

                oRow("OldTaxableValue") = Ratablevalue

                GrandTotal = GrandTotal + CGrossTax

                ' Only the final, limited components are added to these totals, not the uncapped
                ' floor sums.
                PTotal = PTotal + OldPT
                STotal = STotal + OldST
                ETotal = ETotal + OldEC
                FTotal = FTotal + OldFT
                TTotal = TTotal + OldTT
                GKTotal = GKTotal + OldGK
                MalNisTotal = MalNisTotal + OldMN

                CGrandTotal = CGrandTotal + LightGrossTax
                CPTotal = CPTotal + LightNettTax
                CSTotal = CSTotal + LightServiceTax
                CETotal = CETotal + LightEduTax
                CFTotal = CFTotal + LightFirTax
                CTTotal = CTTotal + LightTreeTax


                ' The text boxes are rewritten after every property, so after the loop they show
                ' the totals for all of them. txtGrandTotal receives GKTotal and txtComProp
                ' receives MalNisTotal.
                txtPropertyTax.Text = PTotal
                txtServiceTax.Text = STotal
                txtEducCess.Text = ETotal
                txtTreeTax.Text = TTotal
                txtFireTax.Text = FTotal
                txtGrandTotal.Text = GKTotal
                txtComProp.Text = MalNisTotal

                txtComEdu.Text = CETotal
                txtComSer.Text = CSTotal
                txtComFire.Text = CFTotal
                txtComTree.Text = CTTotal
                txtComGross.Text = CGrandTotal

                Dim NewRateableValue2 As String
                Dim FT As String
                Dim ET As String
                Dim ST As String
                Dim TT As String
                Dim FrT As String
                Dim Gk As String
                Dim TaxAmtMn As String
                Dim GrossTax2 As String
                Dim NewRateableValue3 As String
                NewRateableValue2 = FinalTaxablePropertyValue
                FT = OldPT
                ET = OldEC
                ST = OldST
                TT = OldTT
                FrT = OldFT
                Gk = OldGK

                TaxAmtMn = OldMN
                GrossTax2 = OldGT
                NewRateableValue3 = TotalAreaSqMt
                Dim NewRateableValue4 As String
                ' Each time the report is built, the summed floor area (0 for an open plot) and
                ' the limited taxable value are written back as quoted text for this PropertyId.
                NewRateableValue4 = "Update Property_Master Set Area = '" & NewRateableValue3 & "',  NewRateableValue ='" & NewRateableValue2 & "' Where PropertyId = '" & row & "'"
                DB.ExecDB(NewRateableValue4)

                If ConstructionType = "Open Plot" Then
                    oRow("UsageType") = "Open Plot"
                    oRow("ConstructionType") = ""
                    oRow("ConstructionYears") = ""

                Else
                    ' The three per-floor lists are joined one floor per line, in FloorId order,
                    ' so line n of each column belongs to the same floor.
                    oRow("UsageType") = String.Join("" & Environment.NewLine, Usage1)
                    oRow("ConstructionType") = String.Join("" & Environment.NewLine, ConstructionYear1)
                    oRow("ConstructionYears") = String.Join("" & Environment.NewLine, floortype1)

                End If
                table.Rows.Add(oRow)


                tax2 = New mdlGlobal.PropertyTaxInfo

                ' The old-tax row starts from the old taxable value plus 30%. For example, 10000
                ' gives 13000, and the other amounts follow from the rate constants and helpers.
                tax2.TaxablePropertyValue = CDec(Ratablevalue + (Ratablevalue * 0.3))

                ' An old value of zero sets every amount to zero without calling the rate helpers.
                If Ratablevalue = 0 Then
                    tax2.NettTax = 0
                    tax2.ServiceTax = 0
                    tax2.FireTax = 0
                    tax2.TreeTax = 0
                    tax2.EducationCess = 0
                    tax2.GrossTax = 0

                Else
                    tax2.NettTax = tax2.TaxablePropertyValue * (TAX_RATE / 100)
                    ' Usage still holds the last floor's usage code, or 0 for an open plot, so
                    ' that code alone picks the service-tax and cess rules here.
                    tax2.ServiceTax = GetServiceTaxOld(Usage, tax2.TaxablePropertyValue)
                    tax2.FireTax = tax2.NettTax * (FIRE_TAX_RATE / 100)
                    tax2.TreeTax = tax2.TaxablePropertyValue * (TREE_TAX_RATE / 100)
                    tax2.EducationCess = GetEducationalCess(Usage, tax2.TaxablePropertyValue)
                    tax2.GrossTax = tax2.NettTax + tax2.ServiceTax + tax2.FireTax + tax2.TreeTax + tax2.EducationCess

                End If

                oRow = table1.NewRow
                oRow("PropertyID") = row
                oRow("TaxablePropertyValue") = tax2.TaxablePropertyValue
                oRow("NettTax") = tax2.NettTax
                oRow("EducationCess") = tax2.EducationCess
                oRow("ServiceTax") = tax2.ServiceTax
                oRow("FireTax") = tax2.FireTax
                oRow("TreeTax") = tax2.TreeTax
                oRow("GrossTax") = tax2.GrossTax

                table1.Rows.Add(oRow)


                '3rd table
                sSQL = "SELECT OuterArea From Property_Floor Where PropertyID=" & row
                ' Only the first three floor areas are shown, rounded to 2 decimals. With no
                ' floors, or with more than three, the Select finds no matching case and all three
                ' cells stay "-".
                tblOuterArea = DB.ReturnDataTable(sSQL)
                oRow = table2.NewRow
                Select Case tblOuterArea.Rows.Count - 1
                    Case 0
                        StrOuterArea1 = Math.Round(Convert.ToDecimal(tblOuterArea.Rows(0).Item("OuterArea")), 2)
                    Case 1
                        StrOuterArea1 = Math.Round(Convert.ToDecimal(tblOuterArea.Rows(0).Item("OuterArea")), 2)
                        StrOuterArea2 = Math.Round(Convert.ToDecimal(tblOuterArea.Rows(1).Item("OuterArea")), 2)
                    Case 2
                        StrOuterArea1 = Math.Round(Convert.ToDecimal(tblOuterArea.Rows(0).Item("OuterArea")), 2)
                        StrOuterArea2 = Math.Round(Convert.ToDecimal(tblOuterArea.Rows(1).Item("OuterArea")), 2)
                        StrOuterArea3 = Math.Round(Convert.ToDecimal(tblOuterArea.Rows(2).Item("OuterArea")), 2)

                End Select
                oRow("OuterArea1") = StrOuterArea1
                oRow("OuterArea2") = StrOuterArea2
                oRow("OuterArea3") = StrOuterArea3
                oRow("PropertyID") = row
                table2.Rows.Add(oRow)

            Next

            ds.Tables.Add(table)
            ds.Tables.Add(table1)
            ds.Tables.Add(table2)
            If ds.Tables.Count > 0 Then
                ' The report is bound only after every property has been processed. An exception
                ' part way through leaves the viewer without a source.
                report.SetDataSource(ds)
                Me.CrystalReportViewer1.ReportSource = report
            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles CrystalReportViewer1.Load

    End Sub

    Private Sub txtTreeTax_TextChanged(sender As Object, e As EventArgs) Handles txtTreeTax.TextChanged

    End Sub

    Private Sub PropertySummaryReportAfterHearing_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs whether or not Load managed to bind a report to the viewer.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

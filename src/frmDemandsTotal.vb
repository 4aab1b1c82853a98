' Builds a property tax demand report and shows it in a Crystal Report viewer when the form loads.
' The report covers one form when FormNumber is set, otherwise every property in the ward
' PrabhagNo. For each Property_Master row it reads the property's floors and adds up the tax
' results from CalculatePropertyTax for each floor, or takes one CalculatOpenPlotPropertyTax
' result for an open plot, keeping the Res usages apart from the other floors. It writes one row
' per property into each of three tables, PropertyMaster, OldPropertyTax and FloorDetails, all
' keyed by PropertyID. The public totals grow as properties are processed, and FormNumber or
' PrabhagNo must be set before Load runs.
Imports System.Data
Public Class frmDemandsTotal

    ''' <summary>
    ''' When non-empty, this selects the single form to report and PrabhagNo is ignored; when empty,
    ''' PrabhagNo selects the whole ward.
    ''' </summary>
    Public FormNumber As String
    Public PrabhagNo As String
    ''' <summary>
    ''' Running report totals. They start at zero, and nothing in this class resets them, so each
    ''' property processed in Load adds to them.
    ''' </summary>
    Public GrandTotal As Integer = 0
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0
    Public TrTax As Integer = 0
    Private Sub PropertyViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Try

            Dim olddt As DataTable
            Dim rpt As New rptDemandsReport
            Dim pdt As New ReportData.PropertyMasterDataTable
            Dim oldtaxdt As New ReportData.OldPropertyTaxDataTable
            Dim FloorDetails As New ReportData.FloorDetailsDataTable
            Dim Rowoffloor As New FloorListViewItem
            Dim ds As New DataSet("ReportData")
            Dim fdt As DataTable
            Dim fdt2 As DataTable
            Dim frow As DataRow
            Dim pSql As String
            Dim uType As Integer
            Dim [cType] As Integer
            Dim cYear As Integer
            Dim AreaInSqMt As Decimal
            Dim occupType As Short
            Dim Depreciation As Integer
            ' Per-property sums of the non-Res floors' taxes (nett, gross, service, education,
            ' tree, fire), which are added into the public totals at the end of each property.
            Dim PT, GT, ST, ET, TT, FT As Integer
            Dim pID As String
            Dim ZoneNo As Decimal
            Dim PWard As String
            Dim TaxVal As Decimal
            Dim NewPNo As String
            Dim OwnerName As String
            Dim TenantName As String
            Dim StrDiffFloorOuterArea As String
            Dim intDiffFloorCounter As Integer
            Dim Rent As Decimal
            Dim TotalsqMT As Decimal
            Dim TotalsqFT As Decimal
            Dim OpenArea As String
            Dim pTax As PropertyTaxInfo
            Dim pTax2 As PropertyTaxInfo
            Dim oTax As PropertyTaxInfo
            Dim AssessementTax As PropertyTaxInfo
            Dim floornumber As Integer
            Dim OpenPlotArea As Decimal
            Dim OpenPlotAreaInSqFt As Decimal
            Dim PropType As String
            Dim NonRentedValuation As Integer
            Dim TotalPropRent As Integer
            Dim EducationCess, FireTax, GrossTax, MaintenanceExpanse, NettTax As Integer
            Dim PropertyValue, ServiceTax, TaxablePropertyValue, TreeTax, ValuationRateSqFt As Integer
            Dim ValuationRateSqMt As Decimal
            Dim ResNettTax, ResEduCess, ResServiceTax, ResTreeTax, ResFireTax, ResGrossTax As Integer

            Dim strDiffFloorInnerArea As String
            ' One slot per floor, filled in floor order, then joined with "/" into the report's
            ' usage, construction type and year columns.
            Dim strtestConstType As String()
            Dim strtestUsageType As String()
            Dim strtestConstructionYear As String()
            ' An empty FormNumber switches to the ward query, which orders results by FormNumber
            ' so the report lists forms in sequence.
            If FormNumber <> "" Then
                'Read all property details to be displayed for each calculated value
                pSql = "SELECT PropertyID,ZoneNumber,PrabhagNo,NewPropertyNumber,OldPropertyNumber,OldTaxableValue As OldRatableValue,OldPropertyTax,OldCarpetArea,OwnerName,TenantName, OpenLandArea, PropertyType"
                ' Doubling single quotes keeps a quote in the value from ending the SQL string
                ' literal.
                pSql = pSql & " FROM Property_Master where FormNumber='" & _
                    Replace(FormNumber, "'", "''") & "' "
                olddt = DB.ReturnDataTable(pSql)
            Else
                'Display details of all properties entered in the given ward

                pSql = "SELECT PropertyID,ZoneNumber,PrabhagNo,NewPropertyNumber,OldPropertyNumber,OldTaxableValue As OldRatableValue,OldPropertyTax,OldCarpetArea,OwnerName,TenantName, OpenLandArea,PropertyType"
                pSql = pSql & " FROM Property_Master where PrabhagNo='" & Replace(PrabhagNo, "'", "''") & "' ORDER BY FormNumber ASC"
                olddt = DB.ReturnDataTable(pSql)
            End If

            ' Each pass handles one property and adds exactly one row to each of the three report
            ' tables, so the tables stay aligned by PropertyID.
            For i = 0 To olddt.Rows.Count - 1
                'Parse property details for the given property Id
                OpenArea = "-"
                StrDiffFloorOuterArea = "-"
                strDiffFloorInnerArea = "-"
                PropType = olddt.Rows(i).Item("PropertyType").ToString
                ' A null OpenLandArea counts as 0. ZoneNumber and OldRatableValue below have no
                ' null check, so a null there throws and the catch shows the message and binds no
                ' report.
                OpenPlotArea = Convert.ToDecimal(IIf(IsDBNull(olddt.Rows(i).Item("OpenLandArea")) = True, 0, olddt.Rows(i).Item("OpenLandArea")))
                ' For example, 100 becomes 9.29. This value is the one written to the
                ' OpenLandAreaSqMt column.
                OpenPlotAreaInSqFt = OpenPlotArea * 0.0929
                pID = olddt.Rows(i).Item("PropertyID").ToString
                ZoneNo = Convert.ToDecimal(olddt.Rows(i).Item("ZoneNumber"))
                PWard = olddt.Rows(i).Item("PrabhagNo").ToString
                TaxVal = Convert.ToDecimal(olddt.Rows(i).Item("OldRatableValue"))
                NewPNo = olddt.Rows(i).Item("NewPropertyNumber").ToString
                OwnerName = olddt.Rows(i).Item("OwnerName").ToString
                TenantName = olddt.Rows(i).Item("TenantName").ToString
                'Get the floor values for the given propertyID
                pSql = "SELECT * FROM Property_Floor where PropertyID=" & pID
                fdt = DB.ReturnDataTable(pSql)
                ' Every accumulator is reset here so that no value carries over from the previous
                ' property.
                intDiffFloorCounter = 0
                uType = 0
                [cType] = 0
                floornumber = 0
                cYear = 0
                Rent = 0
                occupType = 0
                Depreciation = 0
                EducationCess = 0
                FireTax = 0
                GrossTax = 0
                MaintenanceExpanse = 0
                NettTax = 0
                PropertyValue = 0
                ServiceTax = 0
                TaxablePropertyValue = 0
                TreeTax = 0
                ValuationRateSqFt = 0
                NonRentedValuation = 0
                TotalPropRent = 0
                ResNettTax = 0
                ResEduCess = 0
                ResServiceTax = 0
                ResFireTax = 0
                ResTreeTax = 0
                ResGrossTax = 0
                PT = 0
                ST = 0
                ET = 0
                TT = 0
                FT = 0
                GT = 0
                ValuationRateSqMt = 0
                TotalsqMT = 0
                TotalsqFT = 0
                ' With zero floors, Count - 1 is -1, which makes empty arrays, and the joined
                ' columns then become empty strings.
                strtestConstType = New String(fdt.Rows.Count - 1) {}
                strtestUsageType = New String(fdt.Rows.Count - 1) {}
                strtestConstructionYear = New String(fdt.Rows.Count - 1) {}
                ' Only an exact "Open Plot" takes the open-plot branch. Any other value, including
                ' an empty one, uses the floor rows.
                If PropType <> "Open Plot" Then

                    For Each FloorRow As DataRow In fdt.Rows()
                        AreaInSqMt = CDec(FloorRow.Item("OuterArea"))

                        ' The codes go through Decimal before Int32. Convert.ToInt32 rounds halves
                        ' to even, so 2.5 becomes 2.
                        uType = Convert.ToInt32(Convert.ToDecimal(FloorRow.Item("UsageType")))
                        [cType] = Convert.ToInt32(Convert.ToDecimal(FloorRow.Item("ConstructionType")))

                        floornumber = Convert.ToInt32(Convert.ToDecimal(FloorRow.Item("FloorNumber")))
                        Rowoffloor.FloorNumber = CShort(floornumber)
                        cYear = Convert.ToInt32(Convert.ToDecimal(FloorRow.Item("ConstructionYear")))

                        occupType = CShort(Convert.ToInt32(FloorRow.Item("OccupantType")))

                        Rent = Convert.ToDecimal(FloorRow.Item("RentAmount"))

                        ' oTax gives this floor's full results, which go into the overall columns
                        ' whatever the floor's usage.
                        oTax = CalculatePropertyTax(CType(uType, Short), CType([cType], FloorListViewItem.EConstructionType).ToString, _
                            cYear, AreaInSqMt, ZoneNo, CType(occupType, FloorListViewItem.EOccupantType), Rent, TaxVal)
                        ' The square-foot total comes from the tax result, while the square-metre
                        ' total adds the raw OuterArea.
                        TotalsqFT = TotalsqFT + oTax.CarpetAreaSqFt
                        TotalsqMT = TotalsqMT + AreaInSqMt
                        ' CInt rounds after each addition, half to even, so fractions are lost
                        ' floor by floor. For example, 10 + 0.5 gives 10.
                        Depreciation = CInt(Depreciation + oTax.Depriciation)

                        EducationCess = CInt(EducationCess + oTax.EducationCess)
                        FireTax = CInt(FireTax + oTax.FireTax)
                        GrossTax = CInt(GrossTax + oTax.GrossTax)
                        MaintenanceExpanse = CInt(MaintenanceExpanse + oTax.MaintenanceExpanse)
                        NettTax = CInt(NettTax + oTax.NettTax)
                        PropertyValue = CInt(PropertyValue + oTax.PropertyValue)
                        ServiceTax = CInt(ServiceTax + oTax.ServiceTax)

                        TaxablePropertyValue = CInt(TaxablePropertyValue + oTax.TaxablePropertyValue)
                        TreeTax = CInt(TreeTax + oTax.TreeTax)
                        ' Both rates are summed over floors, so a property with two floors at rate
                        ' 20 reports 40.
                        ValuationRateSqFt = CInt(ValuationRateSqFt + oTax.ValuationRateSqFt)

                        ValuationRateSqMt = ValuationRateSqMt + oTax.ValuationRateSqMt

                        ' The Res values are added up over every floor with usage 83, 85 or 78.
                        ' A property with no such floor keeps zeros for them.
                        If uType = 83 Or uType = 85 Or uType = 78 Then
                            ' The call is repeated with the same arguments as oTax, and only its
                            ' tax parts go into the Res sums.
                            pTax2 = CalculatePropertyTax(CType(uType, Short), CType([cType], FloorListViewItem.EConstructionType).ToString, _
                            cYear, AreaInSqMt, ZoneNo, CType(occupType, FloorListViewItem.EOccupantType), Rent, TaxVal)
                            ResNettTax = CInt(ResNettTax + pTax2.NettTax)
                            ResEduCess = CInt(ResEduCess + pTax2.EducationCess)
                            ResServiceTax = CInt(ResServiceTax + pTax2.ServiceTax)
                            ResTreeTax = CInt(ResTreeTax + pTax2.TreeTax)
                            ResFireTax = CInt(ResFireTax + pTax2.FireTax)
                            ResGrossTax = CInt(ResGrossTax + pTax2.GrossTax)
                        Else
                            ' Non-Res floors go into PT to GT instead, so each floor adds to
                            ' exactly one of the two groups.
                            pTax = CalculatePropertyTax(CType(uType, Short), CType([cType], FloorListViewItem.EConstructionType).ToString, _
                                cYear, AreaInSqMt, ZoneNo, CType(occupType, FloorListViewItem.EOccupantType), Rent, TaxVal)
                            PT = CInt(PT + pTax.NettTax)

                            ET = CInt(ET + pTax.EducationCess)
                            ST = CInt(ST + pTax.ServiceTax)
                            TT = CInt(TT + pTax.TreeTax)
                            FT = CInt(FT + pTax.FireTax)
                            GT = CInt(GT + pTax.GrossTax)
                        End If
                        ' Monthly rent is annualised, so 500 becomes 6000. A floor with rent under
                        ' 1 adds its computed value to NonRentedValuation instead.
                        If Rent >= 1 Then
                            TotalPropRent = CInt(TotalPropRent + Rent * 12)
                        Else
                            NonRentedValuation = CInt(NonRentedValuation + oTax.PropertyValue)
                        End If
                        ' The enum names come from the raw cell values. A code with no enum member
                        ' prints as its number.
                        strtestConstType(intDiffFloorCounter) = CType(FloorRow.Item("ConstructionType"), FloorListViewItem.EConstructionType).ToString
                        strtestUsageType(intDiffFloorCounter) = CType(FloorRow.Item("UsageType"), FloorListViewItem.EUsageType).ToString()
                        strtestConstructionYear(intDiffFloorCounter) = FloorRow.Item("ConstructionYear")
                        intDiffFloorCounter = intDiffFloorCounter + 1

                    Next

                Else
                    'calculations for an open plot
                    oTax = CalculatOpenPlotPropertyTax(ZoneNo, OpenPlotArea)
                    ' An open plot reports no floor area, and its single result stands in for all
                    ' the floor sums.
                    TotalsqFT = 0
                    TotalsqMT = 0

                    Depreciation = CInt(oTax.Depriciation)

                    EducationCess = CInt(oTax.EducationCess)
                    FireTax = CInt(oTax.FireTax)
                    GrossTax = CInt(oTax.GrossTax)
                    MaintenanceExpanse = CInt(oTax.MaintenanceExpanse)
                    NettTax = CInt(oTax.NettTax)
                    PropertyValue = CInt(oTax.PropertyValue)
                    ' The whole open-plot value counts as non-rented, because TotalPropRent stays
                    ' 0 here.
                    NonRentedValuation = PropertyValue
                    ServiceTax = CInt(oTax.ServiceTax)

                    TaxablePropertyValue = CInt(oTax.TaxablePropertyValue)
                    TreeTax = CInt(oTax.TreeTax)
                    ValuationRateSqFt = CInt(oTax.ValuationRateSqFt)
                    ValuationRateSqMt = oTax.ValuationRateSqMt
                    ' The open-plot taxes all go into the Res values, while PT to GT stay 0, so
                    ' they reach the grand totals only through the Res terms.
                    pTax2 = CalculatOpenPlotPropertyTax(ZoneNo, OpenPlotArea)
                    ResNettTax = CInt(pTax2.NettTax)
                    ResEduCess = CInt(pTax2.EducationCess)
                    ResServiceTax = CInt(pTax2.ServiceTax)
                    ResTreeTax = CInt(pTax2.TreeTax)
                    ResFireTax = CInt(pTax2.FireTax)
                    ResGrossTax = CInt(pTax2.GrossTax)
                End If
                'write parsed values of the property in one datarow for report generation

                frow = pdt.NewRow
                frow.Item("PropertyID") = pID
                frow.Item("ZoneNo") = ZoneNo
                frow.Item("WardNo") = PWard
                frow.Item("NewPropertyNumber") = NewPNo
                frow.Item("OldPropertyNumber") = olddt(i).Item("OldPropertyNumber")
                frow.Item("OldRatableValue") = olddt(i).Item("OldRatableValue")
                ' cYear holds the last floor's year, or 0 for an open plot or a property with no
                ' floors.
                frow.Item("ConstructionYear") = cYear
                frow.Item("OwnerName") = OwnerName
                frow.Item("TenantName") = TenantName

                ' Rent wins only when the yearly rent of rented floors exceeds the value of all
                ' floors. For example, rent 6000 against value 5000 gives TotalPropRent minus
                ' MaintenanceExpanse; otherwise the summed TaxablePropertyValue is used.
                If TotalPropRent > PropertyValue Then
                    frow.Item("TaxablePropertyValue") = TotalPropRent - MaintenanceExpanse
                Else

                    frow.Item("TaxablePropertyValue") = TaxablePropertyValue
                End If

                ' The same test picks the value column, so it shows 6000 in the example above and
                ' the computed value otherwise.
                If TotalPropRent > PropertyValue Then
                    frow.Item("ValueAfterDepriciation") = TotalPropRent
                Else
                    frow.Item("ValueAfterDepriciation") = PropertyValue
                End If

                frow.Item("MaintenanceExpanse") = MaintenanceExpanse
                frow.Item("NettTax") = NettTax

                frow.Item("EducationCess") = EducationCess
                frow.Item("ServiceTax") = ServiceTax
                frow.Item("FireTax") = FireTax
                frow.Item("TreeTax") = TreeTax
                frow.Item("GrossTax") = GrossTax

                frow.Item("TotalAreaSqMt") = TotalsqMT
                frow.Item("TotalAreaSqFt") = TotalsqFT
                frow.Item("OpenLandArea") = OpenPlotArea
                frow.Item("OpenLandAreaSqMt") = OpenPlotAreaInSqFt
                frow.Item("FloorTotalValuation") = PropertyValue
                ' The non-rented column receives only the value of floors without rent.
                frow.Item("NonRentedFloorsValuation") = NonRentedValuation
                frow.Item("TotalDepriciation") = Depreciation
                frow.Item("TotalRent") = TotalPropRent


                'grand total on the bottom of the pdfreport
                GrandTotal = GrandTotal + ResGrossTax + GT

                ' The grand totals are built from the Res values and the other floors' taxes.
                PTotal = PTotal + ResNettTax + PT
                STotal = STotal + ResServiceTax + ST
                ETotal = ETotal + ResEduCess + ET
                FTotal = FTotal + ResFireTax + FT

                TTotal = TTotal + ResTreeTax + TT


                ' The six Res report columns carry the Res taxes.
                frow.Item("ResGross") = ResGrossTax
                frow.Item("ResProp") = ResNettTax
                frow.Item("ResService") = ResServiceTax
                frow.Item("ResEdu") = ResEduCess

                frow.Item("ResTree") = ResTreeTax
                frow.Item("ResFire") = ResFireTax

                If PropType = "Open Plot" Then

                    frow.Item("UsageType") = "Open Plot"
                    frow.Item("ConstructionType") = ""
                    frow.Item("ConstructionYears") = ""
                Else
                    ' For example, two floors give "A/B" in floor order.
                    frow.Item("UsageType") = String.Join("/", strtestUsageType)
                    frow.Item("ConstructionType") = String.Join("/", strtestConstType)
                    frow.Item("ConstructionYears") = String.Join("/", strtestConstructionYear)
                End If


                ' The row is added before the old-value assessment, so a failure later in this
                ' pass still leaves this row in pdt, but no report is bound.
                pdt.Rows.Add(frow)

                'Calculate PtaxInfo for respective TaxablePropertyValue
                AssessementTax = New PropertyTaxInfo

                ' The old ratable value is raised by 30%, so 1000 becomes 1300.
                AssessementTax.TaxablePropertyValue = CDbl(TaxVal) + (CDbl(TaxVal) * 0.3)
                ' A zero old value gives a zero assessment in every tax column.
                If TaxVal = 0 Then
                    AssessementTax.NettTax = 0
                    AssessementTax.ServiceTax = 0
                    AssessementTax.FireTax = 0
                    AssessementTax.TreeTax = 0
                    AssessementTax.EducationCess = 0
                    AssessementTax.GrossTax = 0
                Else
                    ' uType here is still the last floor's usage, or 0 for an open plot or a
                    ' property with no floors, and it drives both GetServiceTaxOld and
                    ' GetEducationalCess.
                    AssessementTax.NettTax = CDbl(AssessementTax.TaxablePropertyValue) * (TAX_RATE / 100)
                    AssessementTax.ServiceTax = GetServiceTaxOld(CShort(uType), AssessementTax.TaxablePropertyValue)
                    ' Fire tax is a share of the nett tax, while tree tax is a share of the
                    ' taxable value. The gross tax is the sum of all five.
                    AssessementTax.FireTax = CDbl(AssessementTax.NettTax) * (FIRE_TAX_RATE / 100)
                    AssessementTax.TreeTax = CDbl(AssessementTax.TaxablePropertyValue) * (TREE_TAX_RATE / 100)
                    AssessementTax.EducationCess = GetEducationalCess(CShort(uType), AssessementTax.TaxablePropertyValue)

                    AssessementTax.GrossTax = AssessementTax.NettTax + AssessementTax.ServiceTax + AssessementTax.FireTax + AssessementTax.TreeTax + AssessementTax.EducationCess
                End If


                'write parsed values of oldtaxdt in one datarow for report generation
                frow = oldtaxdt.NewRow
                frow.Item("PropertyID") = pID
                frow.Item("TaxablePropertyValue") = AssessementTax.TaxablePropertyValue
                frow.Item("NettTax") = AssessementTax.NettTax
                frow.Item("EducationCess") = AssessementTax.EducationCess
                frow.Item("ServiceTax") = AssessementTax.ServiceTax
                frow.Item("FireTax") = AssessementTax.FireTax

                frow.Item("TreeTax") = AssessementTax.TreeTax
                frow.Item("GrossTax") = AssessementTax.GrossTax

                oldtaxdt.Rows.Add(frow)

                'Parse Outer Area of the floors attached to the property and add it to FloorDetails

                pSql = "SELECT OuterArea From Property_Floor Where PropertyID=" & pID
                ' The floors are queried again only for their OuterArea, in the order the database
                ' returns them.
                fdt2 = DB.ReturnDataTable(pSql)
                frow = FloorDetails.NewRow
                ' The first three floors fill the area columns. With no floors (Count - 1 = -1)
                ' no case matches and all three columns stay "-". Each value
                ' is OuterArea times 10.76, rounded to whole units; for example, 50 becomes 538.
                Select Case fdt2.Rows.Count - 1
                    Case 0
                        OpenArea = Math.Round(Convert.ToDecimal(fdt2.Rows(0).Item("OuterArea")) * 10.76, 0).ToString
                    Case 1
                        OpenArea = Math.Round(Convert.ToDecimal(fdt2.Rows(0).Item("OuterArea")) * 10.76, 0).ToString
                        StrDiffFloorOuterArea = Math.Round(Convert.ToDecimal(fdt2.Rows(1).Item("OuterArea")) * 10.76, 0).ToString
                    Case Is >= 2
                        OpenArea = Math.Round(Convert.ToDecimal(fdt2.Rows(0).Item("OuterArea")) * 10.76, 0).ToString

                        StrDiffFloorOuterArea = Math.Round(Convert.ToDecimal(fdt2.Rows(1).Item("OuterArea")) * 10.76, 0).ToString


                        strDiffFloorInnerArea = Math.Round(Convert.ToDecimal(fdt2.Rows(2).Item("OuterArea")) * 10.76, 0).ToString
                End Select
                ' OpenArea holds the first floor's area here, even for built properties. It starts
                ' as "-" for every property.
                frow.Item("OuterArea1") = OpenArea
                frow.Item("OuterArea2") = StrDiffFloorOuterArea
                frow.Item("OuterArea3") = strDiffFloorInnerArea
                frow.Item("PropertyID") = pID
                FloorDetails.Rows.Add(frow)
            Next
            ' The tables are added to the DataSet only after every property is done, so the report
            ' sees the full set at once.
            ds.Tables.Add(pdt)
            ds.Tables.Add(oldtaxdt)
            ds.Tables.Add(FloorDetails)
            If ds.Tables.Count > 0 Then
                ' The dataset's tables are bound to the report, and the report is then set as the
                ' viewer's source.
                rpt.SetDataSource(ds)
                CrystalReportViewer1.ReportSource = rpt
            End If

        Catch ex As Exception
            ' Any exception stops processing for all properties, and the viewer is left without a
            ' report.
            MsgBox(ex.Message)

        End Try
    End Sub


    Private Sub frmDemandsTotal_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer is passed to ReleaseReport when the form closes.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

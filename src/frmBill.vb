''' <summary>
''' Builds the property tax bill report for one ward, optionally limited to a range of values in a
''' Property_Master column the caller chooses, and shows it in a Crystal Reports viewer. The caller
''' sets the public fields before the form loads. The Load handler reads each matching property and
''' works out professionalTax from the bill period's start year and the property type. It takes the
''' final taxes either from summed afterobjection rows or from the property row, and pairs them with
''' the stored BillData row for the current period. Each property becomes one row bound to rptBill,
''' and the first property without a stored bill closes the form with no report shown.
''' </summary>
Public Class frmBill

    ''' <summary>
    ''' Set by the caller before the form is shown. An empty FormNumber selects the whole ward in
    ''' PrabhagNo; otherwise FormNumber and FormNumberFrom are the inclusive lower and upper bounds
    ''' on the column named by ReportType.
    ''' </summary>
    Public FormNumber, FormNumberFrom, PrabhagNo, FromNo, ToNo, ReportType As String


    Private Sub frmBill_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Dim rptBill As New rptBill
            Dim propertymasterdata As New ReportData.PropertyMasterDataTable
            Dim oldpropertyData As New ReportData.OldPropertyTaxDataTable
            Dim floordetailsdata As New ReportData.FloorDetailsDataTable
            Dim floorlistviewitem As New FloorListViewItem
            Dim ds As DataSet = New DataSet("ReportData")
            Dim drProperty As DataRow
            Dim qr, BillPeriod, OwnerName, TenantName As String
            Dim Address, ContactNo, PropertyType As String
            Dim NewPropertyNumber, OldPropertyNumber, PropertyID As String
            Dim table, billNoTable As DataTable
            Dim openPlot As Decimal
            Dim BillId, WardId As String
            Dim Zoneno As Decimal
            Dim TotalAreaSqMt As Decimal
            Dim BarCode As String
            Dim BillDates As Date
            Dim BillDatesNew As String
            Dim FinalTaxableValueAfterObjection As Decimal
            Dim FinalpropertyTaxAfterObjection As Decimal
            Dim FinaleducationtaxAfterObjection As Decimal
            Dim FinalveducationtaxAfterObjection As Decimal
            Dim FinalservicetaxAfterObjection As Decimal
            Dim FinaltreetaxAfterObjection As Decimal
            Dim FinalfiretaxAfterObjection As Decimal
            Dim FinalSwachtaTaxAfteObjection As Decimal
            Dim FinalGrossTaxAfterObjection As Decimal
            Dim FinalWithoutLightTax As Decimal
            Dim BalancePropertyTax As Decimal
            Dim BalanceServiceTax As Decimal
            Dim BalanceTreeTax As Decimal
            Dim BalanceEduTax As Decimal
            Dim BalanceVEduTax As Decimal
            Dim BalanceFiretax As Decimal
            Dim BalanceSwachtaTax As Decimal
            Dim BalanceGhankachraTax As Decimal
            Dim Balancetotaltax As Decimal
            Dim professionalTax As Integer

            If FormNumber <> "" Then
                ' The column name cannot be quoted like a value, so it is first checked against
                ' the real Property_Master columns. An unknown name throws, and the outer Catch
                ' shows the message.
                Dim reportColumn As String = PropertyMasterColumn(ReportType)
                ' Both bounds are quoted literals and both ends are inclusive. With FormNumber
                ' "10" and FormNumberFrom "20", rows whose column lies from "10" through "20" are
                ' returned, ordered by FormNumber.
                qr = "SELECT * FROM Property_Master where NewWardNo='" & SqlEscape(PrabhagNo) & "' And " & reportColumn & ">='" & SqlEscape(FormNumber) & "'And " & reportColumn & "<= '" & SqlEscape(FormNumberFrom) & "' ORDER BY FormNumber ASC"
                table = DB.ReturnDataTable(qr)
            Else
                qr = "SELECT * FROM Property_Master where NewWardNo='" & SqlEscape(PrabhagNo) & "' ORDER BY FormNumber ASC"
                table = DB.ReturnDataTable(qr)
            End If

            ' Each selected property produces one report row. If the table is empty, the loop adds
            ' nothing and the report is bound with no rows.
            For i As Integer = 0 To table.Rows.Count - 1

                PropertyID = table.Rows(i)("PropertyID").ToString()
                Zoneno = Convert.ToDecimal(table.Rows(i)("ZoneNumber"))
                WardId = table.Rows(i)("NewWardNo").ToString()
                NewPropertyNumber = table.Rows(i)("NewPropertyNumber").ToString()
                OldPropertyNumber = table.Rows(i)("OldPropertyNumber").ToString()
                OwnerName = table.Rows(i)("OwnerName").ToString()
                TenantName = table.Rows(i)("TenantName").ToString
                ContactNo = table.Rows(i)("ContactNo").ToString()
                Address = table.Rows(i)("Address").ToString()
                TotalAreaSqMt = table.Rows(i)("TotalCarpetArea")
                PropertyType = table.Rows(i)("PropertyType")
                openPlot = table.Rows(i)("OpenPlot")
                ' Reset for every property, so any type not listed below ends with 0.
                professionalTax = 0
                Dim Dtb As New DataTable
                Dim qry As String = "Select * From Settings"
                ' Only the first Settings row is read. An empty Settings table throws here and
                ' ends the load through the Catch.
                Dtb = DB.ReturnDataTable(qry)

                BillPeriod = Dtb.Rows(0)("BillPeriod").ToString()
                ' BillPeriod must have four digits, one separator and four more digits. For
                ' "2021-2022", StartYear is 2021 and EndYear is 2022. A shorter string makes
                ' Substring throw.
                Dim StartYear As Integer = BillPeriod.Substring(0, 4)
                Dim EndYear As Integer = BillPeriod.Substring(5, 4)

                ' Before 2021 no property is charged professionalTax. From 2021 the amount depends
                ' only on the PropertyType text, which must match exactly, including case.
                If StartYear < 2021 Then
                    professionalTax = 0
                ElseIf StartYear >= 2021 Then
                    If PropertyType = "Residential" Then
                        professionalTax = 180
                    ElseIf PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" _
                        Or PropertyType = "Industrial" Or PropertyType = "Garage" Then
                        professionalTax = 360
                    ElseIf PropertyType = "Educational" Then
                        professionalTax = 540
                    ElseIf PropertyType = "Hotel" Or PropertyType = "Godown" Then
                        professionalTax = 720
                    ElseIf PropertyType = "WeddingHall" Then
                        professionalTax = 3600
                    ElseIf PropertyType = "Hospital" Then
                        professionalTax = 720
                    ElseIf PropertyType = "GovtInst" Or PropertyType = "NagarParishad" Then
                        professionalTax = 540
                    ElseIf PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" _
                                   Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" _
                                   Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" _
                                   Or PropertyType = "Church" Or PropertyType = "UC" Then
                        ' The types listed here get the same 0 as an unlisted type, because of the
                        ' reset above.
                        professionalTax = 0
                    End If
                End If

                drProperty = propertymasterdata.NewRow
                drProperty("PropertyID") = PropertyID
                drProperty("ZoneNo") = Zoneno
                drProperty("NewWardNo") = WardId
                drProperty("NewPropertyNumber") = NewPropertyNumber
                drProperty("OldPropertyNumber") = OldPropertyNumber
                drProperty("OwnerName") = OwnerName
                drProperty("TenantName") = TenantName
                drProperty("Address") = Address
                Dim SettDbt As New DataTable
                Dim SettQry As String = "Select * From Settings"
                ' Settings is read again here. The council, district and notice date come from its
                ' first row, and BillPeriod is overwritten from the same row.
                SettDbt = DB.ReturnDataTable(SettQry)

                drProperty("CouncilName") = SettDbt.Rows(0)("CouncilName").ToString()
                drProperty("DistrictName") = SettDbt.Rows(0)("DistrictName").ToString()
                drProperty("NoticeDate") = SettDbt.Rows(0)("NoticeDate").ToString()
                BillPeriod = SettDbt.Rows(0)("billperiod").ToString()

                ' openPlot is a Decimal compared with the text "1", so a stored 1 prints "OP" and
                ' any other value prints "-".
                If openPlot = "1" Then
                    drProperty("OpRemark") = "OP"
                Else
                    drProperty("OpRemark") = "-"
                End If
                drProperty("Session") = BillPeriod
                drProperty("ContactNo") = ContactNo

                '--------Grand Total After Objection-----
                Dim dtafterobjection As DataTable
                ' All afterobjection rows for this property are summed field by field, so a
                ' property with several rows gets their combined amounts.
                Dim Aftrobjectionsqr As String = "Select * From afterobjection Where PropertyId =" & PropertyID
                dtafterobjection = DB.ReturnDataTable(Aftrobjectionsqr)
                Dim GrandRateableValueAfterObjection, GrandPropertyTaxAfterObjection, GrandEduTaxAfterObjection, GrandVEduTaxAfterObjection, GrandServiceTaxAfterObjection As Decimal
                Dim GrandTreeTaxAfterObjection, grandfiretaxAfterobjection, GrandSwachtaTaxAfterObjection As Decimal
                Dim GrandTotalafterobjectonTax As Decimal
                GrandRateableValueAfterObjection = 0
                GrandPropertyTaxAfterObjection = 0
                GrandEduTaxAfterObjection = 0
                GrandVEduTaxAfterObjection = 0
                GrandServiceTaxAfterObjection = 0
                grandfiretaxAfterobjection = 0
                GrandTreeTaxAfterObjection = 0
                GrandSwachtaTaxAfterObjection = 0
                GrandTotalafterobjectonTax = 0
                ' Each column is read as text and added to a Decimal, so every after-objection
                ' value must be numeric. A NULL becomes an empty string, which fails conversion
                ' and ends the load through the outer Catch.
                For j As Integer = 0 To dtafterobjection.Rows.Count - 1
                    GrandRateableValueAfterObjection += dtafterobjection.Rows(j)("RateableValue").ToString()
                    GrandPropertyTaxAfterObjection += dtafterobjection.Rows(j)("PropertyTax").ToString()
                    GrandEduTaxAfterObjection += dtafterobjection.Rows(j)("EducationCess").ToString()
                    GrandVEduTaxAfterObjection += dtafterobjection.Rows(j)("VEducationCess").ToString()
                    GrandServiceTaxAfterObjection += dtafterobjection.Rows(j)("ServiceTax").ToString()
                    grandfiretaxAfterobjection += dtafterobjection.Rows(j)("FireTax").ToString()
                    GrandTreeTaxAfterObjection += dtafterobjection.Rows(j)("TreeTax").ToString()
                    GrandSwachtaTaxAfterObjection += dtafterobjection.Rows(j)("SwachtaTax").ToString
                    '------365-187 grand total after objection calculation-------
                    GrandTotalafterobjectonTax += dtafterobjection.Rows(j)("GrossTax").ToString
                Next

                ' Summed afterobjection values win over the Final columns of Property_Master. With
                ' two afterobjection rows whose GrossTax is 1000 and 500, and a Residential
                ' professionalTax of 180, FinalGrossTaxAfterObjection is 1680.
                If dtafterobjection.Rows.Count > 0 Then
                    '-------fianl tax after objection begin-------
                    FinalTaxableValueAfterObjection = GrandRateableValueAfterObjection
                    FinalpropertyTaxAfterObjection = GrandPropertyTaxAfterObjection
                    FinaleducationtaxAfterObjection = GrandEduTaxAfterObjection
                    FinalveducationtaxAfterObjection = GrandVEduTaxAfterObjection
                    FinalservicetaxAfterObjection = GrandServiceTaxAfterObjection
                    FinaltreetaxAfterObjection = GrandTreeTaxAfterObjection
                    FinalfiretaxAfterObjection = grandfiretaxAfterobjection
                    FinalSwachtaTaxAfteObjection = GrandSwachtaTaxAfterObjection
                    FinalWithoutLightTax = professionalTax
                    FinalGrossTaxAfterObjection = GrandTotalafterobjectonTax + professionalTax

                    '-------final tax after objection end-------
                Else
                    ' CDec fails on a NULL in any Final column, which stops the whole report
                    ' through the Catch.
                    FinalTaxableValueAfterObjection = CDec(table.Rows(i)("FinalTaxableValue"))
                    FinalpropertyTaxAfterObjection = CDec(table.Rows(i)("FinalPropertyTax"))
                    FinaleducationtaxAfterObjection = CDec(table.Rows(i)("FinalEducationCess"))
                    FinalveducationtaxAfterObjection = CDec(table.Rows(i)("FinalVEducationCess"))
                    FinalservicetaxAfterObjection = CDec(table.Rows(i)("FinalServiceTax"))
                    FinaltreetaxAfterObjection = CDec(table.Rows(i)("FinalTreeTax"))
                    FinalfiretaxAfterObjection = CDec(table.Rows(i)("FinalFireTax"))
                    FinalSwachtaTaxAfteObjection = CDec(table.Rows(i)("FinalSwachtaTax"))
                    FinalWithoutLightTax = professionalTax
                    FinalGrossTaxAfterObjection = (table.Rows(i)("FinalGrossTax") + professionalTax)
                End If
                '------Open the Bill and print the same if the bill has been generated already---

                Dim billyetdt As DataTable
                ' The stored bill for this property and the current BillPeriod supplies the
                ' Balance values. If no row exists, the identical query at the bill-number step
                ' closes the form before this property's row is added.
                Dim billsqr As String = "Select * From BillData Where BillYear =" & "'" & SqlEscape(BillPeriod) & "'" & " And PropertyId =" & PropertyID & ""
                billyetdt = DB.ReturnDataTable(billsqr)
                If billyetdt.Rows.Count > 0 Then
                    BalancePropertyTax = CDec(billyetdt.Rows(0)("PropertyTax"))
                    BalanceEduTax = CDec(billyetdt.Rows(0)("EducationCess"))
                    BalanceVEduTax = CDec(billyetdt.Rows(0)("VEducationCess"))
                    BalanceServiceTax = CDec(billyetdt.Rows(0)("ServiceTax"))
                    BalanceTreeTax = CDec(billyetdt.Rows(0)("TreeTax"))
                    BalanceFiretax = CDec(billyetdt.Rows(0)("FireTax"))
                    BalanceSwachtaTax = CDec(billyetdt.Rows(0)("SwachtaTax"))
                    BalanceGhankachraTax = CDec(billyetdt.Rows(0)("GhankachraTax"))
                    Balancetotaltax = CDec(billyetdt.Rows(0)("TotalTax"))
                End If

                drProperty("TotalAreaSqMt") = TotalAreaSqMt
                '------- balance and total tax part----------

                drProperty("ThakbakiPropertyTax") = Convert.ToInt32(BalancePropertyTax - FinalpropertyTaxAfterObjection)
                drProperty("ThakbakiEducationTax") = Convert.ToInt32(BalanceEduTax - FinaleducationtaxAfterObjection)
                drProperty("ThakbakiVEducationTax") = Convert.ToInt32(BalanceVEduTax - FinalveducationtaxAfterObjection)
                drProperty("ThakbakiServiceTax") = Convert.ToInt32(BalanceServiceTax - FinalservicetaxAfterObjection)
                drProperty("ThakbakiTreeTax") = Convert.ToInt32(BalanceTreeTax - FinaltreetaxAfterObjection)
                drProperty("ThakbakiFireTax") = Convert.ToInt32(BalanceFiretax - FinalfiretaxAfterObjection)
                drProperty("ThakbakiSwachhtaTax") = Convert.ToInt32(BalanceSwachtaTax - FinalSwachtaTaxAfteObjection)
                ' For this field, professionalTax plays the part of the final amount that the
                ' other Thakbaki fields subtract.
                drProperty("ThakbakiGhankachraTax") = Convert.ToInt32(BalanceGhankachraTax - professionalTax)
                drProperty("ThakbakiTotalTax") = Convert.ToInt32(Balancetotaltax - FinalGrossTaxAfterObjection)

                '-------------------------
                drProperty("GrandPropertyTax") = Convert.ToInt32(BalancePropertyTax)
                drProperty("GrandEducationTax") = Convert.ToInt32(BalanceEduTax)
                drProperty("GrandVEducationTax") = Convert.ToInt32(BalanceVEduTax)
                drProperty("GrandServiceTax") = Convert.ToInt32(BalanceServiceTax)
                drProperty("GrandTreeTax") = Convert.ToInt32(BalanceTreeTax)
                drProperty("GrandFireTax") = Convert.ToInt32(BalanceFiretax)
                drProperty("GrandSwachhtaTax") = Convert.ToInt32(BalanceSwachtaTax)
                drProperty("ThakbakiGhankachraTax") = Convert.ToInt32(BalanceGhankachraTax - professionalTax)
                drProperty("GrandGhankachraTax") = Convert.ToInt32(BalanceGhankachraTax)
                drProperty("FinalGhanKachra") = Convert.ToInt32(FinalSwachtaTaxAfteObjection)
                drProperty("GrandTotalTax") = Convert.ToInt32(Balancetotaltax)
                drProperty("FinalTaxableValue") = Convert.ToInt32(FinalTaxableValueAfterObjection)
                drProperty("FinalNetTax") = Convert.ToInt32(FinalpropertyTaxAfterObjection)
                drProperty("FinalEduCess") = Convert.ToInt32(FinaleducationtaxAfterObjection)
                drProperty("FinalVEduCess") = Convert.ToInt32(FinalveducationtaxAfterObjection)
                drProperty("FinalServiceTax") = Convert.ToInt32(FinalservicetaxAfterObjection)
                drProperty("FinalTreeTax") = Convert.ToInt32(FinaltreetaxAfterObjection)
                drProperty("FinalFireTax") = Convert.ToInt32(FinalfiretaxAfterObjection)
                drProperty("FinalGhanKachra") = Convert.ToInt32(FinalSwachtaTaxAfteObjection)
                ' professionalTax reaches the report through this field, and it is also already
                ' inside FinalGrossTax.
                drProperty("FinalGhanKachraVTax") = Convert.ToInt32(professionalTax)
                drProperty("FinalGrossTax") = Convert.ToInt32(FinalGrossTaxAfterObjection)

                '-----------Today's Bill-----
                Dim todaysbill As String
                ' The amount in words is the stored bill total in whole rupees, as GrandTotalTax prints it,
                ' not FinalGrossTax.
                todaysbill = RupeesToWord(Convert.ToInt32(Balancetotaltax))
                drProperty("InWords") = todaysbill

                Dim billdatebillperiodsqr As String = "Select * From BillData Where BillYear =" & "'" & SqlEscape(BillPeriod) & "'" & " And PropertyId =" & PropertyID & ""
                billNoTable = DB.ReturnDataTable(billdatebillperiodsqr)
                If billNoTable.Rows.Count > 0 Then
                    ' BillId and BillDate come from the same BillData row that supplied the
                    ' Balance values.
                    BillId = billNoTable.Rows(0)("BillId")
                    BillDates = (billNoTable.Rows(0)("BillDate"))
                    ' The barcode joins ward, zone, property ID and bill ID with hyphens. Ward
                    ' "5", zone 2, property 101 and bill 77 give "5-2-101-77".
                    BarCode = WardId & "-" & Zoneno & "-" & PropertyID & "-" & BillId

                    Dim BCode As String = "Update BillData Set BarCode = '" & SqlEscape(BarCode) & "' Where BillId =" & BillId
                    ' The barcode is written back to BillData each time the report is loaded, so
                    ' viewing a bill also updates the database.
                    DB.ExecDB(BCode)

                    ' Printed as day-month-year, with two-digit day and month.
                    BillDatesNew = BillDates.ToString("dd-MM-yyyy")

                    drProperty("BillId") = BillId
                    drProperty("BillDate") = BillDatesNew

                Else

                    ' The OK/Cancel choice is not read, and either button leads to closing. Rows
                    ' already built for earlier properties are discarded, because the report is
                    ' never bound.
                    MessageBox.Show("Bill for session " & BillPeriod & " not generated!", "INFO", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
                    Me.Close()
                    Return

                End If

                propertymasterdata.Rows.Add(drProperty)
            Next
            ds.Tables.Add(propertymasterdata)
            ' oldpropertyData is added without rows, so the dataset carries that table as well as
            ' the property rows.
            ds.Tables.Add(oldpropertyData)

            If ds.Tables.Count > 0 Then
                ' The dataset is named ReportData, and its tables keep their typed names when they
                ' are bound to rptBill.
                rptBill.SetDataSource(ds)
                CrystalReportViewer1.ReportSource = rptBill
            End If

        Catch ex As Exception
            ' Any failure, whether in a query, a conversion or an unknown report column, shows
            ' only the exception message. The viewer is then left without a report.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, so "ab'c"
    ''' becomes "ab''c". Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Function PropertyMasterColumn(ByVal name As String) As String
        ' "WHERE 1=0" returns no rows but still returns the Property_Master columns, which serve
        ' as the list of allowed names.
        Dim schema As DataTable = DB.ReturnDataTable("SELECT * FROM Property_Master WHERE 1=0")
        ' The name is trimmed before the check, and Nothing counts as unknown.
        ' DataColumnCollection.Contains ignores case, so "formnumber" is accepted.
        If name Is Nothing OrElse Not schema.Columns.Contains(name.Trim()) Then
            Throw New ArgumentException("Unknown report type: " & name)
        End If
        ' The column's own stored name is returned, never the caller's text, so only a real column
        ' name is placed in the query.
        Return schema.Columns(name.Trim()).ColumnName
    End Function

    Private Sub frmBill_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer is handed to ReleaseReport when the form closes, whether or not a report was
        ' bound.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

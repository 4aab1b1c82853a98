' Builds a Crystal collection report for one date range from the PaymentData table, optionally
' narrowed to one user, one ward and a payment mode, with cheque and non-cheque payments handled
' separately. The caller sets the public fields before the form loads, and the Load handler reads
' them to build one SQL query for the payments. For each payment it then looks up the property,
' the settings, the bill, the final tax values and earlier payments in the same period. It splits
' the payment into a Thakbaki part and a Final part and keeps running totals across rows. The rows
' feed three typed tables that are bound to the report viewer, and the report is handed to
' ReleaseReport when the form closes.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmCollectionReport
    Public FormNumber As String
    Public FormNumberFrom As String
    ''' <summary>
    ''' Ward filter matched against NewWardNo; an empty string leaves the query unfiltered by ward.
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
    Public ReportType As String
    ''' <summary>
    ''' Parsed with CDate under the current culture, so it must hold a date string that the culture
    ''' accepts; it is also copied as text into every report row.
    ''' </summary>
    Public FromDate As String
    Public ToDate As String
    ''' <summary>
    ''' The value "All" removes the user filter, but the Login lookup still runs first, so the name
    ''' needs a matching Login row or the load stops at the message box.
    ''' </summary>
    Public UserName As String
    ''' <summary>
    ''' "Cheque" selects cheque payments; any other value selects non-cheque payments, and a
    ''' non-empty value also filters the Mode column and picks the non-cheque report title.
    ''' </summary>
    Public Mode As String
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0

    ''' <summary>
    ''' Runs once when the form opens and does all the work: query, per-payment split, totals and
    ''' binding. It relies on FromDate, ToDate, UserName and Mode already being set; any exception
    ''' anywhere ends in the message box at the bottom, leaving the viewer without a report.
    ''' </summary>
    Private Sub frmCollectionReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            Dim CrReport As New rptCollectionReport

            Dim SDTPropertyMaster As New ReportData.PropertyMasterDataTable

            Dim SDTOldTax As New ReportData.OldPropertyTaxDataTable

            Dim SDTFloorDetails As New ReportData.FloorDetailsDataTable

            Dim objFLGroupHeaderSection As New FloorListViewItem

            Dim dsReport As New DataSet("ReportData") 'set dataset name exactly same as in .xsd file

            Dim dt As DataTable

            Dim dr As DataRow

            'to store the selected date from dtpdate in the datatype datetime
            Dim SelectedFromDate As DateTime = CDate(FromDate)

            Dim NewFromDate As String

            Dim NewToDate As String

            ' Both bounds are rewritten as yyyy-MM-dd strings so the SQL compares them with
            ' PaidDate in year-month-day order, whatever culture parsed the input.
            NewFromDate = SelectedFromDate.ToString("yyyy-MM-dd")

            NewToDate = CDate(ToDate).ToString("yyyy-MM-dd")

            ' =============Select User Wise Records=================
            Dim sqllogin As String = "Select * From Login Where username = '" & Replace(UserName, "'", "''") & "'"

            Dim dtuser As DataTable

            dtuser = DB.ReturnDataTable(sqllogin)

            ' Rows(0) assumes the name exists in Login; the id is only used when UserName is not
            ' "All".
            Dim UsersId As Integer = CInt(dtuser.Rows(0)("UserId"))

            '=========================================================
            '==========Select Date Wise Records=========================================
            Dim sqldate As String

            ' The cheque branch filters PaymentMode = 'Cheque' and never adds a Mode column
            ' filter; the other branch takes everything except cheques and may add one. Both
            ' bounds are inclusive.
            If Mode = "Cheque" Then

                sqldate = "SELECT * From PaymentData Where PaidDate >= '" & NewFromDate & "' And PaidDate <= '" & NewToDate & "' And PaymentMode = 'Cheque'"

                If UserName <> "All" Then

                    sqldate = sqldate + " AND UserId='" & UsersId & "'"

                End If

                If PrabhagNo <> "" Then

                    sqldate = sqldate + " AND NewWardNo='" & Replace(PrabhagNo, "'", "''") & "'"

                End If

                ' Ordering by date and then PaymentId fixes the row order of the report and the
                ' order in which the running totals below build up.
                sqldate = sqldate + " Order By PaidDate, PaymentId"

            Else

                sqldate = "SELECT * From PaymentData Where PaidDate >= '" & NewFromDate & "' And PaidDate <= '" & NewToDate & "' And PaymentMode <> 'Cheque'"

                If UserName <> "All" Then

                    sqldate = sqldate + " AND UserId='" & UsersId & "'"

                End If

                ' An empty Mode adds no filter here, so a blank value gives all non-cheque
                ' payments of every mode.
                If Not String.IsNullOrEmpty(Mode) Then

                    sqldate = sqldate + " And Mode = '" & Replace(Mode, "'", "''") & "'"

                End If

                If PrabhagNo <> "" Then

                    sqldate = sqldate + " AND NewWardNo='" & Replace(PrabhagNo, "'", "''") & "'"

                End If

                sqldate = sqldate + " Order By PaidDate, PaymentId"

            End If

            ' Each row of this result becomes exactly one row in each of the three report tables.
            Dim dtBalDemandDetails As DataTable = DB.ReturnDataTable(sqldate)

            ' Report-wide running totals of the current payment's own tax components; they are
            ' never reset inside the loop.
            Dim OverAllTotalPropertyTax As Decimal = 0
            Dim OverAllTotalEducationTax As Decimal = 0
            Dim OverAllTotalVEducationTax As Decimal = 0
            Dim OverAllTotalServiceTax As Decimal = 0
            Dim OverAllTotalFireTax As Decimal = 0
            Dim OverAllTotalTreeTax As Decimal = 0
            Dim OverAllTotalSwachtaTax As Decimal = 0
            Dim OverAllTotalTax As Decimal = 0
            Dim OverAllTotalGhanKachra As Decimal = 0
            ' Running totals of the Thakbaki share of each payment, summed in the same row order,
            ' so Grand values can be written as cumulative figures.
            Dim GrandTotalPaymentThakbakiPropertyTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiEducationTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiVEducationTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiServiceTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiFireTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiTreeTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiSwachtaTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiTotalTax As Decimal = 0
            Dim GrandTotalPaymentThakbakiGhanKachra As Decimal = 0

            Dim A As Integer

            Dim sqlProperty As String

            Dim sqlpdata As String

            Dim dtPaymentData As DataTable

            Dim PropertyId As String

            Dim OwnerName As String

            Dim PropertyNumber As String

            Dim NewWardNo As String

            Dim PaymentId As Integer

            Dim PaidAmount As Decimal

            Dim TotalAmount As Decimal

            Dim PropertyType As String

            Dim MRPropertyTax As Decimal

            Dim MREducationTax As Decimal

            Dim MRVEducationTax As Decimal

            Dim MRServiceTax As Decimal

            Dim MRFireTax As Decimal

            Dim MRTreeTax As Decimal

            Dim MRSwachtaTax As Decimal

            Dim MRGhanKachra As Decimal

            Dim MRShasti As Decimal

            Dim MRSixHundred As Integer

            Dim dtSettings As DataTable

            Dim sqlSettings As String

            Dim BillPeriod As String

            Dim DY As Integer

            Dim TY As Integer

            Dim PTdetails As DataTable

            Dim ThakbakiTax As Decimal

            Dim sql103 As String

            Dim sqlFinalTax As String

            Dim MRVPropertyTax As Decimal

            Dim MRVEduCess As Decimal

            Dim MRVVEduCess As Decimal

            Dim MRVServiceTax As Decimal

            Dim MRVTreeTax As Decimal

            Dim MRVFireTax As Decimal

            Dim MRVSwachtaTax As Decimal

            Dim MRVGrossTax As Decimal

            Dim MRVSixHundredTax As Decimal

            Dim GSharePropertyTax As Decimal

            Dim GShareEducationCess As Decimal

            Dim GShareVEducationCess As Decimal

            Dim GShareServiceTax As Decimal

            Dim GShareTreeTax As Decimal

            Dim GShareFireTax As Decimal

            Dim GShareSwachtaTax As Decimal

            Dim GShareGhanKachra As Decimal

            Dim GShareTotal As Decimal

            Dim ThakbakiPropertyTax As Decimal
            Dim ThakbakiEducationCess As Decimal
            Dim ThakbakiServiceTax As Decimal
            Dim ThakbakiVEducationCess As Decimal
            Dim ThakbakiSwachtaTax As Decimal
            Dim ThakbakiFireTax As Decimal
            Dim ThakbakiTreeTax As Decimal
            Dim ThakbakiGhanKachra As Decimal
            Dim ThakbakiTotalTax As Decimal

            Dim PaymentThakbakiPropertyTax As Decimal
            Dim PaymentThakbakiEducationTax As Decimal
            Dim PaymentThakbakiVEducationTax As Decimal
            Dim PaymentThakbakiServiceTax As Decimal
            Dim PaymentThakbakiTreeTax As Decimal
            Dim PaymentThakbakiFireTax As Decimal
            Dim PaymentThakbakiSwachtaTax As Decimal
            Dim PaymentThakbakiTotalTax As Decimal
            Dim PaymentThakbakiGhanKachra As Decimal

            Dim FinalNetTax As Decimal
            Dim FinalEducationCess As Decimal
            Dim FinalVEducationCess As Decimal
            Dim FinalServiceTax As Decimal
            Dim FinalTreeTax As Decimal
            Dim FinalFireTax As Decimal
            Dim FinalSwachtaTax As Decimal
            Dim FinalShasti As Decimal
            Dim FinalPaidAmount As Decimal
            Dim FinalGhanKachraVTax As Decimal

            Dim User As String

            Dim dtUserDetails As DataTable

            Dim UserIDD As Integer

            Dim sqlUser As String

            ' Per payment: property lookup, the MRSixHundred amount, earlier payments, final tax
            ' values, bill values, the Thakbaki/Final split, then accumulation and row output.
            For A = 0 To dtBalDemandDetails.Rows.Count - 1

                PropertyId = CStr(dtBalDemandDetails.Rows(A)("PropertyID"))

                ' PropertyId is placed into the SQL unquoted, so it must be numeric text; Rows(0)
                ' below requires the property to exist in Property_Master.
                sqlProperty = "Select * From Property_Master Where PropertyID = " & PropertyId

                dtPaymentData = DB.ReturnDataTable(sqlProperty)

                NewWardNo = CStr(dtPaymentData.Rows(0)("NewWardNo"))

                OwnerName = CStr(dtPaymentData.Rows(0)("OwnerName"))

                PropertyNumber = CStr(dtPaymentData.Rows(0)("NewPropertyNumber"))

                PaymentId = CInt(dtBalDemandDetails.Rows(A)("PaymentId"))

                ' MR values are this payment's own per-component amounts as stored in PaymentData;
                ' TotalAmount is the figure that drives the split below.
                PaidAmount = CDec(dtBalDemandDetails.Rows(A)("PaidAmount"))

                MRPropertyTax = CDec(dtBalDemandDetails.Rows(A)("PropertyTax"))

                MREducationTax = CDec(dtBalDemandDetails.Rows(A)("EducationCess"))

                MRVEducationTax = CDec(dtBalDemandDetails.Rows(A)("VEducationCess"))

                MRServiceTax = CDec(dtBalDemandDetails.Rows(A)("ServiceTax"))

                MRFireTax = CDec(dtBalDemandDetails.Rows(A)("FireTax"))

                MRTreeTax = CDec(dtBalDemandDetails.Rows(A)("TreeTax"))

                MRSwachtaTax = CDec(dtBalDemandDetails.Rows(A)("SwachtaTax"))

                MRGhanKachra = CDec(dtBalDemandDetails.Rows(A)("GhankachraTax"))

                ' MRShasti and MRSixHundred start at zero for each payment; MRShasti is never
                ' changed afterwards.
                MRShasti = 0

                TotalAmount = CDec(dtBalDemandDetails.Rows(A)("TotalAmount"))

                PropertyType = CStr(dtPaymentData.Rows(0)("PropertyType"))

                MRSixHundred = 0

                dtSettings = New DataTable

                sqlSettings = "Select * From Settings"

                ' Settings is read again for every payment, and only row 0 is used for BillPeriod,
                ' CouncilName and DistrictName.
                dtSettings = DB.ReturnDataTable(sqlSettings)

                BillPeriod = dtSettings.Rows(0)("BillPeriod").ToString()

                ' BillPeriod must be at least nine characters: four digits, one separator, four
                ' digits. A value like 2023-2024 gives DY 2023 and TY 2024; anything shorter
                ' throws.
                DY = CInt(BillPeriod.Substring(0, 4))

                TY = CInt(BillPeriod.Substring(5, 4))

                ' MRSixHundred is zero before 2021; from 2021 on it depends on PropertyType.
                ' Example: DY 2022 with "Shop" gives 360, "WeddingHall" gives 3600. A type not
                ' named in any branch leaves the value at 0.
                If DY < 2021 Then

                    MRSixHundred = 0

                ElseIf DY >= 2021 Then

                    If PropertyType = "Residential" Then

                        MRSixHundred = CInt(Math.Round(180D, 0))

                    ElseIf PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" Or PropertyType = "Industrial" Or PropertyType = "Garage" Then

                        MRSixHundred = CInt(Math.Round(360D, 0))

                    ElseIf PropertyType = "Educational" Then

                        MRSixHundred = CInt(Math.Round(540D, 0))

                    ElseIf PropertyType = "Hotel" Or PropertyType = "Godown" Then

                        MRSixHundred = CInt(Math.Round(720D, 0))

                    ElseIf PropertyType = "WeddingHall" Then

                        MRSixHundred = CInt(Math.Round(3600D, 0))

                    ElseIf PropertyType = "Hospital" Then

                        MRSixHundred = CInt(Math.Round(720D, 0))

                    ElseIf PropertyType = "GovtInst" Or PropertyType = "NagarParishad" Then

                        MRSixHundred = CInt(Math.Round(540D, 0))

                    ElseIf PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" Or PropertyType = "Church" Or PropertyType = "UC" Then

                        MRSixHundred = CInt(Math.Round(0D, 0))

                    End If

                End If

                PTdetails = New DataTable

                ' Adds up PaidAmount for every payment of this property from 1 April of DY onward,
                ' including the current payment and any later ones.
                sqlpdata = "SELECT * From PaymentData Where PropertyId = " & PropertyId & " And PaidDate >= '" & DY & "-04-01'"

                PTdetails = DB.ReturnDataTable(sqlpdata)

                ThakbakiTax = 0

                If PTdetails.Rows.Count > 0 Then

                    For Each dr1 As DataRow In PTdetails.Rows

                        Dim PTPaidAmount As Decimal = CDec(dr1("PaidAmount"))

                        ThakbakiTax = ThakbakiTax + PTPaidAmount

                    Next

                Else

                    ThakbakiTax = 0

                End If

                Dim DtPTAXx As DataTable = New DataTable

                ' Only payments made earlier than this one in the same period count here: same
                ' property, PaidDate from 1 April of DY, and a smaller PaymentId. The sums below
                ' are what was already applied before this payment.
                sql103 = "SELECT * From PaymentData Where PropertyId = " & PropertyId & " And PaidDate >= '" & DY & "-04-01' And PaymentId < " & PaymentId & " "

                DtPTAXx = DB.ReturnDataTable(sql103)

                Dim PaymentThakbakiPTax As Decimal = 0

                Dim PaymentThakbakiSerTax As Decimal = 0

                Dim PaymentThakbakiSevhTax As Decimal = 0

                Dim PaymentThakbakiEduCess As Decimal = 0

                Dim PaymentThakbakiVEduCess As Decimal = 0

                Dim PaymentThakbakiFireTx As Decimal = 0

                Dim PaymentThakbakiTreeTx As Decimal = 0

                Dim PaymentThakbakiGhanKach As Decimal = 0

                Dim PaymentThatbakiPaidAmount As Decimal = 0

                If DtPTAXx.Rows.Count > 0 Then

                    For Each dr103 As DataRow In DtPTAXx.Rows

                        Dim PaidAmount103 As Decimal = CDec(dr103("PaidAmount"))

                        Dim PropTax103 As Decimal = CDec(dr103("PropertyTax"))

                        Dim SerTax103 As Decimal = CDec(dr103("ServiceTax"))

                        ' The SwachtaTax column is summed into PaymentThakbakiSevhTax, which is
                        ' later subtracted from the Swachta component.
                        Dim SevhTax103 As Decimal = CDec(dr103("SwachtaTax"))

                        Dim EduCess103 As Decimal = CDec(dr103("EducationCess"))

                        Dim VEduCess103 As Decimal = CDec(dr103("VEducationCess"))

                        Dim FireTax103 As Decimal = CDec(dr103("FireTax"))

                        Dim TreeTax103 As Decimal = CDec(dr103("TreeTax"))

                        Dim GhKachTax103 As Decimal = CDec(dr103("GhankachraTax"))

                        PaymentThakbakiPTax = PaymentThakbakiPTax + PropTax103

                        PaymentThakbakiEduCess = PaymentThakbakiEduCess + EduCess103

                        PaymentThakbakiSerTax = PaymentThakbakiSerTax + SerTax103

                        PaymentThakbakiSevhTax = PaymentThakbakiSevhTax + SevhTax103

                        PaymentThakbakiFireTx = PaymentThakbakiFireTx + FireTax103

                        PaymentThakbakiTreeTx = PaymentThakbakiTreeTx + TreeTax103

                        PaymentThakbakiVEduCess = PaymentThakbakiVEduCess + VEduCess103

                        PaymentThakbakiGhanKach = PaymentThakbakiGhanKach + GhKachTax103

                        ' PaymentThatbakiPaidAmount is the total already paid earlier; it is
                        ' compared with ThakbakiTotalTax to decide how much of this payment still
                        ' goes to Thakbaki.
                        PaymentThatbakiPaidAmount = PaymentThatbakiPaidAmount + PaidAmount103

                    Next

                Else

                    PaymentThatbakiPaidAmount = 0

                End If

                ' An afterobjection row overrides the Final* columns of Property_Master; either
                ' way only row 0 is used.
                sqlFinalTax = "Select * From afterobjection Where PropertyId =" & PropertyId

                Dim dtFinalDetails As DataTable = DB.ReturnDataTable(sqlFinalTax)

                If dtFinalDetails.Rows.Count > 0 Then

                    MRVPropertyTax = CDec(dtFinalDetails.Rows(0)("PropertyTax"))

                    MRVEduCess = CDec(dtFinalDetails.Rows(0)("EducationCess"))

                    MRVVEduCess = CDec(dtFinalDetails.Rows(0)("VEducationCess"))

                    MRVServiceTax = CDec(dtFinalDetails.Rows(0)("ServiceTax"))

                    MRVTreeTax = CDec(dtFinalDetails.Rows(0)("TreeTax"))

                    MRVFireTax = CDec(dtFinalDetails.Rows(0)("FireTax"))

                    MRVSwachtaTax = CDec(dtFinalDetails.Rows(0)("SwachtaTax"))

                    ' The field value is added to MRSixHundred before the conversion, so
                    ' MRVGrossTax includes the type-based amount. For example, GrossTax 1200 with
                    ' a Shop in 2022 gives 1560.
                    MRVGrossTax = CDec(dtFinalDetails.Rows(0)("GrossTax") + MRSixHundred)

                    MRVSixHundredTax = MRSixHundred

                Else

                    ' Used when no afterobjection row exists; these Final* columns come from the
                    ' property row fetched at the top of the loop.
                    MRVPropertyTax = CDec(dtPaymentData.Rows(0)("FinalPropertyTax"))

                    MRVEduCess = CDec(dtPaymentData.Rows(0)("FinalEducationCess"))

                    MRVVEduCess = CDec(dtPaymentData.Rows(0)("FinalVEducationCess"))

                    MRVServiceTax = CDec(dtPaymentData.Rows(0)("FinalServiceTax"))

                    MRVTreeTax = CDec(dtPaymentData.Rows(0)("FinalTreeTax"))

                    MRVFireTax = CDec(dtPaymentData.Rows(0)("FinalFireTax"))

                    MRVSwachtaTax = CDec(dtPaymentData.Rows(0)("FinalSwachtaTax"))

                    MRVGrossTax = CDec(dtPaymentData.Rows(0)("FinalGrossTax") + MRSixHundred)

                    MRVSixHundredTax = MRSixHundred

                End If

                Dim dtBillDetails As DataTable

                ' Reset for each payment so that when the split block is skipped (TotalAmount not
                ' above zero) the row shows zero Thakbaki and Final parts instead of the previous
                ' payment's values.
                PaymentThakbakiPropertyTax = 0
                PaymentThakbakiEducationTax = 0
                PaymentThakbakiVEducationTax = 0
                PaymentThakbakiServiceTax = 0
                PaymentThakbakiTreeTax = 0
                PaymentThakbakiFireTax = 0
                PaymentThakbakiSwachtaTax = 0
                PaymentThakbakiTotalTax = 0
                PaymentThakbakiGhanKachra = 0
                FinalNetTax = 0
                FinalEducationCess = 0
                FinalVEducationCess = 0
                FinalServiceTax = 0
                FinalTreeTax = 0
                FinalFireTax = 0
                FinalSwachtaTax = 0
                FinalShasti = 0
                FinalPaidAmount = 0
                FinalGhanKachraVTax = 0

                ' The split only runs for a positive TotalAmount; otherwise every Thakbaki and
                ' Final value stays at zero, while the MR values still go into the totals.
                If TotalAmount > "0" Then

                    ' The bill is matched on the same BillPeriod text from Settings; with no bill
                    ' row every GShare value is zero.
                    Dim sqlBill As String = "Select * From BillData Where BillYear = '" & BillPeriod & "' And PropertyId =" & PropertyId

                    dtBillDetails = New DataTable

                    dtBillDetails = DB.ReturnDataTable(sqlBill)

                    If dtBillDetails.Rows.Count > 0 Then

                        GSharePropertyTax = CDec(dtBillDetails.Rows(0)("PropertyTax"))

                        GShareEducationCess = CDec(dtBillDetails.Rows(0)("EducationCess"))

                        GShareVEducationCess = CDec(dtBillDetails.Rows(0)("VEducationCess"))

                        GShareServiceTax = CDec(dtBillDetails.Rows(0)("ServiceTax"))

                        GShareTreeTax = CDec(dtBillDetails.Rows(0)("TreeTax"))

                        GShareFireTax = CDec(dtBillDetails.Rows(0)("FireTax"))

                        GShareSwachtaTax = CDec(dtBillDetails.Rows(0)("SwachtaTax"))

                        GShareGhanKachra = CDec(dtBillDetails.Rows(0)("GhankachraTax"))

                        GShareTotal = CDec(dtBillDetails.Rows(0)("TotalTax"))

                    Else

                        GSharePropertyTax = 0
                        GShareEducationCess = 0
                        GShareVEducationCess = 0
                        GShareServiceTax = 0
                        GShareTreeTax = 0
                        GShareFireTax = 0
                        GShareSwachtaTax = 0
                        GShareGhanKachra = 0
                        GShareTotal = 0

                    End If

                    ' Each Thakbaki component is the bill value minus the final value, for example
                    ' GShareTotal 1000 and MRVGrossTax 600 give ThakbakiTotalTax 400. With no bill
                    ' row each result is the negative of the final value.
                    ThakbakiPropertyTax = GSharePropertyTax - MRVPropertyTax
                    ThakbakiEducationCess = GShareEducationCess - MRVEduCess
                    ThakbakiServiceTax = GShareServiceTax - MRVServiceTax
                    ThakbakiVEducationCess = GShareVEducationCess - MRVVEduCess
                    ThakbakiSwachtaTax = GShareSwachtaTax - MRVSwachtaTax
                    ThakbakiFireTax = GShareFireTax - MRVFireTax
                    ThakbakiTreeTax = GShareTreeTax - MRVTreeTax
                    ' The GhanKachra Thakbaki is measured against MRVSixHundredTax rather than a
                    ' GhanKachra column, but none of the branches below use it.
                    ThakbakiGhanKachra = GShareGhanKachra - MRVSixHundredTax
                    ThakbakiTotalTax = GShareTotal - MRVGrossTax

                    ' Worked case with ThakbakiTotalTax 400: earlier payments 100 and this payment
                    ' 500 make 600, which is above 400, so the first branch runs. If earlier
                    ' payments had already reached 400, the inner Else sends the whole payment to
                    ' Final.
                    If (TotalAmount + PaymentThatbakiPaidAmount) > ThakbakiTotalTax Then

                        If PaymentThatbakiPaidAmount < ThakbakiTotalTax Then

                            ' Thakbaki still owed after earlier payments, per component. With the
                            ' numbers above, the total is 400 - 100 = 300. CInt rounds to the
                            ' nearest integer with halves going to even, so 2.5 becomes 2.
                            PaymentThakbakiPropertyTax = CInt(ThakbakiPropertyTax - PaymentThakbakiPTax)
                            PaymentThakbakiEducationTax = CInt(ThakbakiEducationCess - PaymentThakbakiEduCess)
                            PaymentThakbakiVEducationTax = CInt(ThakbakiVEducationCess - PaymentThakbakiVEduCess)
                            PaymentThakbakiServiceTax = CInt(ThakbakiServiceTax - PaymentThakbakiSerTax)
                            PaymentThakbakiTreeTax = CInt(ThakbakiTreeTax - PaymentThakbakiTreeTx)
                            PaymentThakbakiFireTax = CInt(ThakbakiFireTax - PaymentThakbakiFireTx)
                            PaymentThakbakiSwachtaTax = CInt(ThakbakiSwachtaTax - PaymentThakbakiSevhTax)
                            PaymentThakbakiTotalTax = CInt(ThakbakiTotalTax - PaymentThatbakiPaidAmount)
                            PaymentThakbakiGhanKachra = CInt(0)

                            ' The Final parts are what remains of this payment after its Thakbaki
                            ' share. With the numbers above, FinalPaidAmount is 500 - 300 = 200,
                            ' and each component is this payment's MR value minus its Thakbaki
                            ' component.
                            FinalNetTax = CInt(MRPropertyTax - PaymentThakbakiPropertyTax)
                            FinalEducationCess = CInt(MREducationTax - PaymentThakbakiEducationTax)
                            FinalVEducationCess = CInt(MRVEducationTax - PaymentThakbakiVEducationTax)
                            FinalServiceTax = CInt(MRServiceTax - PaymentThakbakiServiceTax)
                            FinalTreeTax = CInt(MRTreeTax - PaymentThakbakiTreeTax)
                            FinalFireTax = CInt(MRFireTax - PaymentThakbakiFireTax)
                            FinalSwachtaTax = CInt(MRSwachtaTax - PaymentThakbakiSwachtaTax)
                            FinalShasti = CInt(MRShasti)
                            FinalPaidAmount = CInt(TotalAmount - PaymentThakbakiTotalTax)
                            FinalGhanKachraVTax = CInt(MRGhanKachra)

                        Else

                            ' Earlier payments already covered the whole Thakbaki, so the entire
                            ' payment and all of its MR components count as Final.
                            PaymentThakbakiPropertyTax = 0
                            PaymentThakbakiEducationTax = 0
                            PaymentThakbakiVEducationTax = 0
                            PaymentThakbakiServiceTax = 0
                            PaymentThakbakiTreeTax = 0
                            PaymentThakbakiFireTax = 0
                            PaymentThakbakiSwachtaTax = 0
                            PaymentThakbakiTotalTax = 0
                            PaymentThakbakiGhanKachra = 0

                            FinalNetTax = CInt(MRPropertyTax)
                            FinalEducationCess = CInt(MREducationTax)
                            FinalVEducationCess = CInt(MRVEducationTax)
                            FinalServiceTax = CInt(MRServiceTax)
                            FinalTreeTax = CInt(MRTreeTax)
                            FinalFireTax = CInt(MRFireTax)
                            FinalSwachtaTax = CInt(MRSwachtaTax)
                            FinalShasti = CInt(MRShasti)
                            FinalPaidAmount = CInt(TotalAmount)
                            FinalGhanKachraVTax = CInt(MRGhanKachra)

                        End If

                    ElseIf (TotalAmount + PaymentThatbakiPaidAmount) = ThakbakiTotalTax Then

                        PaymentThakbakiPropertyTax = CInt(ThakbakiPropertyTax)
                        PaymentThakbakiEducationTax = CInt(ThakbakiEducationCess)
                        PaymentThakbakiVEducationTax = CInt(ThakbakiVEducationCess)
                        PaymentThakbakiServiceTax = CInt(ThakbakiServiceTax)
                        PaymentThakbakiTreeTax = CInt(ThakbakiTreeTax)
                        PaymentThakbakiFireTax = CInt(ThakbakiFireTax)
                        PaymentThakbakiSwachtaTax = CInt(ThakbakiSwachtaTax)
                        PaymentThakbakiTotalTax = CInt(ThakbakiTotalTax)
                        PaymentThakbakiGhanKachra = 0

                        FinalNetTax = 0
                        FinalEducationCess = 0
                        FinalVEducationCess = 0
                        FinalServiceTax = 0
                        FinalTreeTax = 0
                        FinalFireTax = 0
                        FinalSwachtaTax = 0
                        FinalShasti = 0
                        FinalGhanKachraVTax = 0
                        FinalPaidAmount = 0

                    Else

                        ' Example: earlier 100 plus this payment 200 makes 300, below 400. The
                        ' whole payment counts as Thakbaki: the components take this payment's MR
                        ' values, the total takes TotalAmount, and FinalPaidAmount and
                        ' FinalGhanKachraVTax take MRGhanKachra.
                        If (TotalAmount + PaymentThatbakiPaidAmount) < ThakbakiTotalTax Then

                            PaymentThakbakiPropertyTax = CInt(MRPropertyTax)
                            PaymentThakbakiEducationTax = CInt(MREducationTax)
                            PaymentThakbakiVEducationTax = CInt(MRVEducationTax)
                            PaymentThakbakiServiceTax = CInt(MRServiceTax)
                            PaymentThakbakiTreeTax = CInt(MRTreeTax)
                            PaymentThakbakiFireTax = CInt(MRFireTax)
                            PaymentThakbakiSwachtaTax = CInt(MRSwachtaTax)
                            PaymentThakbakiTotalTax = CInt(TotalAmount)
                            PaymentThakbakiGhanKachra = 0

                            FinalNetTax = 0
                            FinalEducationCess = 0
                            FinalVEducationCess = 0
                            FinalServiceTax = 0
                            FinalTreeTax = 0
                            FinalFireTax = 0
                            FinalSwachtaTax = 0
                            FinalShasti = 0
                            FinalPaidAmount = CInt(MRGhanKachra)
                            FinalGhanKachraVTax = CInt(MRGhanKachra)

                        End If

                    End If

                End If

                ' The overall totals add this payment's MR components and TotalAmount whichever
                ' branch ran, including payments that skipped the split.
                OverAllTotalPropertyTax = OverAllTotalPropertyTax + MRPropertyTax

                OverAllTotalEducationTax = OverAllTotalEducationTax + MREducationTax

                OverAllTotalVEducationTax = OverAllTotalVEducationTax + MRVEducationTax

                OverAllTotalServiceTax = OverAllTotalServiceTax + MRServiceTax

                OverAllTotalFireTax = OverAllTotalFireTax + MRFireTax

                OverAllTotalTreeTax = OverAllTotalTreeTax + MRTreeTax

                OverAllTotalSwachtaTax = OverAllTotalSwachtaTax + MRSwachtaTax

                OverAllTotalTax = OverAllTotalTax + TotalAmount

                OverAllTotalGhanKachra = OverAllTotalGhanKachra + MRGhanKachra

                ' These Thakbaki totals add whatever the branch left in the Payment* variables,
                ' which is zero when the split was skipped.
                GrandTotalPaymentThakbakiPropertyTax = GrandTotalPaymentThakbakiPropertyTax + PaymentThakbakiPropertyTax

                GrandTotalPaymentThakbakiEducationTax = GrandTotalPaymentThakbakiEducationTax + PaymentThakbakiEducationTax

                GrandTotalPaymentThakbakiVEducationTax = GrandTotalPaymentThakbakiVEducationTax + PaymentThakbakiVEducationTax

                GrandTotalPaymentThakbakiServiceTax = GrandTotalPaymentThakbakiServiceTax + PaymentThakbakiServiceTax

                GrandTotalPaymentThakbakiFireTax = GrandTotalPaymentThakbakiFireTax + PaymentThakbakiFireTax

                GrandTotalPaymentThakbakiTreeTax = GrandTotalPaymentThakbakiTreeTax + PaymentThakbakiTreeTax

                GrandTotalPaymentThakbakiSwachtaTax = GrandTotalPaymentThakbakiSwachtaTax + PaymentThakbakiSwachtaTax

                GrandTotalPaymentThakbakiTotalTax = GrandTotalPaymentThakbakiTotalTax + PaymentThakbakiTotalTax

                GrandTotalPaymentThakbakiGhanKachra = GrandTotalPaymentThakbakiGhanKachra + PaymentThakbakiGhanKachra

                ' A blank UserId shows "-"; otherwise the id must match a Login row, since Rows(0)
                ' is read for the name.
                If dtBalDemandDetails.Rows(A)("UserId") = "" Then

                    User = "-"

                Else
                    UserIDD = CInt((dtBalDemandDetails.Rows(A)("UserId")))

                    sqlUser = "Select * From Login Where UserId =" & UserIDD

                    dtUserDetails = DB.ReturnDataTable(sqlUser)

                    User = dtUserDetails.Rows(0)("username")

                End If

                ' One PropertyMaster row per payment, holding both this payment's own figures and
                ' the running totals up to this row.
                dr = SDTPropertyMaster.NewRow()

                dr("NewWardNo") = NewWardNo

                dr("NewPropertyNumber") = PropertyNumber

                dr("PaidAmount") = PaidAmount

                dr("BillId") = PaymentId

                dr("PaidDate") = dtBalDemandDetails.Rows(A)("PaidDate")

                dr("UserName") = User

                dr("Mode") = dtBalDemandDetails.Rows(A)("Mode")

                dr("FromDate") = FromDate

                dr("ToDate") = ToDate

                dr("OwnerName") = OwnerName

                ' Stored options "Full Payment" and "Part Payment" become "Complete" and "Part";
                ' any other value shows "-".
                If dtBalDemandDetails.Rows(A)("PaymentOption") = "Full Payment" Then

                    dr("PaymentOption") = "Complete"

                ElseIf dtBalDemandDetails.Rows(A)("PaymentOption") = "Part Payment" Then

                    dr("PaymentOption") = "Part"

                Else

                    dr("PaymentOption") = "-"

                End If

                ' The report title text depends only on whether Mode is "Cheque", matching the
                ' query branch chosen above.
                If Mode = "Cheque" Then

                    dr("ReportName") = "(धनादेश द्वारे केलेली वसुली)"

                Else

                    dr("ReportName") = "(रोकड द्वारे केलेली वसुली)"

                End If

                dr("FinalNetTax") = CInt(FinalNetTax)

                dr("FinalEduCess") = CInt(FinalEducationCess)

                dr("FinalVEduCess") = CInt(FinalVEducationCess)

                dr("FinalServiceTax") = CInt(FinalServiceTax)

                dr("FinalTreeTax") = CInt(FinalTreeTax)

                dr("FinalFireTax") = CInt(FinalFireTax)

                dr("FinalGhanKachra") = CInt(FinalSwachtaTax)

                dr("shasti") = CInt(FinalShasti)

                dr("FinalGrossTax") = CInt(FinalPaidAmount)

                dr("PaidAmount") = CInt(TotalAmount)

                dr("FinalGhanKachraVTax") = CInt(FinalGhanKachraVTax)

                dr("ThakbakiPropertyTax") = CInt(PaymentThakbakiPropertyTax)

                dr("ThakbakiEducationTax") = CInt(PaymentThakbakiEducationTax)

                dr("ThakbakiVEducationTax") = CInt(PaymentThakbakiVEducationTax)

                dr("ThakbakiServiceTax") = CInt(PaymentThakbakiServiceTax)

                dr("ThakbakiTreeTax") = CInt(PaymentThakbakiTreeTax)

                dr("ThakbakiFireTax") = CInt(PaymentThakbakiFireTax)

                dr("ThakbakiSwachhtaTax") = CInt(PaymentThakbakiSwachtaTax)

                dr("ThakbakiTotalTax") = CInt(PaymentThakbakiTotalTax)

                dr("ThakbakiGhankachraTax") = CInt(PaymentThakbakiGhanKachra)

                ' Grand values are the cumulative MR totals minus the cumulative Thakbaki totals
                ' up to and including this row, so the last row holds the figures for the whole
                ' result. Example: totals 900 and Thakbaki 300 give 600.
                dr("GrandPropertyTax") = CInt(OverAllTotalPropertyTax - GrandTotalPaymentThakbakiPropertyTax)

                dr("GrandEducationTax") = CInt(OverAllTotalEducationTax - GrandTotalPaymentThakbakiEducationTax)

                dr("GrandVEducationTax") = CInt(OverAllTotalVEducationTax - GrandTotalPaymentThakbakiVEducationTax)

                dr("GrandServiceTax") = CInt(OverAllTotalServiceTax - GrandTotalPaymentThakbakiServiceTax)

                dr("GrandTreeTax") = CInt(OverAllTotalTreeTax - GrandTotalPaymentThakbakiTreeTax)

                dr("GrandFireTax") = CInt(OverAllTotalFireTax - GrandTotalPaymentThakbakiFireTax)

                dr("GrandSwachhtaTax") = CInt(OverAllTotalSwachtaTax - GrandTotalPaymentThakbakiSwachtaTax)

                dr("GrandTotalTax") = CInt(OverAllTotalTax - GrandTotalPaymentThakbakiTotalTax)

                dr("GrandGhankachraTax") = CInt(OverAllTotalGhanKachra - GrandTotalPaymentThakbakiGhanKachra)

                ' Cumulative Thakbaki totals; like the Grand values, each row shows the sum so far
                ' in the query's date and PaymentId order.
                dr("GrandThakbakiPropertyTax") = CInt(GrandTotalPaymentThakbakiPropertyTax)

                dr("GrandThakbakiEducationTax") = CInt(GrandTotalPaymentThakbakiEducationTax)

                dr("GrandThakbakiVEducationTax") = CInt(GrandTotalPaymentThakbakiVEducationTax)

                dr("GrandThakbakiServiceTax") = CInt(GrandTotalPaymentThakbakiServiceTax)

                dr("GrandThakbakiTreeTax") = CInt(GrandTotalPaymentThakbakiTreeTax)

                dr("GrandThakbakiFireTax") = CInt(GrandTotalPaymentThakbakiFireTax)

                dr("GrandThakbakiSwachhtaTax") = CInt(GrandTotalPaymentThakbakiSwachtaTax)

                dr("GrandThakbakiTotalTax") = CInt(GrandTotalPaymentThakbakiTotalTax)

                dr("GrandThakbakiGhankachraTax") = CInt(GrandTotalPaymentThakbakiGhanKachra)

                ' Cumulative sums of this payment's own MR components, without any Thakbaki
                ' deduction.
                dr("AllTotalPropertyTax") = CInt(OverAllTotalPropertyTax)

                dr("AllTotalEducationTax") = CInt(OverAllTotalEducationTax)

                dr("AllTotalVEducationTax") = CInt(OverAllTotalVEducationTax)

                dr("AllTotalServiceTax") = CInt(OverAllTotalServiceTax)

                dr("AllTotalTreeTax") = CInt(OverAllTotalTreeTax)

                dr("AllTotalFireTax") = CInt(OverAllTotalFireTax)

                dr("AllTotalSwachtaTax") = CInt(OverAllTotalSwachtaTax)

                dr("AllTotalGhankachraTax") = CInt(OverAllTotalGhanKachra)

                dr("AllTotalTax") = CInt(OverAllTotalTax)

                ' Header text comes from Settings row 0, so every row carries the same council,
                ' district and session.
                dr("CouncilName") = dtSettings.Rows(0)("CouncilName").ToString

                dr("DistrictName") = dtSettings.Rows(0)("DistrictName").ToString

                dr("Session") = dtSettings.Rows(0)("BillPeriod").ToString

                SDTPropertyMaster.Rows.Add(dr)

                ' One empty row is added to OldTax and one to FloorDetails for each payment, so
                ' all three tables have the same number of rows.
                dr = SDTOldTax.NewRow

                SDTOldTax.Rows.Add(dr)

                dt = DB.ReturnDataTable(sqldate)

                dr = SDTFloorDetails.NewRow()

                SDTFloorDetails.Rows.Add(dr)

            Next

            ' The tables are added under their typed names inside the ReportData dataset, which is
            ' what the report's data source expects.
            dsReport.Tables.Add(SDTPropertyMaster)

            dsReport.Tables.Add(SDTOldTax)

            dsReport.Tables.Add(SDTFloorDetails)

            If dsReport.Tables.Count > 0 Then

                ' Binds the filled dataset to the report; an empty payment result still binds
                ' three empty tables.
                CrReport.SetDataSource(dsReport)

                CrystalReportViewer1.ReportSource = CrReport

            End If

        Catch ex As Exception

            ' Shows only the message text; nothing is rethrown, so the form stays open with
            ' whatever the viewer already holds.
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' When the form closes, the viewer holding the bound report is passed to ReleaseReport.
    ''' </summary>
    Private Sub frmCollectionReport_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

''' <summary>
''' Builds and shows a payment receipt report when the form loads. The load handler reads one
''' PaymentData row keyed by PrabhagNo and resolves the user name, falling back to the transaction
''' id. For each matching Property_Master row it takes the current tax amounts from an
''' afterobjection row if one exists, or else from the property's Final columns. It compares these
''' with the BillData row for the BillPeriod in Settings to get per-head arrears and grand totals,
''' then fills a PropertyMaster row and a blank OldPropertyTax row for each property. Both tables
''' are bound to rptBillReceipt in CrystalReportViewer1. PrabhagNo is read during Load, so it has to
''' be set before the form loads, and the viewer is passed to ReleaseReport when the form closes.
''' </summary>
Public Class frmBillReceiptManual
    Public FormNumber As String

    Public PrabhagNo As String
    Public PaymentId As Integer
    Public GrandTotal As Integer = 0
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0

    Private Sub frmBillReceiptManual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim BillReceipt As New rptBillReceipt
            Dim PropertyMaster As New ReportData.PropertyMasterDataTable
            Dim OldPropertyTax As New ReportData.OldPropertyTaxDataTable
            Dim FloorDetails As New ReportData.FloorDetailsDataTable
            Dim NewFloorItem As New FloorListViewItem
            Dim dsData As New DataSet("ReportData")
            Dim dtcount As DataTable
            Dim drPropertyMaster As DataRow
            Dim drOldPropertyTax As DataRow
            Dim drFloorDetails As DataRow

            'Query Finding PaymentData
            Dim strSQLPaymentData As String = "SELECT  * From PaymentData Where PaymentId =" & CInt(PrabhagNo)
            Dim dt As DataTable = DB.ReturnDataTable(strSQLPaymentData)

            ' These Integer locals are filled from strings by implicit conversion, so an empty
            ' PropertyId or PaymentId throws at this point.
            Dim PId As Integer = dt.Rows(0)("PropertyId").ToString
            Dim PaidDate As String = dt.Rows(0)("PaidDate").ToString
            Dim PaidAmount As String = dt.Rows(0)("PaidAmount").ToString
            Dim PayId As Integer = dt.Rows(0)("PaymentId").ToString
            Dim ChequeNo As String = dt.Rows(0)("ChequeNo").ToString
            Dim ChequeDate As String = dt.Rows(0)("ChequeDate").ToString
            Dim ChequeBank As String = dt.Rows(0)("ChequeBank").ToString
            Dim UserNAme As String
            ' An empty UserId becomes the "-" marker. That marker later makes the receipt print
            ' TransactionId in the UserName column instead of a login name.
            If dt.Rows(0)("UserId") = "" Then
                UserNAme = "-"
            Else
                Dim UserId As Integer = dt.Rows(0)("UserId")
                Dim strSQLAppUser As String = "Select * From Login Where UserId =" & UserId
                Dim dtUserName As DataTable = DB.ReturnDataTable(strSQLAppUser)
                ' Only the first Login row for the id is used, and a missing row throws.
                UserNAme = dtUserName.Rows(0)("username")
            End If
            Dim PaymentMode As String = dt.Rows(0)("PaymentMode")
            Dim strSQLPropertyData As String = "Select  * From Property_Master Where PropertyId =" & PId
            Dim dtProperty As DataTable = DB.ReturnDataTable(strSQLPropertyData)

            ' Each Property_Master row with the paid PropertyId produces exactly one
            ' PropertyMaster row and one OldPropertyTax row.
            For i = 0 To dtProperty.Rows.Count - 1
                Dim PropertyID As String = dtProperty.Rows(i)("PropertyID").ToString()
                ' Convert.ToDecimal throws on a DBNull ZoneNumber, which ends the whole load in
                ' the Catch.
                Dim ZoneNo As Decimal = Convert.ToDecimal(dtProperty.Rows(i)("ZoneNumber"))
                Dim WardNo As String = dtProperty.Rows(i)("NewWardNo").ToString()
                Dim NewPropertyNo As String = dtProperty.Rows(i)("NewPropertyNumber").ToString
                Dim OwnerName As String = dtProperty.Rows(i)("OwnerName").ToString
                Dim Address As String = dtProperty.Rows(i)("Address").ToString()
                Dim TenantName As String = dtProperty.Rows(i)("TenantName").ToString()
                Dim oldPropertyNo As String = dtProperty.Rows(i)("OldPropertyNumber").ToString


                'Getting Setting data
                Dim BillYear As String
                Dim dtSettingData As New DataTable
                Dim strSQLSettings As String = "Select * From Settings"
                ' Settings is re-read on every pass, and only its first row supplies the bill
                ' period, council, district and image path.
                dtSettingData = DB.ReturnDataTable(strSQLSettings)
                BillYear = dtSettingData.Rows(0)("BillPeriod").ToString()

                Dim decNetTax As Decimal
                Dim decEduTax As Decimal
                Dim decVEduTax As Decimal
                Dim decServiceTax As Decimal
                Dim decFireTax As Decimal
                Dim decTreeTax As Decimal
                Dim decSwachhtaTax As Decimal
                Dim decGrossTax As Decimal

                Dim dtObjectionData As New DataTable
                Dim strSQLObjectionData As String = "Select * From afterobjection Where PropertyId =" & PropertyID
                dtObjectionData = DB.ReturnDataTable(strSQLObjectionData)
                Dim decRV As Decimal
                ' An objection record takes priority over the property's Final columns, and only
                ' its first row counts. Both branches feed the same current-year tax variables, so
                ' everything below is computed the same way whichever source won.
                If dtObjectionData.Rows.Count > 0 Then
                    decRV = dtObjectionData.Rows(0)("RateableValue").ToString
                    decNetTax = dtObjectionData.Rows(0)("PropertyTax").ToString
                    decEduTax = dtObjectionData.Rows(0)("EducationCess").ToString
                    decVEduTax = dtObjectionData.Rows(0)("VEducationCess").ToString
                    decServiceTax = dtObjectionData.Rows(0)("ServiceTax").ToString
                    decFireTax = dtObjectionData.Rows(0)("FireTax").ToString
                    decTreeTax = dtObjectionData.Rows(0)("TreeTax").ToString
                    decSwachhtaTax = dtObjectionData.Rows(0)("SwachtaTax").ToString
                    decGrossTax = dtObjectionData.Rows(0)("GrossTax").ToString
                Else
                    ' These assignments rely on implicit Decimal conversion, so a DBNull in any
                    ' Final column throws.
                    decNetTax = dtProperty.Rows(i)("FinalPropertyTax")
                    decEduTax = dtProperty.Rows(i)("FinalEducationCess")
                    decVEduTax = dtProperty.Rows(i)("FinalVEducationCess")
                    decServiceTax = dtProperty.Rows(i)("FinalServiceTax")
                    decTreeTax = dtProperty.Rows(i)("FinalTreeTax")
                    decFireTax = dtProperty.Rows(i)("FinalFireTax")
                    decSwachhtaTax = dtProperty.Rows(i)("FinalSwachtaTax")
                    decGrossTax = dtProperty.Rows(i)("FinalGrossTax")
                End If

                'Finding Record For that BillNo
                Dim strSQLFindRecord As String = "Select * From BillData Where BillYear = '" & BillYear.Replace("'", "''") & "' And PropertyId =" & PropertyID
                Dim dtSearchBill As DataTable = DB.ReturnDataTable(strSQLFindRecord)

                Dim DecThakbakiNetTax As Decimal = 0
                Dim DecThakbakieduTax As Decimal = 0
                Dim DecThakbakiOEduTax As Decimal = 0
                Dim decThakbakiServiceTax As Decimal = 0
                Dim DecThakbakiFireTax As Decimal = 0
                Dim DecThakbakiSwachhtaTax As Decimal = 0
                Dim decThakbakiTreeTax As Decimal = 0
                Dim decThakbakiTotalTax As Decimal = 0
                'Comparing Two Records For Grand Total Of Bill Data
                Dim decBillNetTax As Decimal = dtSearchBill.Rows(0)("PropertyTax")
                Dim decBilleduTax As Decimal = dtSearchBill.Rows(0)("EducationCess")
                Dim DecBillOEduTax As Decimal = dtSearchBill.Rows(0)("VEducationCess")
                Dim decBillServiceTax As Decimal = dtSearchBill.Rows(0)("ServiceTax")
                Dim decBillTreeTax As Decimal = dtSearchBill.Rows(0)("TreeTax")
                Dim DecBillSwachhtaTax As Decimal = dtSearchBill.Rows(0)("SwachtaTax")
                Dim DecBillFireTax As Decimal = dtSearchBill.Rows(0)("FireTax")
                Dim decBillTotalTax As Decimal = dtSearchBill.Rows(0)("TotalTax")
                'Comparing Two Records Fomn Objection And BillData
                DecThakbakiNetTax = decBillNetTax - decNetTax
                DecThakbakieduTax = decBilleduTax - decEduTax
                DecThakbakiOEduTax = DecBillOEduTax - decVEduTax
                decThakbakiServiceTax = decBillServiceTax - decServiceTax
                decThakbakiTreeTax = decBillTreeTax - decTreeTax
                DecThakbakiFireTax = DecBillFireTax - decFireTax
                DecThakbakiSwachhtaTax = DecBillSwachhtaTax - decSwachhtaTax
                decThakbakiTotalTax = decBillTotalTax - decGrossTax

                drPropertyMaster = PropertyMaster.NewRow()
                drPropertyMaster("PropertyID") = PropertyID
                drPropertyMaster("ZoneNo") = ZoneNo
                drPropertyMaster("NewWardNo") = WardNo
                drPropertyMaster("NewPropertyNumber") = NewPropertyNo
                drPropertyMaster("OldPropertyNumber") = oldPropertyNo
                drPropertyMaster("OwnerName") = OwnerName
                drPropertyMaster("TenantName") = TenantName
                drPropertyMaster("Address") = Address
                ' The payment details are copied onto every property row, so a payment matching
                ' several property rows repeats them on each.
                drPropertyMaster("PaymentId") = PayId
                drPropertyMaster("PaidDate") = PaidDate
                drPropertyMaster("PaidAmount") = PaidAmount
                drPropertyMaster("ChequeNo") = ChequeNo
                drPropertyMaster("BankName") = ChequeBank
                drPropertyMaster("ChequeDate") = ChequeDate
                drPropertyMaster("PaymentMd") = PaymentMode
                ' This tests the same "-" marker set when UserId was empty.
                If UserNAme = "-" Then
                    drPropertyMaster("UserName") = dt.Rows(0)("TransactionId")
                Else
                    drPropertyMaster("UserName") = UserNAme
                End If

                ' The paid amount is passed as the text read from PaymentData, unformatted.
                Dim Words As String = AmountInWords(PaidAmount)
                drPropertyMaster("InWords") = Words

                drPropertyMaster("ThakbakiPropertyTax") = DecThakbakiNetTax
                drPropertyMaster("ThakbakiEducationTax") = DecThakbakieduTax
                drPropertyMaster("ThakbakiVEducationTax") = DecThakbakiOEduTax
                drPropertyMaster("ThakbakiServiceTax") = decThakbakiServiceTax
                drPropertyMaster("ThakbakiTreeTax") = decThakbakiTreeTax
                drPropertyMaster("ThakbakiFireTax") = DecThakbakiFireTax
                drPropertyMaster("ThakbakiSwachhtaTax") = DecThakbakiSwachhtaTax
                drPropertyMaster("ThakbakiTotalTax") = decThakbakiTotalTax

                ' Each grand figure adds the arrears back to the current amount, which by Decimal
                ' arithmetic always equals the BillData value. For example, 500 + 1000 gives 1500,
                ' the billed PropertyTax.
                drPropertyMaster("GrandPropertyTax") = DecThakbakiNetTax + decNetTax
                drPropertyMaster("GrandEducationTax") = DecThakbakieduTax + decEduTax
                drPropertyMaster("GrandVEducationTax") = DecThakbakiOEduTax + decVEduTax
                drPropertyMaster("GrandServiceTax") = decThakbakiServiceTax + decServiceTax
                drPropertyMaster("GrandTreeTax") = decThakbakiTreeTax + decTreeTax
                drPropertyMaster("GrandFireTax") = DecThakbakiFireTax + decFireTax
                drPropertyMaster("GrandSwachhtaTax") = DecThakbakiSwachhtaTax + decSwachhtaTax
                drPropertyMaster("GrandTotalTax") = decThakbakiTotalTax + decGrossTax

                drPropertyMaster("FinalNetTax") = decNetTax
                drPropertyMaster("FinalEduCess") = decEduTax
                drPropertyMaster("FinalVEduCess") = decVEduTax
                drPropertyMaster("FinalServiceTax") = decServiceTax
                drPropertyMaster("FinalTreeTax") = decTreeTax
                drPropertyMaster("FinalFireTax") = decFireTax
                ' The report column FinalGhanKachra receives the Swachhta tax value.
                drPropertyMaster("FinalGhanKachra") = decSwachhtaTax
                drPropertyMaster("FinalGrossTax") = decGrossTax
                ' The penalty column is always printed as the fixed text 0.00.
                drPropertyMaster("Shasti") = "0.00"
                drPropertyMaster("Session") = BillYear
                drPropertyMaster("CouncilName") = dtSettingData.Rows(0)("CouncilName").ToString
                drPropertyMaster("DistrictName") = dtSettingData.Rows(0)("DistrictName").ToString
                Dim pImagePath As String = dtSettingData.Rows(0)("ImagePath").ToString
                PropertyMaster.Rows.Add(drPropertyMaster)

                ' This row gets no values. It is added only so that OldPropertyTax holds one row
                ' per property alongside PropertyMaster.
                drOldPropertyTax = OldPropertyTax.NewRow()

                OldPropertyTax.Rows.Add(drOldPropertyTax)
            Next
            ' Tables are added only after the loop has filled them. Two tables are always present
            ' by the next check, so the report is bound whenever the loop finishes without
            ' throwing.
            dsData.Tables.Add(PropertyMaster)
            dsData.Tables.Add(OldPropertyTax)
            If dsData.Tables.Count > 0 Then
                ' The DataSet is named ReportData and carries the typed tables, so the report
                ' resolves its fields by those table names.
                BillReceipt.SetDataSource(dsData)
                Me.CrystalReportViewer1.ReportSource = BillReceipt
            End If
        Catch ex As Exception
            ' Any failure above, such as a missing row, a null conversion or a database error,
            ' leaves the viewer without a report and shows only the exception text.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load

    End Sub

    Private Sub frmBillReceiptManual_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The report shown in the viewer is passed to ReleaseReport when the form closes.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

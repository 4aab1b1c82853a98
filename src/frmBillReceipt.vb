''' <summary>
''' Shows a printable receipt for one recorded payment in a Crystal Reports viewer, and builds all
''' of the report's data in the Load handler. Load finds the payment row by the number in PrabhagNo,
''' then the property it belongs to, the Settings row for the current bill period, any
''' afterobjection revision and the BillData row for that period. For each matching Property_Master
''' row it works out a fixed amount by property type and the Final, Thakbaki and Grand figures. It
''' writes these, with the paid amounts and receipt details, into one PropertyMasterDataTable row.
''' Callers must set PrabhagNo before the form loads, and any failed lookup or conversion ends in a
''' message box with no report.
''' </summary>
Public Class frmBillReceipt
    Public FormNumber As String
    Public PrabhagNo As String
    Public PaymentId As Integer
    Public GrandTotal As Integer = 0
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0


    Private Sub frmBillReceipt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim rptBillReceipt As New rptBillReceipt
            Dim PM As New ReportData.PropertyMasterDataTable
            Dim OP As New ReportData.OldPropertyTaxDataTable
            Dim FD As New ReportData.FloorDetailsDataTable
            Dim Floor As New FloorListViewItem
            Dim dr As DataRow
            Dim ds As New DataSet("ReportData")
            Dim sql As String
            Dim dt, dt1 As DataTable
            Dim dtUser As DataTable
            Dim AssessmentId As Integer

            Dim PaidDate As String
            Dim PaidAmount As String

            Dim ReceiptPaymentId As Integer
            Dim ChequeNo, ChequeDate, ChequeBank As String
            Dim NetPropertyTax, EducationCess, SwachhBharatTax, TotalAmount As Decimal
            Dim Username, PaymentMd As String

            Dim GhankachraTax, VEduCess, ServiceTax, TreeTax, FireTax As Decimal
            Dim InWord As String
            Dim UserdId As Integer
            Dim PaymentOption As String
            ' PrabhagNo is used as the PaymentId key here. Val takes its leading number and CLng
            ' makes it whole, so text such as "abc" gives 0, no payment row matches, and the
            ' Rows(0) reads below fail into the Catch.
            sql = "SELECT  * From PaymentData" & " Where PaymentId =" & CLng(Val(PrabhagNo))
            dt = DB.ReturnDataTable(sql)

            ' Only the first payment row is read. Its PropertyId decides which property,
            ' afterobjection and BillData rows are looked up below.
            AssessmentId = dt.Rows(0)("PropertyId").ToString
            PaidDate = dt.Rows(0)("PaidDate").ToString
            PaidAmount = dt.Rows(0)("PaidAmount").ToString
            ReceiptPaymentId = dt.Rows(0)("PaymentId").ToString
            ChequeNo = dt.Rows(0)("ChequeNo").ToString
            ChequeDate = dt.Rows(0)("ChequeDate").ToString
            ChequeBank = dt.Rows(0)("ChequeBank").ToString
            PaymentOption = dt.Rows(0)("PaymentOption").ToString
            ' Each paid component goes through Convert.ToInt32, so it reaches the receipt as a
            ' whole number even though the variables are Decimal. A null field throws here.
            NetPropertyTax = Convert.ToInt32(dt.Rows(0)("PropertyTax"))
            EducationCess = Convert.ToInt32(dt.Rows(0)("EducationCess"))
            VEduCess = Convert.ToInt32(dt.Rows(0)("VEducationCess"))
            ServiceTax = Convert.ToInt32(dt.Rows(0)("ServiceTax"))
            TreeTax = Convert.ToInt32(dt.Rows(0)("TreeTax"))
            FireTax = Convert.ToInt32(dt.Rows(0)("FireTax"))
            SwachhBharatTax = Convert.ToInt32(dt.Rows(0)("SwachtaTax"))
            GhankachraTax = Convert.ToInt32(dt.Rows(0)("GhankachraTax"))

            TotalAmount = Convert.ToInt32(dt.Rows(0)("TotalAmount"))

            ' An empty UserId gives Username "-", which later makes the receipt show the payment's
            ' TransactionId instead of a user name.
            If dt.Rows(0)("UserId") = "" Then
                Username = "-"
            Else
                ' Otherwise the Login row for this id supplies the name. A missing Login row
                ' throws into the Catch.
                UserdId = dt.Rows(0)("UserId")
                sql = "Select * From Login" & " Where UserId =" & UserdId
                dtUser = DB.ReturnDataTable(sql)
                Username = dtUser.Rows(0)("username")
            End If


            PaymentMd = dt.Rows(0)("PaymentMode")


            sql = "Select  * From Property_Master" & " Where PropertyId =" & AssessmentId
            dt1 = DB.ReturnDataTable(sql)
            ' Each Property_Master row for the PropertyId adds one filled row to PM and one blank
            ' row to OP, so both report tables get the same row count.
            For Row = 0 To dt1.Rows.Count - 1
                Dim AssessmentNumberP, NewAssessmentNumberP, OwnerNameP, PropertyAddressP, TenantNameP, OldAssessmentNumberP As String
                Dim PropertyType As String
                AssessmentNumberP = dt1.Rows(Row)("PropertyID").ToString()
                Dim ZoneNumberP As Decimal = Convert.ToDecimal(dt1.Rows(Row)("ZoneNumber"))
                Dim NewWardNoP As String
                NewWardNoP = dt1.Rows(Row)("NewWardNo").ToString()
                NewAssessmentNumberP = dt1.Rows(Row)("NewPropertyNumber").ToString()
                OwnerNameP = dt1.Rows(Row)("OwnerName").ToString()
                PropertyAddressP = dt1.Rows(Row)("Address").ToString()
                TenantNameP = dt1.Rows(Row)("TenantName").ToString()
                OldAssessmentNumberP = dt1.Rows(Row)("OldPropertyNumber").ToString()
                PropertyType = dt1.Rows(Row)("PropertyType")
                Dim BillYearDT As New DataTable
                Dim strGetSettings As String
                strGetSettings = "Select * From Settings"
                BillYearDT = DB.ReturnDataTable(strGetSettings)
                Dim BillYearSE As String
                BillYearSE = BillYearDT.Rows(0)("BillPeriod").ToString

                Dim dtSE As New DataTable
                Dim IntBillYear As String

                Dim BillStartYear As Integer
                Dim BillEndYear As Integer
                Dim BillNumber As Integer = 0
                Dim GhankachraSQl As String
                Dim GhankachraDT As DataTable
                sql = "Select * From Settings"
                dtSE = DB.ReturnDataTable(sql)
                IntBillYear = dtSE.Rows(0)("BillPeriod").ToString
                ' BillPeriod is read as two years at fixed positions, so "2021-2022" gives 2021
                ' and 2022. A value shorter than nine characters makes Substring throw, and
                ' non-digits fail the Integer assignment.
                BillStartYear = IntBillYear.Substring(0, 4)
                BillEndYear = IntBillYear.Substring(5, 4)

                ' BillNumber is a fixed amount chosen by property type, applied only from start
                ' year 2021. It is added into FinalGrossTax and shown as FinalGhanKachraVTax.
                ' Types not listed here, and every start year before 2021, leave it at 0; for
                ' example, "Shop" in 2021 gives 360.
                If BillStartYear < 2021 Then
                    BillNumber = 0
                ElseIf BillStartYear >= 2021 Then
                    If PropertyType = "Residential" Then
                        BillNumber = 180
                    ElseIf PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" Or PropertyType = "Industrial" Or PropertyType = "Garage" Then
                        BillNumber = 360
                    ElseIf PropertyType = "Educational" Then
                        BillNumber = 540
                    ElseIf PropertyType = "Hotel" Or PropertyType = "Godown" Then
                        BillNumber = 720
                    ElseIf PropertyType = "WeddingHall" Then
                        BillNumber = 3600
                    ElseIf PropertyType = "Hospital" Then
                        BillNumber = 720
                    ElseIf PropertyType = "GovtInst" Or PropertyType = "NagarParishad" Then
                        BillNumber = 540
                    ElseIf PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" Or PropertyType = "Church" Or PropertyType = "UC" Then
                        BillNumber = 0
                    End If
                End If
                GhankachraSQl = "Select * From BillData" & " Where BillYear ='" & BillYearSE & "' And PropertyId =" & AssessmentNumberP
                GhankachraDT = DB.ReturnDataTable(GhankachraSQl)


                Dim AfterObjSQL, AfterTaxSQl As String
                Dim TaxDt, AfterObjDT As DataTable
                Dim AfterFinalNetTax, AfterFinalNetrateValue, AfterFinalFireTax, AfterFinalTreeTax As Decimal
                Dim AfterFinalGrossTax, AfterFinalServiceTax, AfterFinalSwachtaTax, AfterFinalEduCess, AfterFinalVEduCess As Decimal


                Dim FinalNetTax, FinalEduCess, FinalVEduCess, FinalServiceTax, FinalTreeTax As Decimal
                Dim FinalGrossTax, FinalFireTax, FinalSwachtaTax As Decimal

                ' When an afterobjection row exists for the property, its figures replace the
                ' Property_Master Final columns. Only its first row is read.
                AfterObjSQL = "Select * From afterobjection" & " Where PropertyId =" & AssessmentNumberP
                AfterObjDT = DB.ReturnDataTable(AfterObjSQL)
                If AfterObjDT.Rows.Count > 0 Then
                    ' Each value passes through ToString and back to Decimal. A null field becomes
                    ' an empty string, which fails that conversion.
                    AfterFinalNetrateValue = AfterObjDT.Rows(0)("RateableValue").ToString
                    AfterFinalNetTax = AfterObjDT.Rows(0)("PropertyTax").ToString
                    AfterFinalEduCess = AfterObjDT.Rows(0)("EducationCess").ToString
                    AfterFinalVEduCess = AfterObjDT.Rows(0)("VEducationCess").ToString
                    AfterFinalServiceTax = AfterObjDT.Rows(0)("ServiceTax").ToString
                    AfterFinalFireTax = AfterObjDT.Rows(0)("FireTax").ToString
                    AfterFinalTreeTax = AfterObjDT.Rows(0)("TreeTax").ToString
                    AfterFinalSwachtaTax = AfterObjDT.Rows(0)("SwachtaTax").ToString
                    AfterFinalGrossTax = AfterObjDT.Rows(0)("GrossTax").ToString

                    FinalNetTax = AfterFinalNetTax
                    FinalEduCess = AfterFinalEduCess
                    FinalVEduCess = AfterFinalVEduCess
                    FinalServiceTax = AfterFinalServiceTax
                    FinalTreeTax = AfterFinalTreeTax
                    FinalFireTax = AfterFinalFireTax
                    FinalSwachtaTax = AfterFinalSwachtaTax
                    ' BillNumber is added to the gross total on both branches, so FinalGrossTax
                    ' includes the type amount whichever source supplied the other figures.
                    FinalGrossTax = AfterFinalGrossTax + BillNumber
                Else

                    FinalNetTax = dt1.Rows(Row)("FinalPropertyTax")

                    FinalEduCess = dt1.Rows(Row)("FinalEducationCess")

                    FinalVEduCess = dt1.Rows(Row)("FinalVEducationCess")

                    FinalServiceTax = dt1.Rows(Row)("FinalServiceTax")

                    FinalTreeTax = dt1.Rows(Row)("FinalTreeTax")

                    FinalFireTax = dt1.Rows(Row)("FinalFireTax")

                    FinalSwachtaTax = dt1.Rows(Row)("FinalSwachtaTax")

                    FinalGrossTax = dt1.Rows(Row)("FinalGrossTax") + BillNumber

                End If

                ' The BillData row for the current period gives the billed totals. With no such
                ' row, the Rows(0) reads below throw and no report is shown.
                AfterTaxSQl = "Select * From BillData" & " Where BillYear ='" & BillYearSE & "' And PropertyId =" & AssessmentNumberP
                TaxDt = DB.ReturnDataTable(AfterTaxSQl)

                Dim ThakbakiNetTax, ThakbakiEduCess, ThakbakiVEduCess, ThakbakiServiceTax, ThakbakiTreeTax As Decimal
                Dim ThakbakiFireTax, ThakbakiSwachtaTax, ThakbakiGhankachraTax, ThakbakiTotalTax, GhankachraTax1 As Decimal
                Dim GrandNetTax, GrandEduCess, GrandVEduCess, GrandServiceTax, GrandTreeTax As Decimal
                Dim GrandFireTax, GrandSwachtaTax, GrandGhankachraTax, GrandTotalTax As Decimal


                ThakbakiNetTax = 0
                ThakbakiEduCess = 0
                ThakbakiVEduCess = 0
                ThakbakiServiceTax = 0
                ThakbakiTreeTax = 0
                ThakbakiFireTax = 0
                ThakbakiSwachtaTax = 0
                GhankachraTax1 = 0
                ThakbakiGhankachraTax = 0


                GrandNetTax = 0
                GrandEduCess = 0
                GrandVEduCess = 0
                GrandServiceTax = 0
                GrandTreeTax = 0
                GrandFireTax = 0
                GrandSwachtaTax = 0
                GrandGhankachraTax = 0
                GrandTotalTax = 0

                ThakbakiNetTax = TaxDt.Rows(0)("PropertyTax")
                ThakbakiEduCess = TaxDt.Rows(0)("EducationCess")
                ThakbakiVEduCess = TaxDt.Rows(0)("VEducationCess")
                ThakbakiServiceTax = TaxDt.Rows(0)("ServiceTax")
                ThakbakiTreeTax = TaxDt.Rows(0)("TreeTax")
                ThakbakiFireTax = TaxDt.Rows(0)("FireTax")
                ThakbakiSwachtaTax = TaxDt.Rows(0)("SwachtaTax")
                GhankachraTax1 = TaxDt.Rows(0)("GhankachraTax")
                ThakbakiTotalTax = TaxDt.Rows(0)("TotalTax")


                ' Thakbaki is what BillData holds beyond this period's final figures. For example,
                ' BillData PropertyTax 1500 with FinalNetTax 1000 gives ThakbakiNetTax 500.
                ThakbakiNetTax = ThakbakiNetTax - FinalNetTax
                ThakbakiEduCess = ThakbakiEduCess - FinalEduCess
                ThakbakiVEduCess = ThakbakiVEduCess - FinalVEduCess
                ThakbakiServiceTax = ThakbakiServiceTax - FinalServiceTax
                ThakbakiTreeTax = ThakbakiTreeTax - FinalTreeTax
                ThakbakiFireTax = ThakbakiFireTax - FinalFireTax
                ThakbakiSwachtaTax = ThakbakiSwachtaTax - FinalSwachtaTax
                ' Ghankachra works the same way against BillNumber: GhankachraTax1 180 with
                ' BillNumber 180 gives Thakbaki 0.
                ThakbakiGhankachraTax = GhankachraTax1 - BillNumber
                ThakbakiTotalTax = ThakbakiTotalTax - FinalGrossTax

                ' Adding the final figure back makes each Grand value equal the BillData value:
                ' 500 + 1000 = 1500. For the total, TotalTax 2000 and FinalGrossTax 1200 + 180 =
                ' 1380 give Thakbaki 620 and Grand 2000.
                GrandNetTax = ThakbakiNetTax + FinalNetTax
                GrandEduCess = ThakbakiEduCess + FinalEduCess
                GrandVEduCess = ThakbakiVEduCess + FinalVEduCess
                GrandServiceTax = ThakbakiServiceTax + FinalServiceTax
                GrandTreeTax = ThakbakiTreeTax + FinalTreeTax
                GrandFireTax = ThakbakiFireTax + FinalFireTax
                GrandSwachtaTax = ThakbakiSwachtaTax + FinalSwachtaTax
                GrandGhankachraTax = ThakbakiGhankachraTax + BillNumber
                GrandTotalTax = ThakbakiTotalTax + FinalGrossTax

                dr = PM.NewRow()
                dr("PropertyID") = AssessmentNumberP
                dr("ZoneNo") = ZoneNumberP
                dr("NewWardNo") = NewWardNoP
                dr("NewPropertyNumber") = NewAssessmentNumberP
                dr("OldPropertyNumber") = OldAssessmentNumberP
                dr("OwnerName") = OwnerNameP
                dr("TenantName") = TenantNameP
                dr("Address") = PropertyAddressP
                dr("PaymentId") = ReceiptPaymentId
                dr("PaidDate") = PaidDate
                dr("PaidAmount") = PaidAmount
                dr("ChequeNo") = ChequeNo
                dr("BankName") = ChequeBank
                dr("ChequeDate") = ChequeDate
                dr("PaymentMd") = PaymentMd
                dr("PaymentOption") = PaymentOption
                ' Receipts without a login user show the payment's TransactionId in the UserName
                ' column.
                If Username = "-" Then
                    dr("UserName") = dt.Rows(0)("TransactionId")
                Else
                    dr("UserName") = Username
                End If
                ' The words are built from the PaidAmount text as stored, not from TotalAmount.
                InWord = mdlGlobal.AmountInWords(PaidAmount, Nothing, Nothing)
                dr("InWords") = InWord


                ' CInt rounds each Decimal to a whole number, sending halves to the even
                ' neighbour, so 12.5 becomes 12.
                dr("ThakbakiPropertyTax") = CInt(ThakbakiNetTax)
                dr("ThakbakiEducationTax") = CInt(ThakbakiEduCess)
                dr("ThakbakiVEducationTax") = CInt(ThakbakiVEduCess)
                dr("ThakbakiServiceTax") = CInt(ThakbakiServiceTax)
                dr("ThakbakiTreeTax") = CInt(ThakbakiTreeTax)
                dr("ThakbakiFireTax") = CInt(ThakbakiFireTax)
                dr("ThakbakiSwachhtaTax") = CInt(ThakbakiSwachtaTax)
                dr("ThakbakiTotalTax") = CInt(ThakbakiTotalTax)
                dr("GrandPropertyTax") = CInt(GrandNetTax)
                dr("GrandEducationTax") = CInt(GrandEduCess)
                dr("GrandVEducationTax") = CInt(GrandVEduCess)
                dr("GrandServiceTax") = CInt(GrandServiceTax)
                dr("GrandTreeTax") = CInt(GrandTreeTax)
                dr("GrandFireTax") = CInt(GrandFireTax)
                dr("GrandSwachhtaTax") = CInt(GrandSwachtaTax)
                dr("GrandTotalTax") = CInt(GrandTotalTax)
                dr("FinalNetTax") = CInt(FinalNetTax)
                dr("FinalEduCess") = CInt(FinalEduCess)
                dr("FinalVEduCess") = CInt(FinalVEduCess)
                dr("FinalServiceTax") = CInt(FinalServiceTax)
                dr("FinalTreeTax") = CInt(FinalTreeTax)
                dr("FinalFireTax") = CInt(FinalFireTax)
                ' The FinalGhanKachra column receives the Swachta figure. The BillNumber amount
                ' goes to FinalGhanKachraVTax below.
                dr("FinalGhanKachra") = CInt(FinalSwachtaTax)
                dr("FinalGrossTax") = CInt(FinalGrossTax)


                ' The Shasti column is written as a fixed "0" rather than computed.
                dr("Shasti") = "0"


                dr("ThakbakiGhankachraTax") = CInt(ThakbakiGhankachraTax)
                dr("GrandGhankachraTax") = CInt(GrandGhankachraTax)
                dr("FinalGhanKachraVTax") = CInt(BillNumber)

                ' The Paid columns carry the payment row's amounts, while Final, Thakbaki and
                ' Grand come from the property, revision and BillData rows. PaidGhanKachra takes
                ' the Swachta amount and PaidGhanKachraTax the Ghankachra one.
                dr("PaidNetTax") = NetPropertyTax
                dr("PaidEduCess") = EducationCess
                dr("PaidVEduCess") = VEduCess
                dr("PaidServiceTax") = ServiceTax
                dr("PaidTreeTax") = TreeTax
                dr("PaidFireTax") = FireTax
                dr("PaidGhanKachra") = SwachhBharatTax
                dr("PaidGhanKachraTax") = GhankachraTax
                dr("PaidGrossTax") = TotalAmount
                ' Session and the council details come from the same Settings row whose BillPeriod
                ' keyed the BillData lookup.
                dr("Session") = BillYearSE
                dr("CouncilName") = BillYearDT.Rows(0)("CouncilName").ToString
                dr("DistrictName") = BillYearDT.Rows(0)("DistrictName").ToString
                Dim filepath As String
                filepath = BillYearDT.Rows(0)("ImagePath").ToString
                PM.Rows.Add(dr)
                ' A blank OP row is added for each property, so OldPropertyTax has one row per
                ' PropertyMaster row.
                dr = OP.NewRow()
                OP.Rows.Add(dr)
            Next

            ' Both tables go into one DataSet named ReportData, which becomes the report's data
            ' source. The viewer gets the report only after the loop finishes without error.
            ds.Tables.Add(PM)
            ds.Tables.Add(OP)
            If ds.Tables.Count > 0 Then
                rptBillReceipt.SetDataSource(ds)
                CrystalReportViewer1.ReportSource = rptBillReceipt
            End If
        Catch excLoad As Exception
            ' Any failure above, such as a missing row or a bad conversion, lands here. The
            ' message is shown and the viewer is left without a report.
            MsgBox(excLoad.Message, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Left empty; the report source is set from the form's Load handler instead.
    ''' </summary>
    Private Sub CrystalReportViewer1_Load(sender As Object, e As EventArgs) Handles CrystalReportViewer1.Load

    End Sub

    Private Sub frmBillReceipt_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs on each close, after the viewer has shown the report built in Load.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

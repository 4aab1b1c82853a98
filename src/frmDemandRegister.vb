''' <summary>
''' Fills a report viewer with a demand register of properties in one ward, built entirely when the
''' form loads. The caller must set PrabhagNo, and optionally FormNumber, FormNumberFrom and
''' ReportType, before the form is shown, because the Load handler reads them to select
''' Property_Master rows. For each property, the handler combines arrears from Thakbaki, a per-year
''' amount from BillData, and either summed afterobjection rows or the property's own Final columns
''' into one row of a typed PropertyMaster table. It then binds a DataSet of three typed tables to
''' rptDemandRegister, and FormClosed passes the viewer to ReleaseReport again.
''' </summary>
Public Class frmDemandRegister

    ''' <summary>
    ''' Lower bound of the range filter; when it is empty or Nothing the range filter is skipped,
    ''' since VB string comparison treats Nothing as "".
    ''' </summary>
    Public FormNumber As String
    ''' <summary>
    ''' Upper bound of the range filter, used only when FormNumber is non-empty.
    ''' </summary>
    Public FormNumberFrom As String
    ''' <summary>
    ''' Ward value matched against NewWardNo in both branches of the selection query.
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
    ''' <summary>
    ''' Column name put directly into the range query's WHERE clause, so it must name a real
    ''' Property_Master column.
    ''' </summary>
    Public ReportType As String
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0


    Private Sub frmDemandRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim rptDoc As New rptDemandRegister
            Dim dtPropertyMaster As New ReportData.PropertyMasterDataTable
            Dim dtOldPropertyTax As New ReportData.OldPropertyTaxDataTable
            Dim dtFloorDetails As New ReportData.FloorDetailsDataTable
            Dim rowFloorDetails As DataRow
            Dim floorItem As New FloorListViewItem
            Dim ds As New DataSet("ReportData")
            Dim dtDetails As DataTable
            Dim strQuery As String

            ' With a start number, rows are limited to ReportType values between the two bounds
            ' inclusive and to the ward. The values are quoted, so the bounds compare as text, not
            ' numbers: "10" sorts before "9". Doubling each single quote keeps the inputs inside
            ' their SQL literals. Both branches order by FormNumber whatever column the range
            ' uses.
            If FormNumber <> "" Then
                strQuery = "SELECT * FROM Property_Master where " + ReportType + ">='" & Replace(FormNumber, "'", "''") & "'And " + ReportType + "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dtDetails = DB.ReturnDataTable(strQuery)
            Else
                strQuery = "SELECT * FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dtDetails = DB.ReturnDataTable(strQuery)
            End If

            ' Each selected property yields exactly one PropertyMaster row, and an empty selection
            ' still binds empty tables to the report.
            For i As Integer = 0 To dtDetails.Rows.Count - 1
                Dim BillYear As String
                Dim Property_ID As String
                Dim ZoneNumber As Decimal
                Dim WardNo As String
                Dim PropertyNumber As String
                Dim OldPropertyNumber As String
                Dim OwnerName As String
                Dim TenantName As String
                Dim ObjectionPropertyTax As Decimal
                Dim ObjectionServiceTax As Decimal
                Dim ObjectionEducationTax As Decimal
                Dim ObjectionFireTax As Decimal
                Dim ObjectionGrandTotal As Decimal
                Dim ObjectionSwachhtaTax As Decimal
                Dim ObjectionFinalGrossTax As Decimal
                Dim ObjectionTreeTax As Decimal
                Dim ObjectionVEduTax As Decimal
                Dim GhankachraTax As Decimal
                Dim afObjectionTable As DataTable
                Dim ObjectionTable As DataTable
                Dim strObjectionQuery As String
                Dim ActionQuery As String
                Dim strThakbakiQuery As String
                Dim dtThakbakiData As DataTable
                Dim ThakbakiPropertyTax As Decimal
                Dim ThakbakiEducationTax As Decimal
                Dim ThakbakiVEducationTax As Decimal
                Dim ThakbakiServiceTax As Decimal
                Dim ThakbakiTreeTax As Decimal
                Dim ThakbakiFireTax As Decimal
                Dim ThakbakiSwachhtaTax As Decimal
                Dim ThakbakiTotalTax As Decimal
                Dim strSettings As String
                Dim dtSettings As New DataTable
                Dim sumObjectionPropertyTax As Decimal
                Dim sumObjectionEducationTax As Decimal
                Dim sumObjectionFireTax As Decimal
                Dim sumObjectionTotal As Decimal
                Dim sumObjectionVEducationCess As Decimal
                Dim sumObjectionServiceTax As Decimal
                Dim sumObjectionSwachhtaTax As Decimal
                Dim sumObjectionTreeTax As Decimal
                Dim sumObjectionGrossTax As Decimal

                ' Settings is re-read for every property, and only its first row is used. With no
                ' Settings row, Rows(0) throws and the Catch below shows the message instead of a
                ' report.
                strSettings = "Select * From Settings"
                dtSettings = DB.ReturnDataTable(strSettings)

                BillYear = dtSettings.Rows(0).Item("billperiod").ToString
                Property_ID = dtDetails.Rows(i).Item("PropertyID").ToString
                ' Convert.ToDecimal throws on a DBNull ZoneNumber, which aborts the whole load
                ' rather than skipping this property.
                ZoneNumber = Convert.ToDecimal(dtDetails.Rows(i).Item("ZoneNumber"))
                WardNo = dtDetails.Rows(i).Item("NewWardNo").ToString
                PropertyNumber = dtDetails.Rows(i).Item("NewPropertyNumber").ToString
                OldPropertyNumber = dtDetails.Rows(i).Item("OldPropertyNumber").ToString
                OwnerName = dtDetails.Rows(i).Item("OwnerName").ToString
                TenantName = dtDetails.Rows(i).Item("TenantName").ToString

                OwnerName = StripSpaces(OwnerName)
                TenantName = StripSpaces(TenantName)

                'Calculating the thakbaki data
                strThakbakiQuery = "Select * From Thakbaki Where BillPeriod ='" & BillYear & "' And PropertyId =" & Property_ID & ""
                dtThakbakiData = DB.ReturnDataTable(strThakbakiQuery)
                ' Only the first matching arrears row is read. A property with no row gets zero
                ' arrears, so the Grand columns below reduce to the current-year amounts.
                If dtThakbakiData.Rows.Count > 0 Then
                    ThakbakiPropertyTax = dtThakbakiData.Rows(0).Item("PropertyTax")
                    ThakbakiEducationTax = dtThakbakiData.Rows(0).Item("EducationCess")
                    ThakbakiVEducationTax = dtThakbakiData.Rows(0).Item("VEduCess")
                    ThakbakiServiceTax = dtThakbakiData.Rows(0).Item("ServiceTax")
                    ThakbakiTreeTax = dtThakbakiData.Rows(0).Item("TreeTax")
                    ThakbakiSwachhtaTax = dtThakbakiData.Rows(0).Item("SwachhtaTax")
                    ThakbakiFireTax = dtThakbakiData.Rows(0).Item("FireTax")
                    ThakbakiTotalTax = dtThakbakiData.Rows(0).Item("GrandTotal")
                Else
                    ThakbakiPropertyTax = "0"
                    ThakbakiEducationTax = "0"
                    ThakbakiVEducationTax = "0"
                    ThakbakiServiceTax = "0"
                    ThakbakiTreeTax = "0"
                    ThakbakiSwachhtaTax = "0"
                    ThakbakiFireTax = "0"
                    ThakbakiTotalTax = "0"
                End If

                'Calculating the GhankachraTax from database
                strObjectionQuery = "Select * From BillData Where BillYear ='" & BillYear & "' And PropertyId =" & Property_ID
                ObjectionTable = DB.ReturnDataTable(strObjectionQuery)
                If ObjectionTable.Rows.Count > 0 Then
                    GhankachraTax = ObjectionTable.Rows(0).Item("GhankachraTax")
                Else
                    GhankachraTax = "0"
                End If

                ' Calculating the objection data from database
                ActionQuery = "Select * From afterobjection Where PropertyId =" & Property_ID
                afObjectionTable = DB.ReturnDataTable(ActionQuery)
                ' The sums are reset per property because the variables are declared inside the
                ' loop body, and the loop accumulates into them.
                sumObjectionTotal = 0
                sumObjectionPropertyTax = 0
                sumObjectionEducationTax = 0
                sumObjectionVEducationCess = 0
                sumObjectionServiceTax = 0
                sumObjectionTreeTax = 0
                sumObjectionFireTax = 0
                sumObjectionSwachhtaTax = 0
                sumObjectionGrossTax = 0

                ' Objection rows replace the property's own Final amounts entirely. For example,
                ' two rows with PropertyTax 300 and 200 give ObjectionPropertyTax 500, whatever
                ' FinalPropertyTax holds.
                If afObjectionTable.Rows.Count > 0 Then
                    For k As Integer = 0 To afObjectionTable.Rows.Count - 1
                        sumObjectionTotal += afObjectionTable.Rows(k).Item("PropertyTax")
                        sumObjectionPropertyTax += afObjectionTable.Rows(k).Item("PropertyTax")
                        sumObjectionEducationTax += afObjectionTable.Rows(k).Item("EducationCess")
                        sumObjectionVEducationCess += afObjectionTable.Rows(k).Item("VEducationCess")
                        sumObjectionServiceTax += afObjectionTable.Rows(k).Item("ServiceTax")
                        sumObjectionTreeTax += afObjectionTable.Rows(k).Item("TreeTax")
                        sumObjectionFireTax += afObjectionTable.Rows(k).Item("FireTax")
                        ' The source column is spelled SwachtaTax here, unlike SwachhtaTax in
                        ' Thakbaki.
                        sumObjectionSwachhtaTax += afObjectionTable.Rows(k).Item("SwachtaTax")
                        sumObjectionGrossTax += afObjectionTable.Rows(k).Item("GrossTax")
                    Next
                    ObjectionGrandTotal = sumObjectionTotal
                    ObjectionPropertyTax = sumObjectionPropertyTax
                    ObjectionEducationTax = sumObjectionEducationTax
                    ObjectionVEduTax = sumObjectionVEducationCess
                    ObjectionServiceTax = sumObjectionServiceTax
                    ObjectionTreeTax = sumObjectionTreeTax
                    ObjectionFireTax = sumObjectionFireTax
                    ObjectionSwachhtaTax = sumObjectionSwachhtaTax
                    ObjectionFinalGrossTax = sumObjectionGrossTax
                Else
                    ' With no objection rows, the current-year amounts come from the
                    ' Property_Master row itself. A DBNull in any of these columns throws on
                    ' assignment to Decimal.
                    ObjectionGrandTotal = dtDetails.Rows(i).Item("FinalTaxableValue")
                    ObjectionPropertyTax = dtDetails.Rows(i).Item("FinalPropertyTax")
                    ObjectionEducationTax = dtDetails.Rows(i).Item("FinalEducationCess")
                    ObjectionVEduTax = dtDetails.Rows(i).Item("FinalVEducationCess")
                    ObjectionServiceTax = dtDetails.Rows(i).Item("FinalServiceTax")
                    ObjectionTreeTax = dtDetails.Rows(i).Item("FinalTreeTax")
                    ObjectionFireTax = dtDetails.Rows(i).Item("FinalFireTax")
                    ObjectionSwachhtaTax = dtDetails.Rows(i).Item("FinalSwachtaTax")
                    ObjectionFinalGrossTax = dtDetails.Rows(i).Item("FinalGrossTax")
                End If

                ' The variable named for floor details holds a PropertyMaster row here, and it is
                ' reassigned to rows of the other two tables further down.
                rowFloorDetails = dtPropertyMaster.NewRow

                rowFloorDetails.Item("PropertyID") = Property_ID
                rowFloorDetails.Item("ZoneNo") = ZoneNumber
                rowFloorDetails.Item("NewWardNo") = WardNo
                rowFloorDetails.Item("CouncilName") = dtSettings.Rows(0).Item("CouncilName").ToString
                rowFloorDetails.Item("DistrictName") = dtSettings.Rows(0).Item("DistrictName").ToString
                rowFloorDetails.Item("Session") = dtSettings.Rows(0).Item("BillPeriod").ToString
                rowFloorDetails.Item("NewPropertyNumber") = PropertyNumber
                rowFloorDetails.Item("OldPropertyNumber") = OldPropertyNumber
                rowFloorDetails.Item("OldRatableValue") = dtDetails(i).Item("OldTaxableValue")
                rowFloorDetails.Item("OwnerName") = OwnerName
                rowFloorDetails.Item("TenantName") = TenantName

                ' Amounts are stored as whole numbers. Convert.ToInt32 on a Decimal rounds half to
                ' even, so 120.50 becomes 120 and 121.50 becomes 122.
                rowFloorDetails.Item("ThakbakiPropertyTax") = Convert.ToInt32(ThakbakiPropertyTax)
                rowFloorDetails.Item("ThakbakiEducationTax") = Convert.ToInt32(ThakbakiEducationTax)
                rowFloorDetails.Item("ThakbakiVEducationTax") = Convert.ToInt32(ThakbakiVEducationTax)
                rowFloorDetails.Item("ThakbakiServiceTax") = Convert.ToInt32(ThakbakiServiceTax)
                rowFloorDetails.Item("ThakbakiTreeTax") = Convert.ToInt32(ThakbakiTreeTax)
                rowFloorDetails.Item("ThakbakiFireTax") = Convert.ToInt32(ThakbakiFireTax)
                rowFloorDetails.Item("ThakbakiSwachhtaTax") = Convert.ToInt32(ThakbakiSwachhtaTax)
                rowFloorDetails.Item("ThakbakiTotalTax") = Convert.ToInt32(ThakbakiTotalTax)
                ' Each Grand column is arrears plus current amount, added as decimals before
                ' rounding. For example, arrears 120.50 plus current 300.00 gives 420.50, stored
                ' as 420. Rounding the parts separately would give 120 + 300 = 420 here, but with
                ' 0.6 + 0.6 it would give 2 rather than 1.
                rowFloorDetails.Item("GrandPropertyTax") = Convert.ToInt32((ThakbakiPropertyTax + ObjectionPropertyTax))
                rowFloorDetails.Item("GrandEducationTax") = Convert.ToInt32((ThakbakiEducationTax + ObjectionEducationTax))
                rowFloorDetails.Item("GrandVEducationTax") = Convert.ToInt32((ThakbakiVEducationTax + ObjectionVEduTax))
                rowFloorDetails.Item("GrandServiceTax") = Convert.ToInt32((ThakbakiServiceTax + ObjectionServiceTax))
                rowFloorDetails.Item("GrandTreeTax") = Convert.ToInt32((ThakbakiTreeTax + ObjectionTreeTax))
                rowFloorDetails.Item("GrandFireTax") = Convert.ToInt32((ThakbakiFireTax + ObjectionFireTax))
                rowFloorDetails.Item("GrandSwachhtaTax") = Convert.ToInt32((ThakbakiSwachhtaTax + ObjectionSwachhtaTax))
                rowFloorDetails.Item("GrandTotalTax") = Convert.ToInt32((ThakbakiTotalTax + ObjectionFinalGrossTax))
                ' Final columns carry the current-year amount alone, without arrears.
                rowFloorDetails.Item("FinalNetTax") = Convert.ToInt32(ObjectionPropertyTax)
                rowFloorDetails.Item("FinalEduCess") = Convert.ToInt32(ObjectionEducationTax)
                rowFloorDetails.Item("FinalVEduCess") = Convert.ToInt32(ObjectionVEduTax)
                rowFloorDetails.Item("FinalServiceTax") = Convert.ToInt32(ObjectionServiceTax)
                rowFloorDetails.Item("FinalTreeTax") = Convert.ToInt32(ObjectionTreeTax)
                rowFloorDetails.Item("FinalFireTax") = Convert.ToInt32(ObjectionFireTax)
                ' The FinalGhanKachra column receives the Swachhta amount. The BillData
                ' GhankachraTax goes to FinalGhanKachraVTax and to GrandGhankachraTax unchanged,
                ' since no arrears value is added for it.
                rowFloorDetails.Item("FinalGhanKachra") = Convert.ToInt32(ObjectionSwachhtaTax)
                rowFloorDetails.Item("FinalGrossTax") = Convert.ToInt32(ObjectionFinalGrossTax)
                rowFloorDetails.Item("FinalGhanKachraVTax") = Convert.ToInt32(GhankachraTax)
                rowFloorDetails.Item("GrandGhankachraTax") = Convert.ToInt32(GhankachraTax)
                rowFloorDetails.Item("ThakbakiGhankachraTax") = "0"

                ' Only this row is added to its table. The OldPropertyTax row created next is
                ' never added, so that table stays empty.
                dtPropertyMaster.Rows.Add(rowFloorDetails)
                Dim propFTax As New PropertyTaxInfo
                rowFloorDetails = dtOldPropertyTax.NewRow

                ' A blank FloorDetails row is added per property, so the floor table's row count
                ' always equals the property row count.
                rowFloorDetails = dtFloorDetails.NewRow
                dtFloorDetails.Rows.Add(rowFloorDetails)

            Next

            ' The three typed tables are grouped into a DataSet named ReportData, which is what
            ' SetDataSource receives.
            ds.Tables.Add(dtPropertyMaster)
            ds.Tables.Add(dtOldPropertyTax)
            ds.Tables.Add(dtFloorDetails)

            If ds.Tables.Count > 0 Then
                ' ReleaseReport is called on the viewer before the new report is assigned as its
                ' source.
                ReleaseReport(Me.CrystalReportViewer1)
                rptDoc.SetDataSource(ds)
                Me.CrystalReportViewer1.ReportSource = rptDoc
            End If
        Catch ex As Exception
            ' Any failure while querying, converting or binding ends here. The user sees only the
            ' message text, and the viewer gets no new report source.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmDemandRegister_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form passes the viewer to ReleaseReport once more, matching the call made
        ' before binding in Load.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

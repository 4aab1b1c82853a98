''' <summary>
''' Builds and shows a second-objection notice report when the form loads, then passes the viewer to
''' ReleaseReport when the form closes. The caller sets the public FormNumber, FormNumberFrom and
''' PrabhagNo fields before showing the form. The load handler queries second objections joined to
''' their property records, either for a range of objection ids within one ward or for the whole
''' ward. It copies each result row, plus shared Settings values, into a typed PropertyMaster table
''' inside a DataSet and binds that DataSet to the Crystal report shown in CrystalReportViewer1.
''' </summary>
Public Class frmSecondObjectionNotice
    Public FormNumber As String
    Public FormNumberFrom As String
    Public PrabhagNo As String
    Public FromNo As String
    Public ToNo As String
    Public ReportType As String
    Private Sub PropertyViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            'Report Object
            Dim objSecondObjectionNotice As New rptSecondObjectionNotice

            'Report DataTables
            Dim dtPropertyMaster As New ReportData.PropertyMasterDataTable
            Dim dtPropertyFloor As New ReportData.PropertyFloorDataTable
            Dim dtPropertyTax As New ReportData.OldPropertyTaxDataTable

            Dim drreportrow As DataRow

            Dim lvfFloorData As New FloorListViewItem


            Dim ds As New DataSet("ReportData")

            'Localization of Global Variables
            Dim strNewPropertyNumber As String
            Dim strOwnerName As String
            Dim strTenantName As String
            Dim strAddress As String
            Dim strObjectionId As String
            Dim strLongitide As String
            Dim strLatitude As String
            Dim strApplicationDate As String
            Dim strHearingDate As String
            Dim strHearingTime As String
            Dim strRemark As String

            Dim iCount As Integer

            Dim strOldPropertyNumber As String

            Dim strPropertyID As String
            Dim strNewWardNo As String

            Dim strsqlData As String
            Dim dtData As DataTable
            ' A non-empty FormNumber selects range mode; an empty FormNumber, or Nothing, which
            ' VB's "<>" also treats as equal to "", lists every objection in the ward. For
            ' example, FormNumber "5", FormNumberFrom "9" and PrabhagNo "3" give SObjectionId >=
            ' '5' And <= '9' in ward 3, with both ends included.
            If FormNumber <> "" Then
                ' Each Replace doubles single quotes so a value such as O'Neil becomes O''Neil and
                ' stays inside its literal. The bounds are compared as quoted text literals, and
                ' FormNumberFrom is read only in this branch.
                strsqlData = "Select SecondObjection.*, Property_Master.NewWardNo,Property_Master.ContactNo,Property_Master.Longitide,Property_Master.Latitude, Property_Master.OldPropertyNumber,Property_Master.OwnerName,Property_Master.TenantName, Property_Master.NewPropertyNumber, Property_Master.Address From Property_Master Inner Join SecondObjection on Property_Master.PropertyId = SecondObjection.PropertyId where SObjectionId >='" & Replace(FormNumber, "'", "''") & "'And SObjectionId <= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY SObjectionId ASC"
                dtData = DB.ReturnDataTable(strsqlData)
            Else
                ' In whole-ward mode, rows are ordered by the property's FormNumber column rather
                ' than by SObjectionId.
                strsqlData = "Select SecondObjection.*, Property_Master.NewWardNo,Property_Master.ContactNo,Property_Master.Longitide,Property_Master.Latitude, Property_Master.OldPropertyNumber,Property_Master.OwnerName,Property_Master.TenantName, Property_Master.NewPropertyNumber, Property_Master.Address From Property_Master Inner Join SecondObjection on Property_Master.PropertyId = SecondObjection.PropertyId where NewWardNo='" & Replace(PrabhagNo, "'", "''") & "' ORDER BY Property_Master.FormNumber ASC"
                dtData = DB.ReturnDataTable(strsqlData)
            End If

            ' When the query returns no rows, this loop is skipped and the report is still bound
            ' with an empty master table.
            For iCount = 0 To dtData.Rows.Count - 1

                ' ToString turns a DBNull column into an empty string, so missing property or
                ' hearing values print blank instead of throwing.
                strPropertyID = dtData.Rows(iCount).Item("PropertyID").ToString
                strNewWardNo = dtData.Rows(iCount).Item("NewWardNo").ToString
                strNewPropertyNumber = dtData.Rows(iCount).Item("NewPropertyNumber").ToString
                strOldPropertyNumber = dtData.Rows(iCount).Item("OldPropertyNumber").ToString
                strOwnerName = dtData.Rows(iCount).Item("OwnerName").ToString
                strTenantName = dtData.Rows(iCount).Item("TenantName").ToString
                strAddress = dtData.Rows(iCount).Item("Address").ToString
                ' The printed objection number is the SObjectionId that the range filter above uses.
                strObjectionId = dtData.Rows(iCount).Item("SObjectionId").ToString
                strLongitide = dtData.Rows(iCount).Item("Longitide").ToString
                strLatitude = dtData.Rows(iCount).Item("Latitude").ToString
                strApplicationDate = dtData.Rows(iCount).Item("SObjectionDate").ToString
                strRemark = dtData.Rows(iCount).Item("Remark").ToString
                strHearingDate = dtData.Rows(iCount).Item("SHearingDate").ToString
                strHearingTime = dtData.Rows(iCount).Item("SHearingTime").ToString

                ' Only the owner and tenant names go through StripSpaces; the address and remark
                ' are copied as read.
                strOwnerName = StripSpaces(strOwnerName)
                strTenantName = StripSpaces(strTenantName)

                drreportrow = dtPropertyMaster.NewRow
                drreportrow.Item("PropertyID") = strPropertyID
                drreportrow.Item("NewWardNo") = strNewWardNo
                drreportrow.Item("NewPropertyNumber") = strNewPropertyNumber
                drreportrow.Item("OldPropertyNumber") = strOldPropertyNumber
                drreportrow.Item("OwnerName") = strOwnerName
                drreportrow.Item("TenantName") = strTenantName
                drreportrow.Item("Address") = strAddress
                drreportrow.Item("ApplicationDate") = strApplicationDate
                drreportrow.Item("Remark") = strRemark
                drreportrow.Item("HearingDate") = strHearingDate
                drreportrow.Item("HearingTime") = strHearingTime
                drreportrow.Item("Longitude") = strLongitide
                drreportrow.Item("Latitude") = strLatitude
                ' Each report row carries the objection id in addition to the property and hearing
                ' fields, so one printed notice corresponds to one SecondObjection row.
                drreportrow.Item("ObjectionId") = strObjectionId

                Dim dt As New DataTable
                Dim sql As String

                ' Settings is read once per notice, and every notice gets the same council,
                ' district, notice date and session from its first row. An empty Settings table
                ' makes Rows(0) throw, which ends the load with an error message and no report.
                sql = "Select * From Settings"
                dt = DB.ReturnDataTable(sql)

                drreportrow.Item("CouncilName") = dt.Rows(0)("CouncilName").ToString
                drreportrow.Item("DistrictName") = dt.Rows(0)("DistrictName").ToString
                drreportrow.Item("NoticeDate") = dt.Rows(0)("NoticeDate2").ToString
                drreportrow.Item("Session") = dt.Rows(0)("Session").ToString


                ' The row is added only after the Settings columns are filled, so a failure while
                ' reading Settings leaves no partial row in the table.
                dtPropertyMaster.Rows.Add(drreportrow)

            Next

            ' The tax and floor tables are never filled here, so they are added empty beside the
            ' master table.
            ds.Tables.Add(dtPropertyTax)
            ds.Tables.Add(dtPropertyFloor)
            ds.Tables.Add(dtPropertyMaster)


            ' Three tables were just added, so this check holds whenever the adds above succeed.
            If ds.Tables.Count > 0 Then

                objSecondObjectionNotice.SetDataSource(ds)

                Me.CrystalReportViewer1.ReportSource = objSecondObjectionNotice

            End If

        Catch ex As Exception
            ' Any failure in the queries, a missing column name or an empty Settings table lands
            ' here. The message is shown with the form's title as caption, and the viewer is left
            ' without a report source.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    ''' <summary>
    ''' This runs after the form has closed, and it passes the viewer that still holds the report
    ''' bound during load.
    ''' </summary>
    Private Sub frmSecondObjectionNotice_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

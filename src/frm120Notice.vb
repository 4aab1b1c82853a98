' Fills a Crystal Reports viewer with objection notices for one ward. The caller sets the public
' fields before the form is shown, and the Load handler reads them to query the database. The
' handler joins each objection with its property record, copies each joined row into a typed
' PropertyMaster row, adds council details from the Settings table, and binds the resulting data
' set to the report. Closing the form hands the viewer to ReleaseReport.
Imports System
Public Class frm120Notice
    ''' <summary>
    ''' FormNumber, FormNumberFrom and PrabhagNo drive the query in Load. A non-empty FormNumber
    ''' switches it from a whole-ward listing to an ObjectionId range.
    ''' </summary>
    Public FormNumber As String
    Public FormNumberFrom As String
    Public PrabhagNo As String
    Public FromNo As String
    Public ToNo As String
    Public ReportType As String




    ''' <summary>
    ''' Reads the public fields, so they must be assigned before the form loads. Any failure is
    ''' shown as a message box, and the viewer is then left without a report source.
    ''' </summary>
    Private Sub PropertyViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim q As String
            Dim rptOrderSheet As rpt120Notice
            Dim dtProperty As ReportData.PropertyMasterDataTable
            Dim dtFloorDetails As ReportData.PropertyFloorDataTable
            Dim drPropertyMaster As DataRow
            Dim dtOldProperty As ReportData.OldPropertyTaxDataTable
            Dim fli As FloorListViewItem
            Dim ds As DataSet


            rptOrderSheet = New rpt120Notice
            dtProperty = New ReportData.PropertyMasterDataTable
            dtFloorDetails = New ReportData.PropertyFloorDataTable
            dtOldProperty = New ReportData.OldPropertyTaxDataTable
            fli = New FloorListViewItem
            ' The data set is named "ReportData". The three typed tables added to it below supply
            ' the tables that rpt120Notice is bound to.
            ds = New DataSet("ReportData")

            Dim dt As DataTable

            ' An empty FormNumber prints every objection in the ward. A non-empty one limits the
            ' output to ObjectionIds from FormNumber through FormNumberFrom.
            If FormNumber <> "" Then
                ' Each value has its single quotes doubled before it is put inside quotes, so a
                ' ward of A'1 becomes 'A''1'. Both bounds of the range are compared as quoted
                ' literals.
                q = "Select Objection.*, Property_Master.NewWardNo," &
                                                       "Property_Master.ContactNo," &
                                                        "Property_Master.Longitide," &
                                                        "Property_Master.Latitude," &
                                                        " Property_Master.OldPropertyNumber," &
                                                        "Property_Master.OwnerName," &
                                                        "Property_Master.TenantName," &
                                                        " Property_Master.NewPropertyNumber," &
                                                        " Property_Master.Address" &
                                                        " From Property_Master Inner Join Objection on Property_Master.PropertyId" &
                                                        " = Objection.PropertyId where ObjectionId >='" & Replace(FormNumber, "'", "''") & "'And ObjectionId <= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY ObjectionId ASC"
                dt = DB.ReturnDataTable(q)
            Else
                ' This query lists the whole ward ordered by Property_Master.FormNumber rather
                ' than by ObjectionId.
                q = "Select Objection.*, Property_Master.NewWardNo," &
                                                          "Property_Master.ContactNo," &
                                                           "Property_Master.Longitide," &
                                                           "Property_Master.Latitude," &
                                                           " Property_Master.OldPropertyNumber," &
                                                           "Property_Master.OwnerName," &
                                                           "Property_Master.TenantName," &
                                                           " Property_Master.NewPropertyNumber," &
                                                           " Property_Master.Address" &
                                                           " From Property_Master Inner Join Objection on Property_Master.PropertyId" &
                                                           " = Objection.PropertyId where NewWardNo='" & Replace(PrabhagNo, "'", "''") & "' ORDER BY Property_Master.FormNumber ASC"
                dt = DB.ReturnDataTable(q)
            End If


            ' When the query returns no rows, the loop is skipped and the report is still bound
            ' with empty tables.
            For cnt As Int32 = 0 To dt.Rows.Count - 1
                Dim PId As String
                Dim WardNo As String
                Dim NewNumer As String
                Dim OldNumer As String
                Dim OwnerName As String
                Dim TenantName As String
                Dim Address As String

                Dim ObjectionId As String
                Dim act As String
                Dim longitude As String
                Dim latitude As String

                Dim ApplicationBy As String
                Dim ObjectionOn As String
                Dim ApplicationDate As String
                Dim Remarks As String

                Dim HearingDate As String
                Dim HearingTime As String

                ' ToString turns a DBNull column into an empty string, so missing values reach the
                ' report as blanks rather than raising errors.
                PId = dt.Rows(cnt).Item("PropertyID").ToString()

                WardNo = dt.Rows(cnt).Item("NewWardNo").ToString()
                NewNumer = dt.Rows(cnt).Item("NewPropertyNumber").ToString()
                OldNumer = dt.Rows(cnt).Item("OldPropertyNumber").ToString()
                OwnerName = dt.Rows(cnt).Item("OwnerName").ToString()
                TenantName = dt.Rows(cnt).Item("TenantName").ToString()
                Address = dt.Rows(cnt).Item("Address").ToString()
                ObjectionId = dt.Rows(cnt).Item("ObjectionId").ToString()
                longitude = dt.Rows(cnt).Item("Longitide").ToString()
                latitude = dt.Rows(cnt).Item("Latitude").ToString()
                ' The report's ContactNo comes from the objection's ApplicantContactNo, not from
                ' the Property_Master.ContactNo column the query also selects.
                act = dt.Rows(cnt).Item("ApplicantContactNo").ToString()
                ApplicationDate = dt.Rows(cnt).Item("ApplicationDate").ToString()
                ApplicationBy = dt.Rows(cnt).Item("ApplicationBy").ToString()
                ObjectionOn = dt.Rows(cnt).Item("ObjectionReason").ToString()
                Remarks = dt.Rows(cnt).Item("Remark").ToString()
                HearingDate = dt.Rows(cnt).Item("HearingDate").ToString()
                HearingTime = dt.Rows(cnt).Item("HearingTime").ToString()
                ' Only the two name fields pass through StripSpaces before they are stored.
                OwnerName = StripSpaces(OwnerName)
                TenantName = StripSpaces(TenantName)

                ' The new row belongs to the table only once it is added at the end of the
                ' iteration. Column names such as Longitude and ObjectionOn differ from the
                ' query's Longitide and ObjectionReason.
                drPropertyMaster = dtProperty.NewRow

                drPropertyMaster("PropertyID") = PId
                drPropertyMaster("NewWardNo") = WardNo
                drPropertyMaster("NewPropertyNumber") = NewNumer
                drPropertyMaster("OldPropertyNumber") = OldNumer
                drPropertyMaster("OwnerName") = OwnerName
                drPropertyMaster("TenantName") = TenantName
                drPropertyMaster("Address") = Address
                drPropertyMaster("ObjectionOn") = ObjectionOn
                drPropertyMaster("ApplicationDate") = ApplicationDate
                drPropertyMaster("ApplicationBy") = ApplicationBy
                drPropertyMaster("Remark") = Remarks
                drPropertyMaster("HearingDate") = HearingDate
                drPropertyMaster("HearingTime") = HearingTime
                drPropertyMaster("Longitude") = longitude
                drPropertyMaster("Latitude") = latitude
                drPropertyMaster("ContactNo") = act
                drPropertyMaster("ObjectionId") = ObjectionId

                ' Settings is read on each iteration, and its first row supplies the heading
                ' fields. An empty Settings table makes Rows(0) throw, which ends the load through
                ' the catch block.
                Dim dt3 As New DataTable
                Dim Sql2 As String = "Select * From Settings"
                dt3 = DB.ReturnDataTable(Sql2)

                drPropertyMaster("CouncilName") = dt3.Rows(0).Item("CouncilName").ToString()
                drPropertyMaster("DistrictName") = dt3.Rows(0).Item("DistrictName").ToString()
                ' The notice date comes from the NoticeDate2 setting.
                drPropertyMaster("NoticeDate") = dt3.Rows(0).Item("NoticeDate2").ToString()
                drPropertyMaster("Session") = dt3.Rows(0).Item("Session").ToString()
                dtProperty.Rows.Add(drPropertyMaster)



            Next

            ' The old-property and floor tables go in empty; only the property table holds rows.
            ds.Tables.Add(dtOldProperty)
            ds.Tables.Add(dtFloorDetails)
            ds.Tables.Add(dtProperty)

            ' After the three adds the count is three, so the report is bound whenever no earlier
            ' exception occurred.
            If ds.Tables.Count > 0 Then

                rptOrderSheet.SetDataSource(ds)
                CrystalReportViewer1.ReportSource = rptOrderSheet

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the viewer to ReleaseReport when the form closes.
    ''' </summary>
    Private Sub frm120Notice_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

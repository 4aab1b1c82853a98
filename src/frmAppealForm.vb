' Builds a printable appeal form for each objection filed in one ward, optionally only for a range
' of objection ids. The load handler joins Objection to Property_Master and copies chosen columns
' from each row into a typed PropertyMaster table. It also adds council, district, notice-date and
' session values from the first Settings row to every row. The dataset is then bound to the report
' in the viewer, and the viewer's report is released when the form closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class frmAppealForm

    ''' <summary>
    ''' Lower bound of the ObjectionId range. When empty, the whole ward named by PrabhagNo is
    ''' printed and FormNumberFrom is ignored.
    ''' </summary>
    Public FormNumber As String
    ''' <summary>
    ''' Upper bound of the ObjectionId range, used only when FormNumber is not empty.
    ''' </summary>
    Public FormNumberFrom As String
    ''' <summary>
    ''' Ward number matched against NewWardNo in both queries.
    ''' </summary>
    Public PrabhagNo As String
    Public FromNo As String
    Public ToNo As String
    Public ReportType As String
    Private Sub PropertyViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim Report As New rptAppealForm

            Dim PropertyMaster As New ReportData.PropertyMasterDataTable
            Dim FloorDetails As New ReportData.PropertyFloorDataTable
            Dim PropertyTax As New ReportData.OldPropertyTaxDataTable
            Dim FloorPropertyTax As New FloorListViewItem

            Dim ds As New DataSet("ReportData")

            Dim dt As DataTable, SqlString As String

            ' Each value is quoted and has its single quotes doubled before being joined into the
            ' SQL, so A'1 is sent as 'A''1'.
            If FormNumber <> "" Then
                ' The ranged query keeps rows whose ObjectionId lies between the two bounds,
                ' inclusive, and sorts them by ObjectionId.
                SqlString = "Select Objection.*, Property_Master.* From Property_Master Inner Join Objection on Property_Master.PropertyId = Objection.PropertyId where ObjectionId >='" & Replace(FormNumber, "'", "''") & "'And ObjectionId <= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY ObjectionId ASC"
                dt = DB.ReturnDataTable(SqlString)
            Else
                ' Without a range, every objection in the ward is taken and sorted by the
                ' property's FormNumber instead.
                SqlString = "Select Objection.*, Property_Master.* From Property_Master Inner Join Objection on Property_Master.PropertyId = Objection.PropertyId where NewWardNo='" + Replace(PrabhagNo, "'", "''") + "' ORDER BY Property_Master.FormNumber ASC"
                dt = DB.ReturnDataTable(SqlString)
            End If

            Dim id, OwnerName, WardNo, Propertyno, locality, longitude, latitude, OldPropertyNumber As String
            Dim ApplicationDate, ApplicationBy, ObjectionON As String

            Dim TenantName, Remark, ObjectionId, ContactNo As String
            Dim HearingDate As String, HearingTime As String
            Dim FinalTaxableValue, FinalGrossTax As Decimal

            ' Adds one report row per objection row. An empty result leaves PropertyMaster empty,
            ' but the report is still bound.
            For i = 0 To dt.Rows.Count - 1
                id = dt.Rows(i)("PropertyID").ToString
                WardNo = dt.Rows(i)("NewWardNo").ToString
                Propertyno = dt.Rows(i)("NewPropertyNumber").ToString
                OldPropertyNumber = dt.Rows(i)("OldPropertyNumber").ToString
                OwnerName = dt.Rows(i)("OwnerName").ToString
                TenantName = dt.Rows(i)("TenantName").ToString
                locality = dt.Rows(i)("Address").ToString
                ObjectionId = dt.Rows(i)("ObjectionId").ToString
                longitude = dt.Rows(i)("Longitide").ToString
                latitude = dt.Rows(i)("Latitude").ToString

                ContactNo = dt.Rows(i)("ApplicantContactNo").ToString
                ' A final value or gross tax not yet worked out (DBNull) is shown as 0.
                FinalTaxableValue = IIf(IsDBNull(dt.Rows(i)("FinalTaxableValue")), 0, dt.Rows(i)("FinalTaxableValue"))
                FinalGrossTax = IIf(IsDBNull(dt.Rows(i)("FinalGrossTax")), 0, dt.Rows(i)("FinalGrossTax"))
                ' Dates, times and other text columns go through ToString, so a DBNull value
                ' becomes an empty string rather than raising an error.
                ApplicationDate = dt.Rows(i)("ApplicationDate").ToString
                ApplicationBy = dt.Rows(i)("ApplicationBy").ToString
                ObjectionON = dt.Rows(i)("ObjectionReason").ToString
                Remark = dt.Rows(i)("Remark").ToString
                HearingDate = dt.Rows(i)("HearingDate").ToString
                HearingTime = dt.Rows(i)("HearingTime").ToString
                OwnerName = StripSpaces(OwnerName) 'Removing extraspaces from text
                TenantName = StripSpaces(TenantName)  'Removing extraspaces from text

                Dim Row1 As DataRow = PropertyMaster.NewRow()
                Row1("PropertyID") = id
                Row1("NewWardNo") = WardNo
                Row1("NewPropertyNumber") = Propertyno
                Row1("OldPropertyNumber") = OldPropertyNumber
                Row1("OwnerName") = OwnerName
                Row1("TenantName") = TenantName
                Row1("Address") = locality
                Row1("ObjectionOn") = ObjectionON
                Row1("ApplicationDate") = ApplicationDate
                Row1("ApplicationBy") = ApplicationBy
                Row1("Remark") = Remark
                Row1("HearingDate") = HearingDate
                Row1("HearingTime") = HearingTime
                Row1("OldTaxableValue") = dt.Rows(i)("OldTaxableValue")
                Row1("OldCarpetArea") = dt.Rows(i)("OldPropertyTax")
                Row1("HearingDate") = dt.Rows(i)("HearingDate").ToString
                Row1("FinalTaxableValue") = FinalTaxableValue
                Row1("FinalGrossTax") = FinalGrossTax
                Row1("Longitude") = longitude
                Row1("Latitude") = latitude
                Row1("ContactNo") = ContactNo
                Row1("ObjectionId") = ObjectionId

                ' Settings is queried again for every objection, and only its first row is used.
                ' If Settings has no rows, Rows(0) throws, the catch block shows the message, and
                ' no report appears.
                Dim dtSettings1 As New DataTable
                Dim SqlString1 As String
                SqlString1 = "Select * From Settings"
                dtSettings1 = DB.ReturnDataTable(SqlString1)
                Row1("CouncilName") = dtSettings1.Rows(0).Item("CouncilName").ToString
                Row1("DistrictName") = dtSettings1.Rows(0).Item("DistrictName").ToString
                Row1("NoticeDate") = dtSettings1.Rows(0).Item("NoticeDate2").ToString
                Row1("Session") = dtSettings1.Rows(0).Item("Session").ToString

                PropertyMaster.Rows.Add(Row1)


            Next

            ' PropertyTax and FloorDetails are added empty, next to the filled PropertyMaster, in
            ' the dataset named ReportData.
            ds.Tables.Add(PropertyTax)

            ds.Tables.Add(FloorDetails)
            ds.Tables.Add(PropertyMaster)

            ' This check is always true at this point, because three tables were just added.
            If ds.Tables.Count > 0 Then
                Report.SetDataSource(ds)                     ' Assign the data source to the report viewer

                CrystalReportViewer1.ReportSource = Report          ' Assign the report to the report viewer
            End If


        Catch ex As Exception
            ' Any failure in the queries, a missing column or a missing Settings row ends the load
            ' here. The viewer is left without a report.
            MessageBox.Show(ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Releases the report held by the viewer once the form has closed.
    ''' </summary>
    Private Sub frmAppealForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

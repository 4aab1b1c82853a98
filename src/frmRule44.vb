''' <summary>
''' Builds an objection report for one ward and shows it in a Crystal Reports viewer. On load it
''' joins each property with its objection rows, copies selected fields and the council settings
''' into a typed report table, and binds the report to the viewer. Callers must set PrabhagNo, and
''' optionally FormNumber and FormNumberFrom, before the form loads, because the load handler reads
''' them only once. When the form closes, the viewer is passed to ReleaseReport.
''' </summary>
Public Class frmRule44

    Public FormNumber As String
    Public FormNumberFrom As String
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

    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0

    ''' <summary>
    ''' Any exception from the queries or from report binding is shown in a message box, and the
    ''' viewer is left without a report source.
    ''' </summary>
    Private Sub PropertyViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim rpt As New rptRule44
            Dim dt As New ReportData.PropertyMasterDataTable
            Dim dtOldTax As New ReportData.OldPropertyTaxDataTable
            Dim dtFloorDetails As New ReportData.FloorDetailsDataTable
            Dim objFloors As New FloorListViewItem
            Dim dr As DataRow
            Dim ds As New DataSet("ReportData")
            Dim strSql As String
            Dim dtProperty As DataTable

            Dim ApplicationDate As String
            Dim ApplicationBy As String
            Dim FinalTaxable As String
            Dim FinalTax As String
            Dim HearingDate As String


            ' In VB, Nothing compares equal to "" here, so an unset FormNumber also falls through
            ' to the whole-ward query.
            If FormNumber <> "" Then

                ' Range mode: only form numbers from FormNumber up to FormNumberFrom, compared as
                ' text, so "10" sorts before "9", as in the other reports; the rows are sorted by
                ' form number.
                strSql = "SELECT Property_Master.*, Objection.* FROM Property_Master Inner Join Objection On Property_Master.PropertyId = Objection.PropertyId where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "' And Property_Master.FormNumber >='" & Replace(FormNumber, "'", "''") & "' And  Property_Master.FormNumber <='" & Replace(FormNumberFrom, "'", "''") & "' ORDER BY Property_Master.FormNumber ASC"
                dtProperty = DB.ReturnDataTable(strSql)
            Else
                ' Because this is an inner join, properties without an objection row are left out,
                ' and a property with two objections produces two report rows.
                strSql = "SELECT Property_Master.*, Objection.* FROM Property_Master Inner Join Objection On Property_Master.PropertyId = Objection.PropertyId where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "' ORDER BY Property_Master.FormNumber ASC"
                dtProperty = DB.ReturnDataTable(strSql)
            End If


            For index As Integer = 0 To dtProperty.Rows.Count - 1
                Dim ObjectionId As String
                Dim ObjectionOn As String
                Dim Remark As String
                Dim PropertyID As String
                Dim ZoneNo As Decimal
                Dim NewWardNo As String
                Dim NewPropertyNumber As String
                Dim OwnerName As String

                ' These dashes are overwritten below by each column's ToString, so a null column
                ' ends up as an empty string rather than a dash.
                ObjectionId = "-"
                ObjectionOn = "-"
                Remark = "-"

                PropertyID = dtProperty.Rows(index)("PropertyID").ToString
                ' A null ZoneNumber leaves the report's zone number empty.
                If Not IsDBNull(dtProperty.Rows(index)("ZoneNumber")) Then ZoneNo = Convert.ToDecimal((dtProperty.Rows(index)("ZoneNumber")))
                NewWardNo = dtProperty.Rows(index)("NewWardNo").ToString
                NewPropertyNumber = dtProperty.Rows(index)("NewPropertyNumber").ToString
                OwnerName = dtProperty.Rows(index)("OwnerName").ToString


                ApplicationDate = dtProperty.Rows(index)("ApplicationDate").ToString
                ApplicationBy = dtProperty.Rows(index)("ApplicationBy").ToString

                ObjectionOn = dtProperty.Rows(index)("ObjectionReason").ToString
                ObjectionId = dtProperty.Rows(index)("ObjectionId").ToString

                Remark = dtProperty.Rows(index)("Remark").ToString
                HearingDate = dtProperty.Rows(index)("HearingDate").ToString

                FinalTaxable = dtProperty.Rows(index)("FinalTaxableValue").ToString
                FinalTax = dtProperty.Rows(index)("FinalGrossTax").ToString

                dr = dt.NewRow
                dr("PropertyID") = PropertyID
                If Not IsDBNull(dtProperty.Rows(index)("ZoneNumber")) Then dr("ZoneNo") = ZoneNo
                dr("NewWardNo") = NewWardNo
                dr("NewPropertyNumber") = NewPropertyNumber
                dr("OwnerName") = OwnerName
                dr("ObjectionId") = ObjectionId
                dr("ObjectionOn") = ObjectionOn

                dr("ApplicationDate") = ApplicationDate
                dr("ApplicationBy") = ApplicationBy

                dr("Remark") = Remark
                dr("HearingDate") = HearingDate

                ' The same final values fill both the TaxablePropertyValue/GrossTax pair and the
                ' FinalTaxableValue/FinalGrossTax pair, so the report shows identical figures in
                ' both places.
                dr("TaxablePropertyValue") = FinalTaxable
                dr("GrossTax") = FinalTax

                dr("FinalTaxableValue") = FinalTaxable
                dr("FinalGrossTax") = FinalTax

                ' Settings is queried again for every property row, and only its first row is
                ' used. If the table has no rows, Rows(0) throws and the catch block shows the
                ' message.
                Dim dtSettings As New DataTable
                Dim strSql1 As String
                strSql1 = "Select * From Settings"
                dtSettings = DB.ReturnDataTable(strSql1)

                dr("CouncilName") = dtSettings.Rows(0)("CouncilName").ToString
                dr("DistrictName") = dtSettings.Rows(0)("DistrictName").ToString
                ' The notice date is fixed text and is not read from Settings.
                dr("NoticeDate") = "२४/११/२०१७"
                dr("Session") = dtSettings.Rows(0)("Session").ToString

                dt.Rows.Add(dr)


            Next

            ' The old-tax and floor-detail tables are added with no rows, so any report sections
            ' bound to them stay blank.
            ds.Tables.Add(dt)
            ds.Tables.Add(dtOldTax)
            ds.Tables.Add(dtFloorDetails)
            ' At this point the data set always holds three tables. The report is therefore bound
            ' even when the query returned no rows, which gives an empty report.
            If ds.Tables.Count > 0 Then
                rpt.SetDataSource(ds)
                CrystalReportViewer1.ReportSource = rpt
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub frmRule44_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' This runs after the form has closed, passing the viewer whose report source was set by
        ' the load handler.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

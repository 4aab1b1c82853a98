' Builds the back page of a collection register for the properties of one ward, optionally limited
' to a range on a column chosen by the caller. The load handler reads Property_Master rows and
' converts their final tax columns to integers. It copies them, with the owner and tenant names
' and the first Settings row's council, district and session, into a typed PropertyMaster table.
' That table and two empty typed tables are bound to the report in the viewer, and the viewer's
' report is released when the form closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class frmCollectionRegisterBackPage

    ''' <summary>
    ''' Lower bound of the range. When empty, every property in the ward is listed.
    ''' </summary>
    Public FormNumber As String
    Public FormNumberFrom As String
    ''' <summary>
    ''' Ward number matched against NewWardNo.
    ''' </summary>
    Public PrabhagNo As String
    Public GrandTotal As Integer = 0, PTotal As Integer = 0, STotal As Integer = 0, ETotal As Integer = 0, FTotal As Integer = 0, TTotal As Integer = 0

    Public FromNo As String
    Public ToNo As String
    ''' <summary>
    ''' Joined into the SQL as a column name without quoting or escaping, so it must be the exact
    ''' name of a Property_Master column.
    ''' </summary>
    Public ReportType As String

    Public CPTotal As Integer = 0, CSTotal As Integer = 0, CETotal As Integer = 0, CFTotal As Integer = 0, CTTotal As Integer = 0, CGrandTotal As Integer = 0

    Private Sub frmCollectionRegisterBackPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim Report As New rptCollectionRegisterBackPage
            Dim PropertyMaster As New ReportData.PropertyMasterDataTable
            Dim PropertyTax As New ReportData.OldPropertyTaxDataTable
            Dim FloorDetails As New ReportData.FloorDetailsDataTable
            Dim FloorPropertyTax As New FloorListViewItem

            Dim ds As New DataSet("ReportData")
            Dim dt As DataTable, SqlString As String

            If FormNumber <> "" Then
                ' Only the bound values are quoted and have their single quotes doubled. Both
                ' queries sort by FormNumber, whatever column the range is on.
                SqlString = "SELECT * FROM Property_Master where " + ReportType + ">='" & Replace(FormNumber, "'", "''") & "'And " + ReportType + "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dt = DB.ReturnDataTable(SqlString)
            Else
                SqlString = "SELECT * FROM Property_Master where NewWardNo= '" + Replace(PrabhagNo, "'", "''") + "'  ORDER BY FormNumber ASC"
                dt = DB.ReturnDataTable(SqlString)
            End If


            Dim id, OwnerName As String
            Dim FinalNetTax, FinalEduCess, OldPropertytax As Integer
            Dim FinalServicetax, FinalFireTax, FinalGharKachra, FinalJalNisaranTax, FinalGrossTax, FinalTreeTax As Integer
            Dim TenantName As String

            ' Adds one register row per property. If no property matches, the report is bound with
            ' an empty PropertyMaster table.
            For i = 0 To dt.Rows.Count - 1


                id = dt.Rows(i)("PropertyID").ToString
                OwnerName = dt.Rows(i)("OwnerName").ToString
                TenantName = dt.Rows(i)("TenantName").ToString
                ' Assigning a column value to an Integer converts it implicitly, and halves round
                ' to even, so 12.5 becomes 12 and 13.5 becomes 14. A DBNull in any of these tax
                ' columns throws and is caught below.
                FinalNetTax = dt.Rows(i)("FinalPropertyTax")
                FinalEduCess = dt.Rows(i)("FinalEducationCess")
                OldPropertytax = dt.Rows(i)("FinalVEducationCess")
                FinalServicetax = dt.Rows(i)("FinalServiceTax")

                FinalTreeTax = dt.Rows(i)("FinalTreeTax")
                FinalFireTax = dt.Rows(i)("FinalFireTax")
                FinalGharKachra = dt.Rows(i)("FinalSwachtaTax")
                FinalJalNisaranTax = dt.Rows(i)("FinalJalnisaran")
                FinalGrossTax = dt.Rows(i)("FinalGrossTax")
                OwnerName = StripSpaces(OwnerName)   'Removing extraspaces from text
                TenantName = StripSpaces(TenantName)  'Removing extraspaces from text
                Dim Row1 As DataRow = PropertyMaster.NewRow()
                Row1("PropertyID") = id
                Row1("OwnerName") = OwnerName
                Row1("TenantName") = TenantName
                Row1("FinalNetTax") = System.Convert.ToInt32(FinalNetTax)
                Row1("FinalEduCess") = System.Convert.ToInt32(FinalEduCess)
                Row1("OldPropertyTax") = System.Convert.ToInt32(OldPropertytax)
                Row1("FinalServiceTax") = System.Convert.ToInt32(FinalServicetax)
                Row1("FinalTreeTax") = System.Convert.ToInt32(FinalTreeTax)
                Row1("FinalFireTax") = System.Convert.ToInt32(FinalFireTax)
                Row1("FinalGhanKachra") = System.Convert.ToInt32(FinalGharKachra)
                Row1("FinalJalnisaranTax") = System.Convert.ToInt32(FinalJalNisaranTax)
                Row1("FinalGrossTax") = System.Convert.ToInt32(FinalGrossTax)


                ' Settings is queried once per property, and only its first row is read. An empty
                ' Settings table makes Rows(0) throw.
                Dim dtsetting As New DataTable
                Dim SqlString1 As String

                SqlString1 = "Select * From Settings"
                dtsetting = DB.ReturnDataTable(SqlString1)
                Row1("CouncilName") = dtsetting.Rows(0).Item("CouncilName").ToString
                Row1("DistrictName") = dtsetting.Rows(0).Item("DistrictName").ToString
                Row1("Session") = dtsetting.Rows(0).Item("Session").ToString

                PropertyMaster.Rows.Add(Row1)


            Next

            ' PropertyTax and FloorDetails go into the dataset empty. Only PropertyMaster carries
            ' data for the report.
            ds.Tables.Add(PropertyMaster)
            ds.Tables.Add(PropertyTax)
            ds.Tables.Add(FloorDetails)
            If ds.Tables.Count > 0 Then
                Report.SetDataSource(ds)                     ' Assign the data source to the report viewer

                CrystalReportViewer1.ReportSource = Report          ' Assign the report to the report viewer
            End If


        Catch ex As Exception
            ' Errors from the query, the conversions or Settings are shown in a message box, and
            ' the viewer stays empty.
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Releases the viewer's report when the form closes.
    ''' </summary>
    Private Sub frmCollectionRegisterBackPage_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

' Builds a demand register back page report for one ward. The Load handler selects Property_Master
' rows for PrabhagNo, optionally narrowed to a range on the column named by ReportType. For each
' property it reads the billing period from Settings, the first unpaid Thakbaki row and the
' BillData row for that period. It writes owner details, the Thakbaki amounts, the current taxes
' and their rounded sums into a typed PropertyMaster table, then gives the DataSet to the Crystal
' report shown in CrystalReportViewer1. The caller must set the public filter fields before the
' form loads, because Load reads them only once.
Imports System.Data.OleDb
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmDemandRegisterBackPage
    ''' <summary>
    ''' Lower bound of the range on the ReportType column. When it is empty or Nothing, the whole
    ''' ward is listed.
    ''' </summary>
    Public FormNumber As String
    ''' <summary>
    ''' Upper bound of that range, read only when FormNumber is non-empty.
    ''' </summary>
    Public FormNumberFrom As String
    ''' <summary>
    ''' Matched against NewWardNo in both the ranged query and the whole-ward query.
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
    ''' When a range is used, this must name an existing Property_Master column; otherwise Load
    ''' throws ArgumentException, which the Catch shows as a message box.
    ''' </summary>
    Public ReportType As String
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0

    Private Sub frmDemandRegisterBackPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim objPriceListReport As New rptDemandRegisterBackPage
            Dim ObjPropertyDt As New ReportData.PropertyMasterDataTable
            Dim OBJOldPropertyDt As New ReportData.OldPropertyTaxDataTable
            Dim OBJOldPropertyDetailsDt As New ReportData.FloorDetailsDataTable
            Dim PropertyMasterDataRow As DataRow
            Dim FloorlistviewItem As New FloorListViewItem
            Dim DsExhibitor As New DataSet("ReportData")
            Dim Sql As String
            Dim ObjPropertyDs As DataTable

            ' VB string "=" treats Nothing as equal to "", so a FormNumber of Nothing also takes
            ' the whole-ward branch.
            If Not FormNumber = "" Then
                ' WHERE 1=0 returns no rows but still fills the column schema, so ReportType can
                ' be checked against the real column names.
                Dim PropertyColumns As DataTable = ReturnDataTable("SELECT * FROM Property_Master WHERE 1=0")
                If ReportType Is Nothing OrElse Not PropertyColumns.Columns.Contains(ReportType) Then
                    Throw New ArgumentException("Unknown report column: " & ReportType)
                End If
                ' The column name is taken from the schema and bracketed, so only an actual
                ' Property_Master column name is placed into the SQL text.
                Dim ReportColumn As String = "[" & PropertyColumns.Columns(ReportType).ColumnName & "]"
                ' Single quotes in each value are doubled before concatenation, so a value such as
                ' O'Neil stays inside its string literal.
                Sql = "SELECT * FROM Property_Master where " & ReportColumn & ">='" & Replace(FormNumber, "'", "''") & "'" & "And " & ReportColumn & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  " & "ORDER BY FormNumber ASC"
                ObjPropertyDs = ReturnDataTable(Sql)
            Else
                Sql = "SELECT * FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  " & "ORDER BY FormNumber ASC"
                ObjPropertyDs = ReturnDataTable(Sql)
            End If

            For Count = 0 To ObjPropertyDs.Rows.Count - 1

                Dim ObjSetDs As New DataTable
                Dim SetSql As String = "Select * From Settings"
                ' Settings is read again on every pass through the loop. An empty Settings table
                ' makes Rows(0) throw, and the Catch then shows the error instead of a report.
                ObjSetDs = ReturnDataTable(SetSql)

                Dim BillingPeriod As String = ObjSetDs.Rows(0).Item("billperiod").ToString


                Dim PropertyID As String = ObjPropertyDs.Rows(Count).Item("PropertyID").ToString
                ' The ID is converted to Decimal and formatted with the invariant culture so that
                ' it can go into the SQL unquoted with "." as the decimal separator. A non-numeric
                ' PropertyID throws here.
                Dim PropertyIdValue As String = Convert.ToDecimal(ObjPropertyDs.Rows(Count).Item("PropertyID")).ToString(CultureInfo.InvariantCulture)
                Dim BillingPeriodValue As String = Replace(BillingPeriod, "'", "''")
                Dim ZoneNumber As Decimal = Convert.ToDecimal(ObjPropertyDs.Rows(Count).Item("ZoneNumber"))
                Dim PrabhagNumber As String = ObjPropertyDs.Rows(Count).Item("NewWardNo").ToString
                Dim NewPropertyNumber As String = ObjPropertyDs.Rows(Count).Item("NewPropertyNumber").ToString
                Dim OldPropertyNumber As String = ObjPropertyDs.Rows(Count).Item("OldPropertyNumber").ToString
                Dim OwnerName As String = ObjPropertyDs.Rows(Count).Item("OwnerName").ToString
                Dim TenantName As String = ObjPropertyDs.Rows(Count).Item("TenantName").ToString

                OwnerName = StripSpaces(OwnerName)

                TenantName = StripSpaces(TenantName)

                Dim ActualPropertyTax As Decimal
                Dim ActualTreeTax As Decimal
                Dim ActualSwachhtaTax As Decimal
                Dim ActualServiceTax As Decimal
                Dim ActualEduTax As Decimal
                Dim ActualVEduTax As Decimal
                Dim ActualFireTax As Decimal
                Dim ActualGrandTotal As Decimal

                ' Only rows still marked Paid = 'No' for the current billing period are matched.
                Dim ValueSql As String = "Select * From Thakbaki Where BillPeriod ='" & BillingPeriodValue & "' And PropertyId =" & PropertyIdValue & " And Paid = 'No'"
                Dim ObjValueDt As DataTable = ReturnDataTable(ValueSql)

                Dim ThakbakiPropertyTax As Decimal = 0
                Dim ThakbakiEduTax As Decimal = 0
                Dim ThakbakiVEduTax As Decimal = 0
                Dim ThakbakiServicetax As Decimal = 0
                Dim ThakbakiTreeTax As Decimal = 0
                Dim ThakbakiFireTax As Decimal = 0
                Dim ThakbakiSwachhtataTax As Decimal = 0
                Dim ThakbakiTotal As Decimal = 0

                ' Only the first matching row is used. The Thakbaki accumulators start at 0, so
                ' each one simply equals that row's value, and all of them stay 0 when no unpaid
                ' row exists.
                If ObjValueDt.Rows.Count > 0 Then
                    ' These are implicit conversions to Decimal, so a DBNull in any of these
                    ' columns raises an InvalidCastException that ends the whole report in the
                    ' Catch.
                    ActualPropertyTax = ObjValueDt.Rows(0).Item("PropertyTax")
                    ActualEduTax = ObjValueDt.Rows(0).Item("EducationCess")
                    ActualVEduTax = ObjValueDt.Rows(0).Item("VEduCess")
                    ActualServiceTax = ObjValueDt.Rows(0).Item("ServiceTax")
                    ActualTreeTax = ObjValueDt.Rows(0).Item("TreeTax")
                    ActualSwachhtaTax = ObjValueDt.Rows(0).Item("SwachhtaTax")
                    ActualFireTax = ObjValueDt.Rows(0).Item("FireTax")
                    ActualGrandTotal = ObjValueDt.Rows(0).Item("GrandTotal")

                    ThakbakiPropertyTax = ThakbakiPropertyTax + ActualPropertyTax
                    ThakbakiEduTax = ThakbakiEduTax + ActualEduTax
                    ThakbakiVEduTax = ThakbakiVEduTax + ActualVEduTax
                    ThakbakiServicetax = ThakbakiServicetax + ActualServiceTax
                    ThakbakiTreeTax = ThakbakiTreeTax + ActualTreeTax
                    ThakbakiFireTax = ThakbakiFireTax + ActualFireTax
                    ThakbakiSwachhtataTax = ThakbakiSwachhtataTax + ActualSwachhtaTax
                    ThakbakiTotal = ThakbakiTotal + ActualGrandTotal
                End If

                ' BillData is matched on BillYear rather than BillPeriod, and its cess column is
                ' VEducationCess, not the VEduCess column read from Thakbaki.
                Dim Sql2 As String = "Select * From BillData Where BillYear ='" & BillingPeriodValue & "' And PropertyId =" & PropertyIdValue
                Dim ObjDt As DataTable = ReturnDataTable(Sql2)

                Dim NetTax As Decimal = 0
                Dim EduCess As Decimal = 0
                Dim VEduCess As Decimal = 0
                Dim ServiceTax As Decimal = 0
                Dim TreeTax As Decimal = 0
                Dim FireTax As Decimal = 0
                Dim Total As Decimal = 0
                Dim SwachtaTax As Decimal = 0

                ' With no BillData row, the current taxes stay 0 and the Grand columns equal the
                ' Thakbaki amounts alone.
                If ObjDt.Rows.Count > 0 Then
                    NetTax = ObjDt.Rows(0).Item("PropertyTax")
                    EduCess = ObjDt.Rows(0).Item("EducationCess")
                    VEduCess = ObjDt.Rows(0).Item("VEducationCess")
                    ServiceTax = ObjDt.Rows(0).Item("ServiceTax")
                    FireTax = ObjDt.Rows(0).Item("FireTax")
                    TreeTax = ObjDt.Rows(0).Item("TreeTax")
                    SwachtaTax = ObjDt.Rows(0).Item("SwachtaTax")
                    Total = ObjDt.Rows(0).Item("TotalTax")
                End If

                PropertyMasterDataRow = ObjPropertyDt.NewRow
                PropertyMasterDataRow("PropertyID") = PropertyID
                PropertyMasterDataRow("ZoneNo") = ZoneNumber
                PropertyMasterDataRow("NewWardNo") = PrabhagNumber
                PropertyMasterDataRow("CouncilName") = ObjSetDs.Rows(0)("CouncilName").ToString
                PropertyMasterDataRow("DistrictName") = ObjSetDs.Rows(0)("DistrictName").ToString
                PropertyMasterDataRow("Session") = ObjSetDs.Rows(0)("Session").ToString
                PropertyMasterDataRow("NewPropertyNumber") = NewPropertyNumber
                PropertyMasterDataRow("OldPropertyNumber") = OldPropertyNumber
                ' ElementAtOrDefault(Count) returns the same row as ObjPropertyDs.Rows(Count).
                PropertyMasterDataRow("OldRatableValue") = ObjPropertyDs.AsEnumerable.ElementAtOrDefault(Count).Item("OldTaxableValue")
                PropertyMasterDataRow("OwnerName") = OwnerName
                PropertyMasterDataRow("TenantName") = TenantName
                PropertyMasterDataRow("ThakbakiPropertyTax") = ThakbakiPropertyTax
                PropertyMasterDataRow("ThakbakiEducationTax") = ThakbakiEduTax
                PropertyMasterDataRow("ThakbakiVEducationTax") = ThakbakiVEduTax
                PropertyMasterDataRow("ThakbakiServiceTax") = ThakbakiServicetax
                PropertyMasterDataRow("ThakbakiTreeTax") = ThakbakiTreeTax
                PropertyMasterDataRow("ThakbakiFireTax") = ThakbakiFireTax
                PropertyMasterDataRow("ThakbakiSwachhtaTax") = ThakbakiSwachhtataTax
                PropertyMasterDataRow("ThakbakiTotalTax") = ThakbakiTotal

                ' Convert.ToInt32 on a Decimal rounds to the nearest integer, with ties going to
                ' the even integer. For example, 100.25 + 50.25 = 150.5 becomes 150, while 151.5
                ' becomes 152. A sum beyond the Int32 range throws OverflowException.
                PropertyMasterDataRow("GrandPropertyTax") = Convert.ToInt32(ThakbakiPropertyTax + NetTax)
                PropertyMasterDataRow("GrandEducationTax") = Convert.ToInt32(ThakbakiEduTax + EduCess)
                PropertyMasterDataRow("GrandVEducationTax") = Convert.ToInt32(ThakbakiVEduTax + VEduCess)
                PropertyMasterDataRow("GrandServiceTax") = Convert.ToInt32(ThakbakiServicetax + ServiceTax)
                PropertyMasterDataRow("GrandTreeTax") = Convert.ToInt32(ThakbakiTreeTax + TreeTax)
                PropertyMasterDataRow("GrandFireTax") = Convert.ToInt32(ThakbakiFireTax + FireTax)
                PropertyMasterDataRow("GrandSwachhtaTax") = Convert.ToInt32(ThakbakiSwachhtataTax + SwachtaTax)
                PropertyMasterDataRow("GrandTotalTax") = Convert.ToInt32(ThakbakiTotal + Total)

                ' The Final columns hold the current-period amounts alone, rounded in the same way
                ' as the Grand columns.
                PropertyMasterDataRow("FinalNetTax") = Convert.ToInt32(NetTax)
                PropertyMasterDataRow("FinalEduCess") = Convert.ToInt32(EduCess)
                PropertyMasterDataRow("FinalVEduCess") = Convert.ToInt32(VEduCess)
                PropertyMasterDataRow("FinalServiceTax") = Convert.ToInt32(ServiceTax)
                PropertyMasterDataRow("FinalTreeTax") = Convert.ToInt32(TreeTax)
                PropertyMasterDataRow("FinalFireTax") = Convert.ToInt32(FireTax)
                PropertyMasterDataRow("FinalGhanKachra") = Convert.ToInt32(SwachtaTax)
                PropertyMasterDataRow("FinalGrossTax") = Convert.ToInt32(Total)

                ObjPropertyDt.Rows.Add(PropertyMasterDataRow)

                Dim PropertyInfo As New PropertyTaxInfo

                Dim OldPropertyDr As DataRow
                OldPropertyDr = OBJOldPropertyDt.NewRow


                Dim OldPropertyDetailsDr As DataRow
                OldPropertyDetailsDr = OBJOldPropertyDetailsDt.NewRow
                ' One empty FloorDetails row is added per property, so that table has as many rows
                ' as PropertyMaster.
                OBJOldPropertyDetailsDt.Rows.Add(OldPropertyDetailsDr)
            Next
            ' The typed tables keep their ReportData table names inside the DataSet, which is the
            ' name SetDataSource uses to match them.
            DsExhibitor.Tables.Add(ObjPropertyDt)
            DsExhibitor.Tables.Add(OBJOldPropertyDt)
            DsExhibitor.Tables.Add(OBJOldPropertyDetailsDt)

            If DsExhibitor.Tables.Count > 0 Then
                ' The report is bound even when no property matched; it then renders with empty
                ' tables.
                objPriceListReport.SetDataSource(DsExhibitor)
                CrystalReportViewer1.ReportSource = objPriceListReport
            End If
        Catch ex As Exception
            ' Any failure in the steps above shows only the exception message, and the viewer is
            ' left without a report source.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmDemandRegisterBackPage_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' When the form closes, the viewer is handed to ReleaseReport.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

' Builds a ward-wise collection register report when the form loads. Property rows for one ward
' are selected, optionally narrowed to a range over a chosen column. Each row is copied into a
' typed report row. An extra amount, derived from the bill period's start year and the property
' type, is added to the gross tax, and council details from Settings are stamped on every row. The
' filled table and two companion tables form the data set bound to the viewer, so callers must set
' the public filter fields before the form loads.
Imports System.Data.OleDb

Public Class frmCollectionRegister
    ''' <summary>
    ''' FormNumber is the lower bound of the range and FormNumberFrom the upper bound; both are used
    ''' only when FormNumber is non-empty.
    ''' </summary>
    Public FormNumber As String
    Public FormNumberFrom As String
    ''' <summary>
    ''' Matched against NewWardNo in both query branches.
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
    ''' When set, names the column the range is tested against; when empty, FormNumber is used.
    ''' </summary>
    Public ReportType As String
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0
    Private Sub frmCollectionRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Dim rpt As New rptCollectionRegister
            Dim dt As New ReportData.PropertyMasterDataTable
            Dim OldTaxDT As New ReportData.OldPropertyTaxDataTable
            Dim FloorDT As New ReportData.FloorDetailsDataTable
            Dim i As New FloorListViewItem

            Dim ds As New DataSet("ReportData")
            Dim sql As String
            Dim dt1 As DataTable

            ' With FormNumber empty the range is ignored and every property in the ward is listed.
            If FormNumber <> "" Then
                Dim ColumnName As String = If(String.IsNullOrEmpty(ReportType), "FormNumber", ReportType)
                ' Single quotes in each value are doubled so they stay inside the SQL string
                ' literals.
                sql = "SELECT * FROM Property_Master where " & ColumnName & ">='" & Replace(FormNumber, "'", "''") & "'And " & ColumnName & "<= '" & Replace(FormNumberFrom, "'", "''") & "' And NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dt1 = DB.ReturnDataTable(sql)
            Else
                sql = "SELECT * FROM Property_Master where NewWardNo= '" & Replace(PrabhagNo, "'", "''") & "'  ORDER BY FormNumber ASC"
                dt1 = DB.ReturnDataTable(sql)
            End If

            Dim FinalEduCess As Integer
            Dim FinalPropertyTax As Integer
            Dim FinalServiceTax As Integer
            Dim FinalTreeTax As Integer
            Dim FinalFireTax As Integer
            Dim FinalSwachtaTax As Integer
            Dim FinalGrossTax As Integer
            Dim FinalOldPropertyTax As Integer
            Dim OldTaxableValue As Integer
            Dim OldSettingsDt As DataTable
            Dim OldSettingsSql As String

            Dim PropertyID As String
            Dim NewPropertyNumber As String
            Dim OldPropertyNumber As String
            Dim ZoneNumber As Decimal
            Dim NewWardNo As String
            Dim Fyear As Integer
            Dim Tyear As Integer
            Dim OwnerName As String
            Dim TenantName As String
            Dim PropertyType As String
            Dim BillPeriod As String

            Dim SettingsDt As DataTable
            Dim SettingsSql As String
            ' One report row is produced per selected property, in FormNumber order.
            For X As Integer = 0 To dt1.Rows.Count - 1

                PropertyID = dt1.Rows(X).Item("PropertyID").ToString()
                ZoneNumber = Convert.ToDecimal(dt1.Rows(X).Item("ZoneNumber"))
                NewWardNo = dt1.Rows(X).Item("NewWardNo").ToString()
                NewPropertyNumber = dt1.Rows(X).Item("NewPropertyNumber").ToString()
                OldPropertyNumber = dt1.Rows(X).Item("OldPropertyNumber").ToString()
                OwnerName = dt1.Rows(X).Item("OwnerName").ToString()
                TenantName = dt1.Rows(X).Item("TenantName").ToString()
                PropertyType = dt1.Rows(X).Item("PropertyType")
                ' Reset for each row, so a type matched by no branch below yields 0 instead of the
                ' previous row's amount.
                OldTaxableValue = 0
                OldSettingsDt = New DataTable
                OldSettingsSql = "Select * From Settings"
                OldSettingsDt = DB.ReturnDataTable(OldSettingsSql)
                BillPeriod = OldSettingsDt.Rows(0).Item("BillPeriod").ToString()
                ' BillPeriod is read as two four-digit years with one character between them, so
                ' "2021-2022" gives Fyear 2021 and Tyear 2022; a shorter or non-numeric value
                ' raises an error handled by the catch.
                Fyear = BillPeriod.Substring(0, 4)
                Tyear = BillPeriod.Substring(5, 4)
                ' Periods starting before 2021 add nothing; from 2021 on, the amount depends on
                ' type, e.g. Residential 180, Shop 360, WeddingHall 3600, and any unnamed type
                ' stays 0.
                If Fyear < 2021 Then
                    OldTaxableValue = 0
                ElseIf Fyear >= 2021 Then
                    If PropertyType = "Residential" Then
                        OldTaxableValue = 180
                    ElseIf PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" Or PropertyType = "Industrial" Or PropertyType = "Garage" Then
                        OldTaxableValue = 360
                    ElseIf PropertyType = "Educational" Then
                        OldTaxableValue = 540

                    ElseIf PropertyType = "Hotel" Or PropertyType = "Godown" Then
                        OldTaxableValue = 720
                    ElseIf PropertyType = "WeddingHall" Then
                        OldTaxableValue = 3600
                    ElseIf PropertyType = "Hospital" Then
                        OldTaxableValue = 720
                    ElseIf PropertyType = "GovtInst" Or PropertyType = "NagarParishad" Then
                        OldTaxableValue = 540
                    ElseIf PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" Or PropertyType = "Church" Or PropertyType = "UC" Then
                        OldTaxableValue = 0
                    End If
                End If

                FinalPropertyTax = dt1.Rows(X).Item("FinalPropertyTax")
                FinalEduCess = dt1.Rows(X).Item("FinalEducationCess")
                ' The report's OldPropertyTax column is fed from the FinalVEducationCess field.
                FinalOldPropertyTax = dt1.Rows(X).Item("FinalVEducationCess")
                FinalServiceTax = dt1.Rows(X).Item("FinalServiceTax")
                FinalTreeTax = dt1.Rows(X).Item("FinalTreeTax")
                FinalFireTax = dt1.Rows(X).Item("FinalFireTax")
                FinalSwachtaTax = dt1.Rows(X).Item("FinalSwachtaTax")
                ' The type-based amount is added on top of the stored gross, e.g. a stored 1000
                ' for a Residential property in period 2021-2022 becomes 1180.
                FinalGrossTax = dt1.Rows(X).Item("FinalGrossTax") + OldTaxableValue

                OwnerName = mdlGlobal.StripSpaces(OwnerName)
                TenantName = mdlGlobal.StripSpaces(TenantName)
                Dim row As DataRow = dt.NewRow()

                row("PropertyID") = PropertyID
                row("ZoneNo") = ZoneNumber

                row("NewWardNo") = NewWardNo
                row("NewPropertyNumber") = NewPropertyNumber
                row("OldPropertyNumber") = OldPropertyNumber
                ' OldRatableValue takes the OldTaxableValue stored on the property row, while the
                ' OldTaxableValue report column below receives the amount computed above.
                row("OldRatableValue") = dt1.Rows(X)("OldTaxableValue")
                row("OwnerName") = OwnerName
                row("TenantName") = TenantName

                row("FinalNetTax") = FinalPropertyTax
                row("FinalEduCess") = FinalEduCess
                row("OldPropertyTax") = FinalOldPropertyTax
                row("FinalServiceTax") = FinalServiceTax
                row("FinalTreeTax") = FinalTreeTax
                row("FinalFireTax") = FinalFireTax
                row("FinalGhanKachra") = FinalSwachtaTax

                row("FinalGrossTax") = FinalGrossTax
                row("OldTaxableValue") = OldTaxableValue
                ' Only the first Settings row is read; an empty Settings table raises an error
                ' handled by the catch.
                SettingsDt = New DataTable
                SettingsSql = "Select * From Settings"
                SettingsDt = DB.ReturnDataTable(SettingsSql)
                row("CouncilName") = SettingsDt.Rows(0).Item("CouncilName").ToString()
                row("DistrictName") = SettingsDt.Rows(0).Item("DistrictName").ToString()
                row("Session") = SettingsDt.Rows(0).Item("Session").ToString()
                dt.Rows.Add(row)

            Next

            ' The old-tax and floor tables are added without rows alongside the property table.
            ds.Tables.Add(dt)
            ds.Tables.Add(OldTaxDT)
            ds.Tables.Add(FloorDT)


            If ds.Tables.Count > 0 Then

                rpt.SetDataSource(ds)

                CrystalReportViewer1.ReportSource = rpt
            End If
        Catch ex As Exception
            ' Any failure, such as a null tax field or a missing Settings row, is shown in a
            ' message box and the viewer gets no report source.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmCollectionRegister_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer is passed to ReleaseReport once the form has closed.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

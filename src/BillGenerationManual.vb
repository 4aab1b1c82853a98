' For each property chosen on the form, this code builds one bill row and inserts it into BillData
' for the session picked in cmbSession. Properties come either from a single form number within a
' ward or from every property in the ward that has no BillData row for that session. Each
' property's current tax components come from its afterobjection row if one exists, otherwise from
' the Final* columns of Property_Master. Thakbaki amounts for the same session are then added,
' plus a fixed amount chosen by property type. The period used for that choice is read from the
' Settings table, not from the selected session.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Windows Forms class whose only working handler is btnTaxGen_Click; every database read and write
''' for a bill happens inside that one click.
''' </summary>
Public Class BillGenerationManual
    Public GrandTotal, PTotal, STotal, ETotal, FTotal, TTotal As Integer
    Public CPTotal, CSTotal, CETotal, CFTotal, CTTotal As Integer
    Public CGrandTotal As Integer
    ''' <summary>
    ''' Runs the whole generation in one pass per property: select rows, pick current values, add
    ''' Thakbaki, compute the type amount, total, insert. Any exception, such as a NULL in a
    ''' converted column or a bad Settings value, jumps to the Catch, so properties already inserted
    ''' keep their bills and the rest of the list is not processed.
    ''' </summary>
    Private Sub btnTaxGen_Click(sender As Object, e As EventArgs) Handles btnTaxGen.Click
        Try
            Dim PropertyNo As String
            Dim PrabhagNo As String
            PropertyNo = txtPropNo.Text
            PrabhagNo = cmbPrabhagNo.SelectedItem
            Dim oRptDoc As New rptPropertySummary
            Dim PropertyMasterTable As New ReportData.PropertyMasterDataTable
            Dim OldTaxTable As New ReportData.OldPropertyTaxDataTable
            Dim tblSituated As New ReportData.FloorDetailsDataTable
            Dim LVItem As New FloorListViewItem
            Dim ds As New DataSet("ReportData")
            Dim RateableValue As Decimal
            Dim PropertyTax As Decimal
            Dim EducationCess As Decimal
            Dim VEducationCess As Decimal
            Dim ServiceTax As Decimal
            Dim FireTax As Decimal
            Dim TreeTax As Decimal
            Dim SwachtaTax As Decimal
            Dim GrossTax As Decimal

            Dim cRateableValue As Decimal
            Dim cPropertyTax As Decimal
            Dim cEducationCess As Decimal
            Dim cVEducationCess As Decimal
            Dim cServiceTax As Decimal
            Dim cFireTax As Decimal
            Dim cTreeTax As Decimal
            Dim cSwachtaTax As Decimal
            Dim cGrossTax As Decimal

            Dim oDate As String
            Dim Query As String
            Dim NewProperty As String
            Dim Selected_Year As String
            ' The selected session string is used three ways below: to exclude already-billed
            ' properties, to match the Thakbaki BillPeriod, and as the BillYear written into the
            ' new row.
            Dim BillYear As String = cmbSession.SelectedItem
            Dim StartingYear As Integer
            Dim EndingYear As Integer
            Dim AllData As DataTable
            Dim NewPropertyNumber As String
            Dim PropertyId As String
            Dim OldPropertyNo As String
            Dim NewZoneNo As Decimal
            Dim OwnerName As String
            Dim TenantName As String
            Dim Address As String
            Dim CarpetArea As Decimal
            Dim PropertyType As String
            Dim QueryTachbandhi As String
            Dim ThakbakiTable As DataTable
            Dim PropertyTaxThakbaki As Decimal
            Dim EducationCessThakbaki As Decimal
            Dim VEducationCessThakbaki As Decimal
            Dim ServiceTaxThakbaki As Decimal
            Dim TreeTaxThakbaki As Decimal
            Dim FireTaxThakbaki As Decimal
            Dim SwachtaTaxThakbaki As Decimal
            Dim GrandTotalThakbaki As Decimal
            Dim PenaltySQL As String
            Dim SQLText As String
            Dim QueryString As String
            Dim p As Integer
            Dim q As Integer
            Dim GhankachraTax As Decimal
            Dim AfterObjectionSQL As String
            Dim AfterObjectionsdata As DataTable
            Dim PenaltyTable As DataTable
            Dim PaymentTable As DataTable
            Dim dt As DateTime

            Dim PenaltyYear As Integer = 0
            Dim SettingTable As DataTable

            ' A non-empty form number bills just that property. This branch does not consult
            ' BillData, so each click inserts a new bill for the matched property even if one
            ' already exists for the session.
            If (PropertyNo <> "") Then
                Query = "SELECT * FROM Property_Master where FormNumber='" & PropertyNo.Replace("'", "''") & "' And NewWardNo =" & cmbPrabhagNo.SelectedItem
                AllData = DB.ReturnDataTable(Query)
            Else
                ' Ward-wide branch: the NOT IN subquery skips any property that already has a
                ' BillData row with this BillYear, so running it twice for the same ward and
                ' session bills only properties added since the first run.
                Query = "SELECT * FROM Property_Master where PropertyId NOT In (Select PropertyID From BillData Where BillYear = '" & BillYear & "') And NewWardNo='" & PrabhagNo & "' ORDER BY FormNumber ASC"
                AllData = DB.ReturnDataTable(Query)
            End If

            ' One iteration per selected Property_Master row; with zero rows nothing is inserted,
            ' but the success message below is still shown.
            For p = 0 To AllData.Rows.Count - 1
                PropertyId = AllData.Rows(p)("PropertyID").ToString
                ' Convert.ToDecimal and the implicit conversions on the next lines throw on a
                ' DBNull value, which ends the whole run through the Catch.
                NewZoneNo = Convert.ToDecimal(AllData.Rows(p)("ZoneNumber"))
                NewProperty = AllData.Rows(p)("NewWardNo").ToString
                NewPropertyNumber = AllData.Rows(p)("NewPropertyNumber").ToString
                OldPropertyNo = AllData.Rows(p)("OldPropertyNumber").ToString
                OwnerName = AllData.Rows(p)("OwnerName").ToString
                TenantName = AllData.Rows(p)("TenantName").ToString
                Address = AllData.Rows(p)("Address").ToString
                CarpetArea = AllData.Rows(p)("TotalCarpetArea")
                PropertyType = AllData.Rows(p)("PropertyType")
                AfterObjectionSQL = "Select * From afterobjection Where PropertyId =" & PropertyId
                AfterObjectionsdata = DB.ReturnDataTable(AfterObjectionSQL)
                ' Only the first afterobjection row for the property is used, and when one exists
                ' it fully replaces the Property_Master Final* values. Each column goes through
                ' ToString and then an implicit Decimal conversion, so a NULL becomes an empty
                ' string and throws.
                If AfterObjectionsdata.Rows.Count > 0 Then
                    cRateableValue = AfterObjectionsdata.Rows(0)("RateableValue").ToString
                    cPropertyTax = AfterObjectionsdata.Rows(0)("PropertyTax").ToString
                    cEducationCess = AfterObjectionsdata.Rows(0)("EducationCess").ToString
                    cVEducationCess = AfterObjectionsdata.Rows(0)("VEducationCess").ToString
                    cServiceTax = AfterObjectionsdata.Rows(0)("ServiceTax").ToString
                    cFireTax = AfterObjectionsdata.Rows(0)("FireTax").ToString
                    cTreeTax = AfterObjectionsdata.Rows(0)("TreeTax").ToString
                    cSwachtaTax = AfterObjectionsdata.Rows(0)("SwachtaTax").ToString
                    cGrossTax = AfterObjectionsdata.Rows(0)("GrossTax").ToString
                    RateableValue = cRateableValue
                    PropertyTax = cPropertyTax
                    EducationCess = cEducationCess
                    VEducationCess = cVEducationCess
                    ServiceTax = cServiceTax
                    TreeTax = cTreeTax
                    FireTax = cFireTax
                    SwachtaTax = cSwachtaTax
                    GrossTax = cGrossTax
                Else
                    RateableValue = AllData.Rows(p)("FinalTaxableValue")
                    PropertyTax = AllData.Rows(p)("FinalPropertyTax")
                    EducationCess = AllData.Rows(p)("FinalEducationCess")
                    VEducationCess = AllData.Rows(p)("FinalVEducationCess")
                    ServiceTax = AllData.Rows(p)("FinalServiceTax")
                    TreeTax = AllData.Rows(p)("FinalTreeTax")
                    FireTax = AllData.Rows(p)("FinalFireTax")
                    SwachtaTax = AllData.Rows(p)("FinalSwachtaTax")
                    GrossTax = AllData.Rows(p)("FinalGrossTax")
                End If

                ' Thakbaki is matched on both PropertyId and BillPeriod equal to the selected
                ' session. Its column names differ from the other tables (VEduCess, SwachhtaTax),
                ' so they must be kept in step with that table's schema.
                ThakbakiTable = New DataTable
                QueryTachbandhi = "Select * From Thakbaki Where PropertyId = " & PropertyId & " And BillPeriod = '" & BillYear & "'"
                ThakbakiTable = DB.ReturnDataTable(QueryTachbandhi)
                If ThakbakiTable.Rows.Count > 0 Then
                    PropertyTaxThakbaki = ThakbakiTable.Rows(0)("PropertyTax")
                    EducationCessThakbaki = ThakbakiTable.Rows(0)("EducationCess")
                    VEducationCessThakbaki = ThakbakiTable.Rows(0)("VEduCess")
                    ServiceTaxThakbaki = ThakbakiTable.Rows(0)("ServiceTax")
                    TreeTaxThakbaki = ThakbakiTable.Rows(0)("TreeTax")
                    SwachtaTaxThakbaki = ThakbakiTable.Rows(0)("SwachhtaTax")
                    FireTaxThakbaki = ThakbakiTable.Rows(0)("FireTax")
                    GrandTotalThakbaki = ThakbakiTable.Rows(0)("GrandTotal")
                    ' GhankachraTax is set to zero on both branches, so later the amount written
                    ' as GhankachraTax comes only from the property-type amount.
                    GhankachraTax = "0"
                Else
                    PropertyTaxThakbaki = "0"
                    EducationCessThakbaki = "0"
                    VEducationCessThakbaki = "0"
                    ServiceTaxThakbaki = "0"
                    TreeTaxThakbaki = "0"
                    SwachtaTaxThakbaki = "0"
                    FireTaxThakbaki = "0"
                    GhankachraTax = "0"
                    GrandTotalThakbaki = "0"
                End If

                ' Sums every BillData row ever written for this property, across all bill years.
                ' An empty result leaves all Penalty* sums at zero.
                PenaltyTable = New DataTable
                PenaltySQL = "Select * From BillData Where PropertyId =" & PropertyId
                PenaltyTable = DB.ReturnDataTable(PenaltySQL)
                Dim PenaltyPropertyTax As Decimal = 0
                Dim PenaltyEducationCess As Decimal = 0
                Dim PenaltyVEducationCess As Decimal = 0
                Dim PenaltyServiceTax As Decimal = 0
                Dim PenaltyTreeTax As Decimal = 0
                Dim PenaltyFireTax As Decimal = 0
                Dim PenaltySwachtaTax As Decimal = 0
                Dim PenaltyGrandTotal As Decimal = 0
                If PenaltyTable.Rows.Count > 0 Then
                    For Each PRow As DataRow In PenaltyTable.Rows
                        Dim RowPropertyTax As Decimal = PRow("PropertyTax")
                        Dim RowEducationCess As Decimal = PRow("EducationCess")
                        Dim RowVEducationCess As Decimal = PRow("VEducationCess")
                        Dim RowServiceTax As Decimal = PRow("ServiceTax")
                        Dim RowTreeTax As Decimal = PRow("TreeTax")
                        Dim RowSwachtaTax As Decimal = PRow("SwachtaTax")
                        Dim RowFireTax As Decimal = PRow("FireTax")
                        Dim RowTotalTax As Decimal = PRow("TotalTax")
                        PenaltyPropertyTax = PenaltyPropertyTax + RowPropertyTax
                        PenaltyEducationCess = PenaltyEducationCess + RowEducationCess
                        PenaltyVEducationCess = PenaltyVEducationCess + RowVEducationCess
                        PenaltyServiceTax = PenaltyServiceTax + RowServiceTax
                        PenaltyTreeTax = PenaltyTreeTax + RowTreeTax
                        PenaltyFireTax = PenaltyFireTax + RowFireTax
                        PenaltySwachtaTax = PenaltySwachtaTax + RowSwachtaTax
                        PenaltyGrandTotal = PenaltyGrandTotal + RowTotalTax
                    Next
                Else

                End If


                ' Reset for each property, so a type that matches none of the branches below gets
                ' 0 instead of the previous property's amount.
                PenaltyYear = 0
                SettingTable = New DataTable
                QueryString = "Select * From Settings"
                SettingTable = DB.ReturnDataTable(QueryString)
                ' The period comes from the first Settings row and must look like "2021-2022":
                ' Substring(0, 4) gives 2021 and Substring(5, 4) gives 2022. A string shorter than
                ' nine characters, a non-numeric year, or an empty Settings table throws and stops
                ' the run.
                Selected_Year = SettingTable.Rows(0)("BillPeriod").ToString
                StartingYear = Selected_Year.Substring(0, 4)
                EndingYear = Selected_Year.Substring(5, 4)

                ' Worked cases with BillPeriod "2021-2022": Residential gets 180, Shop 360,
                ' Educational 540, Hotel 720, WeddingHall 3600, and any unlisted type gets 0. With
                ' "2020-2021" every type gets 0. Types are compared as exact strings under the
                ' default binary comparison, so "shop" would not match "Shop".
                If StartingYear < 2021 Then
                    PenaltyYear = 0
                ElseIf StartingYear >= 2021 Then
                    If PropertyType = "Residential" Then
                        PenaltyYear = 180
                    ElseIf PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" Or PropertyType = "Industrial" Or PropertyType = "Garage" Then
                        PenaltyYear = 360
                    ElseIf PropertyType = "Educational" Then
                        PenaltyYear = 540
                    ElseIf PropertyType = "Hotel" Or PropertyType = "Godown" Then
                        PenaltyYear = 720
                    ElseIf PropertyType = "WeddingHall" Then
                        PenaltyYear = 3600
                    ElseIf PropertyType = "Hospital" Then
                        PenaltyYear = 720
                    ElseIf PropertyType = "GovtInst" Or PropertyType = "NagarParishad" Then
                        PenaltyYear = 540
                    ElseIf PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" Or PropertyType = "Church" Or PropertyType = "UC" Then
                        PenaltyYear = 0
                    End If
                End If

                ' Sums every PaymentData row for the property, all years together, in the same way
                ' as the BillData sums above, with zero when there are no payments.
                PaymentTable = New DataTable
                PaymentTable = DB.ReturnDataTable("Select * From PaymentData Where PropertyId=" & PropertyId & "")
                Dim PayPropertyTax As Decimal = 0
                Dim PayEducationCess As Decimal = 0
                Dim PayVEducationCess As Decimal = 0
                Dim PayServiceTax As Decimal = 0
                Dim PayFireTax As Decimal = 0
                Dim PayTreeTax As Decimal = 0
                Dim PaySwachtaTax As Decimal = 0
                Dim PayGrandTotal As Decimal = 0
                If PaymentTable.Rows.Count > 0 Then
                    For Each PRow As DataRow In PaymentTable.Rows
                        Dim RowPropertyTax As Decimal = PRow("PropertyTax")
                        Dim RowEducationCess As Decimal = PRow("EducationCess")
                        Dim RowVEducationCess As Decimal = PRow("VEducationCess")
                        Dim RowServiceTax As Decimal = PRow("ServiceTax")
                        Dim RowFireTax As Decimal = PRow("FireTax")
                        Dim RowTreeTax As Decimal = PRow("TreeTax")
                        Dim RowSwachtaTax As Decimal = PRow("SwachtaTax")
                        Dim RowTotalAmount As Decimal = PRow("TotalAmount")
                        PayPropertyTax = PayPropertyTax + RowPropertyTax
                        PayEducationCess = PayEducationCess + RowEducationCess
                        PayVEducationCess = PayVEducationCess + RowVEducationCess
                        PayServiceTax = PayServiceTax + RowServiceTax
                        PayFireTax = PayFireTax + RowFireTax
                        PayTreeTax = PayTreeTax + RowTreeTax
                        PaySwachtaTax = PaySwachtaTax + RowSwachtaTax
                        PayGrandTotal = PayGrandTotal + RowTotalAmount
                    Next
                End If


                ' The bill date is written as MM-dd-yyyy text, as SQL Server reads it, and is taken
                ' separately for each property.
                dt = DateTime.Now
                oDate = dt.ToString("MM-dd-yyyy")


                Dim TotalPropertyTax As Decimal
                Dim TotalEducationCess As Decimal
                Dim TotalVEduCess As Decimal
                Dim TotalServiceTax As Decimal
                Dim TotalTreeTax As Decimal
                Dim TotalFireTax As Decimal
                Dim TotalSwachhtaTax As Decimal

                Dim FinalEducationCess As Decimal
                Dim FinalGrandTotal As Decimal


                ' Each billed component is the current value plus its Thakbaki value. For example,
                ' PropertyTax 1200 with Thakbaki 300 is billed as 1500.
                TotalPropertyTax = PropertyTax + PropertyTaxThakbaki
                TotalEducationCess = EducationCess + EducationCessThakbaki
                TotalVEduCess = VEducationCess + VEducationCessThakbaki
                TotalServiceTax = ServiceTax + ServiceTaxThakbaki
                TotalFireTax = FireTax + FireTaxThakbaki
                TotalTreeTax = TreeTax + TreeTaxThakbaki
                TotalSwachhtaTax = SwachtaTax + SwachtaTaxThakbaki


                ' Because GhankachraTax is zero here, this equals the property-type amount. For a
                ' Shop under a 2021 period it is 360.
                FinalEducationCess = PenaltyYear + GhankachraTax

                ' The grand total is the seven combined components plus the type amount. For
                ' example, components summing to 2000 for a Shop under "2021-2022" give 2000 + 360
                ' = 2360.
                FinalGrandTotal = TotalPropertyTax + TotalEducationCess + TotalVEduCess + TotalServiceTax + TotalFireTax + TotalTreeTax + TotalSwachhtaTax + FinalEducationCess

                ' RateableValue is written as the current value only, with no Thakbaki part.
                ' Penalty is always stored as '0' and BillPaid as 'No', and the type amount goes
                ' into the GhankachraTax column.
                SQLText = "Insert into BillData (PropertyId,BillYear,FinalTaxableValue, PropertyTax, EducationCess, VEducationCess, ServiceTax, FireTax, TreeTax, SwachtaTax,TotalTax,Penalty, BillDate, BillPaid, GhankachraTax ) Values ('" & PropertyId & "','" & BillYear & "', '" & RateableValue & "', '" & TotalPropertyTax & "', '" & TotalEducationCess & "','" & TotalVEduCess & "', '" & TotalServiceTax & "', '" & TotalFireTax & "', '" & TotalTreeTax & "', '" & TotalSwachhtaTax & "','" & FinalGrandTotal & "', '0', '" & oDate & "','No','" & FinalEducationCess & "')"

                ' Each insert is its own call with no enclosing transaction in this method, so
                ' bills written before a later failure remain in BillData.
                DB.ExecDB(SQLText)
                q = DB.ReturnScaler("SELECT MAX(BillId) FROM BillData")
            Next
            ' Reached only when every property in the loop was processed without an exception.
            MessageBox.Show("Bill Generated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ds.Tables.Add(PropertyMasterTable)
            ds.Tables.Add(OldTaxTable)
            ds.Tables.Add(tblSituated)
        Catch ex As Exception
            ' Shows only the exception text and then returns, without saying which property
            ' stopped the run.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Nothing is prepared on load. The ward and session selections are read only when the button
    ''' is clicked.
    ''' </summary>
    Private Sub BillGenerationManual_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class

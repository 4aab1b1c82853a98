''' <summary>
''' Builds a one-row tax summary for a single ward and shows it in a Crystal Reports viewer when the
''' form loads. The caller sets PrabhagNo, and optionally FormNumber, FormNumberFrom and ReportType,
''' before the form is shown. Load uses these to select Property_Master rows. For each selected
''' property it reads current tax figures from afterobjection or Property_Master, and old figures
''' from BillData for the configured bill period. It adds the current values, and the
''' old-minus-current differences, into class-level accumulators. It then counts the ward's
''' properties in three usage-type groups, writes the counts, sums and derived totals into one
''' PropertyMaster row, and binds the dataset to the report.
''' </summary>
Public Class TotalSummary
    ''' <summary>
    ''' FormNumber is the inclusive lower bound and FormNumberFrom the inclusive upper bound of the
    ''' optional range filter. An empty FormNumber turns the range off and selects every row of the
    ''' ward.
    ''' </summary>
    Public FormNumber As String
    Public FormNumberFrom As String
    ''' <summary>
    ''' PrabhagNo is matched against NewWardNo in every query and is written unchanged into the
    ''' report row. Its single quotes are doubled before it is embedded in SQL text.
    ''' </summary>
    Public PrabhagNo As String
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0
    Public FromNo As String
    Public ToNo As String
    ''' <summary>
    ''' Whenever FormNumber is set, ReportType must name a Property_Master column. Otherwise Load
    ''' throws, and the message box shows "Unknown report column".
    ''' </summary>
    Public ReportType As String

    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0

    ''' <summary>
    ''' Running sums of current tax figures across the selected properties. They start at zero when
    ''' the form is created, and Load only adds to them.
    ''' </summary>
    Dim GrandFinalTaxableValue As Decimal = 0
    Dim GrandSwachtaTax As Decimal = 0
    Dim GrandPropertyTax As Decimal = 0
    Dim GrandVEducationCess As Decimal = 0
    Dim GrandEducationCess As Decimal = 0
    Dim GrandServiceTax As Decimal = 0
    Dim GrandFireTax As Decimal = 0
    Dim GrandTreeTax As Decimal = 0
    Dim GrandTotal As Decimal = 0

    ''' <summary>
    ''' Running sums of per-property differences, each being the old bill value minus the current
    ''' value. A difference is negative when the current value is higher: old 800 and current 1000
    ''' adds -200.
    ''' </summary>
    Dim ThakbakiGrandSwachtaTax As Decimal = 0
    Dim ThakbakiGrandPropertyTax As Decimal = 0
    Dim ThakbakiGrandVEducationCess As Decimal = 0
    Dim ThakbakiGrandEducationCess As Decimal = 0
    Dim ThakbakiGrandServiceTax As Decimal = 0
    Dim ThakbakiGrandFireTax As Decimal = 0
    Dim ThakbakiGrandTreeTax As Decimal = 0
    Dim ThakbakiTotal As Decimal = 0

    Private Sub PropertyViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Settings must have at least one row, because Rows(0) supplies BillPeriod and the
            ' council and district names. An empty table throws inside the Try, so only a message
            ' box appears.
            Dim SettingDataTable As New DataTable
            Dim SettingCommand As String = "Select * From Settings"
            SettingDataTable = DB.ReturnDataTable(SettingCommand)

            Dim rpt As rptPropertySummary_old = New rptPropertySummary_old
            Dim PropertyMasterTable As New ReportData.PropertyMasterDataTable
            Dim PropertyOldTaxTable As New ReportData.OldPropertyTaxDataTable
            Dim FloorDataTable As New ReportData.FloorDetailsDataTable
            Dim Flv_Item As New FloorListViewItem

            Dim Ds As New DataSet("ReportData")
            Dim RowPropertyMaster As DataRow

            Dim WardData As DataTable
            Dim r_ward As Integer
            Dim r_pr As Integer
            Dim r_other As Integer

            Dim SafePrabhagNo As String = Replace(PrabhagNo, "'", "''")

            Dim SelectCommand As String
            If FormNumber <> "" Then
                ' The WHERE 1 = 0 query returns no rows but still carries Property_Master's column
                ' schema, so ReportType can be checked against real column names.
                Dim MasterColumns As DataTable = DB.ReturnDataTable("SELECT * FROM Property_Master WHERE 1 = 0")
                If String.IsNullOrEmpty(ReportType) OrElse Not MasterColumns.Columns.Contains(ReportType) Then
                    Throw New ArgumentException("Unknown report column: " & ReportType)
                End If
                ' ColumnName is taken from the schema rather than from ReportType itself, so only
                ' an existing column's stored spelling reaches the SQL text. DataColumnCollection
                ' name lookups ignore case.
                Dim ReportColumn As String = MasterColumns.Columns(ReportType).ColumnName
                ' Both bounds are compared as quoted literals. Rows are ordered by FormNumber
                ' whichever column is filtered.
                SelectCommand = _
                  "SELECT * FROM Property_Master where " & ReportColumn & ">='" & _
                  Replace(FormNumber, "'", "''") & "'And " & ReportColumn & "<= '" & Replace(FormNumberFrom, "'", "''") & _
                  "' And NewWardNo= '" & SafePrabhagNo & "'  ORDER BY FormNumber ASC"
            Else
                SelectCommand = _
                  "SELECT * FROM Property_Master where NewWardNo= '" & SafePrabhagNo & _
                  "'  ORDER BY FormNumber ASC"
            End If
            WardData = DB.ReturnDataTable(SelectCommand)
            Dim TotalRows As Integer
            TotalRows = WardData.Rows.Count


            For Index As Integer = 0 To WardData.Rows.Count - 1
                Dim propId As String = WardData.Rows(Index)("PropertyID").ToString
                Dim wrdno As String = WardData.Rows(Index)("NewWardNo").ToString
                Dim TaxableValue As Decimal
                Dim SwachtaTax As Decimal
                Dim EduCess As Decimal
                Dim VEduCess As Decimal
                Dim ServiceTax As Decimal
                Dim Fire As Decimal
                Dim Tree As Decimal
                Dim Total As Decimal
                Dim Ptax As Decimal
                Dim PtaxOld As Decimal = 0
                Dim EduCessOld As Decimal = 0
                Dim VEduCessOld As Decimal = 0
                Dim ServiceTaxOld As Decimal = 0
                Dim FireOld As Decimal = 0
                Dim TreeOld As Decimal = 0
                Dim SwachtaTaxOld As Decimal = 0
                Dim GrandTotalOld As Decimal = 0

                Dim ASTable As DataTable
                Dim ASCommand As String = "Select * From afterobjection Where PropertyId =" & propId
                ASTable = DB.ReturnDataTable(ASCommand)
                ' When afterobjection has a row for the property, its first row supplies every
                ' current figure. Otherwise the Final* columns of the property's own
                ' Property_Master row are used. A DBNull in any of these fields fails the Decimal
                ' conversion and ends the whole report in the Catch.
                If ASTable.Rows.Count > 0 Then
                    TaxableValue = ASTable.Rows(0).Item("RateableValue")
                    Ptax = ASTable.Rows(0).Item("PropertyTax")
                    EduCess = ASTable.Rows(0).Item("EducationCess")
                    VEduCess = ASTable.Rows(0).Item("VEducationCess")
                    ServiceTax = ASTable.Rows(0).Item("ServiceTax")
                    Tree = ASTable.Rows(0).Item("TreeTax")
                    Fire = ASTable.Rows(0).Item("FireTax")
                    SwachtaTax = ASTable.Rows(0).Item("SwachtaTax")
                    Total = ASTable.Rows(0).Item("GrossTax")

                Else
                    TaxableValue = WardData.Rows(Index)("FinalTaxableValue")
                    Ptax = WardData.Rows(Index)("FinalPropertyTax")
                    EduCess = WardData.Rows(Index)("FinalEducationCess")
                    VEduCess = WardData.Rows(Index)("FinalVEducationCess")
                    ServiceTax = WardData.Rows(Index)("FinalServiceTax")
                    Tree = WardData.Rows(Index)("FinalTreeTax")
                    Fire = WardData.Rows(Index)("FinalFireTax")
                    SwachtaTax = WardData.Rows(Index)("FinalSwachtaTax")
                    Total = WardData.Rows(Index)("FinalGrossTax")
                End If


                Dim BillDataTable As New DataTable
                ' Only the bill for the Settings BillPeriod is read. When there is none, every old
                ' value stays zero, so each difference below becomes minus the current value.
                Dim BillCommand As String = "Select * From BillData Where PropertyId =" & propId & " And BillYear = '" & SettingDataTable.Rows(0)("BillPeriod") & "' "
                BillDataTable = DB.ReturnDataTable(BillCommand)
                If BillDataTable.Rows.Count > 0 Then
                    PtaxOld = BillDataTable.Rows(0).Item("PropertyTax")
                    EduCessOld = BillDataTable.Rows(0).Item("EducationCess")
                    VEduCessOld = BillDataTable.Rows(0).Item("VEducationCess")
                    ServiceTaxOld = BillDataTable.Rows(0).Item("ServiceTax")
                    FireOld = BillDataTable.Rows(0).Item("FireTax")
                    TreeOld = BillDataTable.Rows(0).Item("TreeTax")
                    SwachtaTaxOld = BillDataTable.Rows(0).Item("SwachtaTax")
                    ' GrandTotalOld is the sum of the seven old components, not a stored gross
                    ' figure.
                    GrandTotalOld = PtaxOld + EduCessOld + VEduCessOld + ServiceTaxOld + FireOld + TreeOld + SwachtaTaxOld
                End If

                ' Worked example: a bill property tax of 1200 and a current value of 1000 give
                ' 200. With no bill row, the same property gives -1000.
                Dim ThakbakiPropetyTax As Decimal = PtaxOld - Ptax
                Dim ThakbakiEduCess As Decimal = EduCessOld - EduCess
                Dim ThakbakiVEduCess As Decimal = VEduCessOld - VEduCess
                Dim ThakbakiServiceTax As Decimal = ServiceTaxOld - ServiceTax
                Dim ThakbakiTreeTax As Decimal = TreeOld - Tree
                Dim ThakbakiFireTax As Decimal = FireOld - Fire
                Dim ThakbakiSwachhtaTax As Decimal = SwachtaTaxOld - SwachtaTax
                Dim ThakbakiTotalTax As Decimal = GrandTotalOld - Total

                GrandFinalTaxableValue = GrandFinalTaxableValue + TaxableValue
                GrandPropertyTax = GrandPropertyTax + Ptax
                GrandEducationCess = GrandEducationCess + EduCess
                GrandVEducationCess = GrandVEducationCess + VEduCess
                GrandServiceTax = GrandServiceTax + ServiceTax
                GrandFireTax = GrandFireTax + Fire
                GrandTreeTax = GrandTreeTax + Tree
                GrandSwachtaTax = GrandSwachtaTax + SwachtaTax

                ThakbakiGrandPropertyTax = ThakbakiGrandPropertyTax + ThakbakiPropetyTax
                ThakbakiGrandEducationCess = ThakbakiGrandEducationCess + ThakbakiEduCess
                ThakbakiGrandVEducationCess = ThakbakiGrandVEducationCess + ThakbakiVEduCess
                ThakbakiGrandServiceTax = ThakbakiGrandServiceTax + ThakbakiServiceTax
                ThakbakiGrandFireTax = ThakbakiGrandFireTax + ThakbakiFireTax
                ThakbakiGrandTreeTax = ThakbakiGrandTreeTax + ThakbakiTreeTax
                ThakbakiGrandSwachtaTax = ThakbakiGrandSwachtaTax + ThakbakiSwachhtaTax

                ' GrandTotal and ThakbakiTotal are recomputed from the component sums on every
                ' pass. After the loop each equals the sum of its seven components, and the
                ' per-property Total read from GrossTax or FinalGrossTax does not feed them. With
                ' no selected rows, both stay at zero.
                GrandTotal = GrandPropertyTax + GrandEducationCess + GrandVEducationCess + GrandServiceTax + GrandFireTax + GrandTreeTax + GrandSwachtaTax
                ThakbakiTotal = ThakbakiGrandPropertyTax + ThakbakiGrandEducationCess + ThakbakiGrandVEducationCess + ThakbakiGrandServiceTax + ThakbakiGrandFireTax + ThakbakiGrandTreeTax + ThakbakiGrandSwachtaTax

            Next


            Dim PropDataTable As DataTable
            ' Counts come from DISTINCT (PropertyId, UsageType) pairs over the whole ward, and the
            ' form-number range is ignored. A property with two usage types from the same group
            ' counts twice, while several floors sharing one usage type count once.
            Dim ResiCommand As String = "SELECT DISTINCT Property_Master.PropertyId, Property_Floor.UsageType FROM Property_Master Inner Join Property_Floor On Property_Master.PropertyId = Property_Floor.PropertyId where (Property_Floor.UsageType = 83 Or Property_Floor.UsageType = 90 Or Property_Floor.UsageType = 78) " & " And NewWardNo ='" & SafePrabhagNo & "'"
            PropDataTable = DB.ReturnDataTable(ResiCommand)
            r_pr = PropDataTable.Rows.Count


            Dim CommDataTable As DataTable
            Dim CommCommand As String = "SELECT DISTINCT Property_Master.PropertyId, Property_Floor.UsageType FROM Property_Master Inner Join Property_Floor On Property_Master.PropertyId = Property_Floor.PropertyId where (Property_Floor.UsageType = 84 Or Property_Floor.UsageType = 79 Or Property_Floor.UsageType = 72 Or Property_Floor.UsageType = 71 Or Property_Floor.UsageType = 69 Or Property_Floor.UsageType = 68 Or Property_Floor.UsageType = 77 Or Property_Floor.UsageType = 73 Or Property_Floor.UsageType = 66 Or Property_Floor.UsageType = 89 Or Property_Floor.UsageType = 92 Or Property_Floor.UsageType = 93 Or Property_Floor.UsageType = 94 Or Property_Floor.UsageType = 95) " & " And NewWardNo ='" & SafePrabhagNo & "'"
            CommDataTable = DB.ReturnDataTable(CommCommand)
            ' r_ward holds the count for this second usage-type group and is written to
            ' CommProperty.
            r_ward = CommDataTable.Rows.Count

            Dim OtherDataTable As DataTable
            Dim OtherCommand As String = "SELECT DISTINCT Property_Master.PropertyId, Property_Floor.UsageType FROM Property_Master Inner Join Property_Floor On Property_Master.PropertyId = Property_Floor.PropertyId where (Property_Floor.UsageType = 85 Or Property_Floor.UsageType = 88 Or Property_Floor.UsageType = 91 Or Property_Floor.UsageType = 96 Or Property_Floor.UsageType = 97 Or Property_Floor.UsageType = 98 Or Property_Floor.UsageType = 99 Or Property_Floor.UsageType = 100 Or Property_Floor.UsageType = 101 Or Property_Floor.UsageType = 102 Or Property_Floor.UsageType = 103 Or Property_Floor.UsageType = 104 Or Property_Floor.UsageType = 105 Or Property_Floor.UsageType = 106 Or Property_Floor.UsageType = 107) " & " And NewWardNo ='" & SafePrabhagNo & "'"
            OtherDataTable = DB.ReturnDataTable(OtherCommand)
            r_other = OtherDataTable.Rows.Count


            RowPropertyMaster = PropertyMasterTable.NewRow
            RowPropertyMaster("NewWardNo") = PrabhagNo
            RowPropertyMaster("ResiProperty") = r_pr
            RowPropertyMaster("CommProperty") = r_ward
            RowPropertyMaster("OtherProperty") = r_other

            ' The report's Grand* columns are filled from the Thakbaki accumulators, and the
            ' Thakbaki* columns below take the Grand accumulators. CInt rounds a Decimal to the
            ' nearest integer with ties to even, so 2.5 becomes 2 and 3.5 becomes 4. A sum beyond
            ' the Integer range throws OverflowException, which the Catch reports.
            RowPropertyMaster("GrandPropertyTax") = CInt(ThakbakiGrandPropertyTax)
            RowPropertyMaster("GrandEducationTax") = CInt(ThakbakiGrandEducationCess)
            RowPropertyMaster("GrandVEducationTax") = CInt(ThakbakiGrandVEducationCess)
            RowPropertyMaster("GrandServiceTax") = CInt(ThakbakiGrandServiceTax)
            RowPropertyMaster("GrandTreeTax") = CInt(ThakbakiGrandTreeTax)
            RowPropertyMaster("GrandFireTax") = CInt(ThakbakiGrandFireTax)
            RowPropertyMaster("GrandSwachhtaTax") = CInt(ThakbakiGrandSwachtaTax)
            RowPropertyMaster("GrandTotalTax") = CInt(ThakbakiTotal)

            RowPropertyMaster("FinalTaxableValue") = CInt(GrandFinalTaxableValue)

            RowPropertyMaster("ThakbakiPropertyTax") = CInt(GrandPropertyTax)
            RowPropertyMaster("ThakbakiEducationTax") = CInt(GrandEducationCess)
            RowPropertyMaster("ThakbakiVEducationTax") = CInt(GrandVEducationCess)
            RowPropertyMaster("ThakbakiServiceTax") = CInt(GrandServiceTax)
            RowPropertyMaster("ThakbakiTreeTax") = CInt(GrandTreeTax)
            RowPropertyMaster("ThakbakiFireTax") = CInt(GrandFireTax)
            RowPropertyMaster("ThakbakiSwachhtaTax") = CInt(GrandSwachtaTax)
            RowPropertyMaster("ThakbakiTotalTax") = CInt(GrandTotal)

            ' Each Final* value is the current sum plus the difference sum, which reduces to the
            ' summed bill values. For example, current 1000 plus difference 200 gives 1200, the
            ' bill amount, while a property with no bill contributes 0. Rounding happens after the
            ' addition, so the result can differ by one from adding the two rounded columns.
            RowPropertyMaster("FinalNetTax") = CInt(GrandPropertyTax + ThakbakiGrandPropertyTax)
            RowPropertyMaster("FinalEduCess") = CInt(GrandEducationCess + ThakbakiGrandEducationCess)
            RowPropertyMaster("FinalVEduCess") = CInt(GrandVEducationCess + ThakbakiGrandVEducationCess)
            RowPropertyMaster("FinalServiceTax") = CInt(GrandServiceTax + ThakbakiGrandServiceTax)
            RowPropertyMaster("FinalTreeTax") = CInt(GrandTreeTax + ThakbakiGrandTreeTax)
            RowPropertyMaster("FinalFireTax") = CInt(GrandFireTax + ThakbakiGrandFireTax)
            RowPropertyMaster("FinalGhanKachra") = CInt(GrandSwachtaTax + ThakbakiGrandSwachtaTax)
            RowPropertyMaster("FinalGrossTax") = CInt(GrandTotal + ThakbakiTotal)

            RowPropertyMaster("CouncilName") = SettingDataTable.Rows(0)("CouncilName").ToString
            RowPropertyMaster("DistrictName") = SettingDataTable.Rows(0)("DistrictName").ToString
            PropertyMasterTable.Rows.Add(RowPropertyMaster)

            Dim rowPropTax As DataRow = PropertyOldTaxTable.NewRow
            ' PropertyOldTaxTable gets one row that holds only column defaults.
            PropertyOldTaxTable.Rows.Add(rowPropTax)


            ' All three tables go into the dataset named ReportData, and FloorDataTable stays
            ' empty.
            Ds.Tables.Add(PropertyMasterTable)
            Ds.Tables.Add(PropertyOldTaxTable)

            Ds.Tables.Add(FloorDataTable)
            If Ds.Tables.Count > 0 Then
                ' The report is bound and given to the viewer only as the last step. An exception
                ' at any earlier step leaves the viewer without a report and shows just the
                ' message.
                rpt.SetDataSource(Ds)
                Me.CrystalReportViewer1.ReportSource = rpt
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TotalSummary_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs on FormClosed, so the viewer is handed to ReleaseReport only after the form has
        ' closed.
        ReleaseReport(Me.CrystalReportViewer1)
    End Sub
End Class

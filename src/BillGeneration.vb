''' <summary>
''' Creates one bill row per property for the session chosen in cmbSession, either for a single form
''' number typed into txtPropNo or for every property in the ward picked in cmbPrabhagNo that has no
''' bill for that session yet. For each property the current-year amounts come from its
''' afterobjection rows when any exist, otherwise from the Final* columns of Property_Master.
''' Arrears are then added per tax head: earlier BillData amounts minus PaymentData amounts. A fixed
''' charge chosen by property type and the Settings bill period is also added. The result is
''' inserted into BillData with BillPaid set to 'No'.
''' </summary>
Public Class BillGeneration
    Public GrandTotal As Integer = 0
    Public PTotal As Integer = 0
    Public STotal As Integer = 0
    Public ETotal As Integer = 0
    Public FTotal As Integer = 0
    Public TTotal As Integer = 0
    Public CPTotal As Integer = 0
    Public CSTotal As Integer = 0
    Public CETotal As Integer = 0
    Public CFTotal As Integer = 0
    Public CTTotal As Integer = 0
    Public CGrandTotal As Integer = 0
    Private Sub btnTaxGen_Click(sender As Object, e As EventArgs) Handles btnTaxGen.Click
        Dim Session As String
        Try
            Dim NetPropertyTax As Decimal
            Dim NetEducationCess As Decimal
            Dim NetVEducationCess As Decimal
            Dim NetServiceTax As Decimal
            Dim NetFireTax As Decimal
            Dim NetTreeTax As Decimal
            Dim NetSwachtaTax As Decimal
            Dim NetGhankachraTax As Decimal
            Dim NetTotalTax As Decimal
            Dim prop As String = txtPropNo.Text
            Dim prab As String = cmbPrabhagNo.SelectedItem
            Dim j As Integer
            Dim StrSQL As String
            Dim strSql1 As String
            Dim StrSQL2 As String
            Dim dTable As DataTable
            Dim dTable1 As DataTable
            Dim dTable2 As DataTable
            Dim rpt As New rptPropertySummary()
            Dim PropData1 As New ReportData.PropertyMasterDataTable     'rPT Result DT 
            Dim OldTaxData As New ReportData.OldPropertyTaxDataTable       'Dummy Result DT 
            Dim floors As New ReportData.FloorDetailsDataTable      'Dummy Result DT 
            Dim lstItm As FloorListViewItem = New FloorListViewItem()
            Dim i As Integer
            Dim MaxBillId As Integer
            Dim ds As New DataSet("ReportData") 'New data Set  
            Dim ThakbakiDataDT As DataTable
            Dim SSQL As String
            Dim dTx As DataTable
            Dim dTxPayment As DataTable
            Dim startYear As Integer, endYear As Integer
            Dim billPeriod As String
            Dim billPenalty As Integer
            Dim startDate As DateTime
            Dim billDateString As String
            Dim dt3 As DataTable
            Dim PropertyId As String
            Dim ZoneNo As Decimal
            Dim NewWardNo As String
            Dim NewPropertyNo As String
            Dim OldPropertyNo As String
            Dim OwnerName As String
            Dim TenantName As String
            Dim Address As String
            Dim TotalArea As Decimal
            Dim PropertyType As String
            ' Session is the bill-year key. It is used both to skip properties already billed and
            ' as the BillYear of each inserted row.
            Session = cmbSession.SelectedItem
            ' A typed form number limits the run to that property within the selected ward. An
            ' empty box selects every property of the ward whose PropertyId has no BillData row
            ' for Session, in FormNumber order. The ward value is compared unquoted in the first
            ' query and quoted in the second.
            If prop <> "" Then
                StrSQL = "SELECT * FROM Property_Master where FormNumber='" & prop.Replace("'", "''") & "' And NewWardNo =" & cmbPrabhagNo.SelectedItem
                DTable = DB.ReturnDataTable(StrSQL)
            Else
                StrSQL = "SELECT * FROM Property_Master where PropertyId NOT In (Select PropertyID From BillData Where BillYear = '" & Session & "') And NewWardNo='" & prab & "' ORDER BY FormNumber ASC"
                DTable = DB.ReturnDataTable(StrSQL)
            End If
            ' Each selected property is processed in turn. Whatever was inserted before a failure
            ' stays in BillData, because the Catch below only reports the error.
            For j = 0 To DTable.Rows.Count - 1
                SSQL = "Select * From BillData where PropertyId =" & DTable.Rows(j).Item("PropertyID") & " And BillYear ='" & Session & "'"
                dTable2 = DB.ReturnDataTable(SSQL)
                ' The condition can only be true in single-property mode, so there an existing
                ' bill for Session shows a message, closes the form and ends the handler. In bulk
                ' mode the NOT IN subquery has already excluded billed properties, so every row
                ' reaches the Else branch.
                If prop <> "" And dTable2.Rows.Count > 0 Then
                    MessageBox.Show("Bill for session " & Session & " already generated!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                Else
                    PropertyId = DTable.Rows(j).Item("PropertyID").ToString
                    ZoneNo = Convert.ToDecimal(DTable.Rows(j).Item("ZoneNumber"))
                    NewWardNo = DTable.Rows(j).Item("NewWardNo").ToString
                    NewPropertyNo = DTable.Rows(j).Item("NewPropertyNumber").ToString
                    OldPropertyNo = DTable.Rows(j).Item("OldPropertyNumber").ToString
                    OwnerName = DTable.Rows(j).Item("OwnerName").ToString
                    TenantName = DTable.Rows(j).Item("TenantName").ToString
                    Address = DTable.Rows(j).Item("Address").ToString
                    ' TotalCarpetArea and PropertyType are assigned from Object by implicit
                    ' conversion. A null cell in either fails here, so the exception goes to the
                    ' Catch and no bill is made for this or any later property.
                    TotalArea = DTable.Rows(j).Item("TotalCarpetArea")
                    PropertyType = DTable.Rows(j).Item("PropertyType")
                    'Check afterobjection by PropertyId
                    strSql1 = "Select * From afterobjection Where PropertyId =" & PropertyId
                    ' A property can have several afterobjection rows. All of them are summed
                    ' column by column below.
                    dTable1 = DB.ReturnDataTable(strSql1)
                    Dim TotRV, TotTax, TotESess, TotVEducation, TotServiceTax, TotFireTax, TotTreeTax, TotSwachta As Decimal
                    Dim TotGross As Decimal
                    Dim FinalRV, FinalTax1, FinalESess, FinalVEducation, FinalServiceTax, FinalFireTax, FinalTreeTax, FinalSwachta, FinalGross As Decimal
                    TotRV = 0
                    TotTax = 0
                    TotESess = 0
                    TotVEducation = 0
                    TotServiceTax = 0
                    TotFireTax = 0
                    TotTreeTax = 0
                    TotSwachta = 0
                    TotGross = 0
                    ' Each cell is turned into a string and added to a Decimal by implicit
                    ' conversion. A null cell gives an empty string, which fails to convert and
                    ' ends the run in the Catch. Example: PropertyTax values 1200 and 300 give
                    ' TotTax 1500.
                    For i = 0 To dTable1.Rows.Count - 1
                        TotRV = TotRV + dTable1.Rows(i).Item("RateableValue").ToString
                        TotTax = TotTax + dTable1.Rows(i).Item("PropertyTax").ToString
                        TotESess = TotESess + dTable1.Rows(i).Item("EducationCess").ToString
                        TotVEducation = TotVEducation + dTable1.Rows(i).Item("VEducationCess").ToString
                        TotServiceTax = TotServiceTax + dTable1.Rows(i).Item("ServiceTax").ToString
                        TotFireTax = TotFireTax + dTable1.Rows(i).Item("FireTax").ToString
                        TotTreeTax = TotTreeTax + dTable1.Rows(i).Item("TreeTax").ToString
                        TotSwachta = TotSwachta + dTable1.Rows(i).Item("SwachtaTax").ToString
                        TotGross = TotGross + dTable1.Rows(i).Item("GrossTax").ToString
                    Next
                    ' When at least one afterobjection row exists, its sums replace all the
                    ' Property_Master values for the current year. With zero rows, the master's
                    ' Final* columns are used unchanged.
                    If (dTable1.Rows.Count > 0) Then
                        FinalRV = TotRV
                        FinalTax1 = TotTax
                        FinalESess = TotESess
                        FinalVEducation = TotVEducation
                        FinalServiceTax = TotServiceTax
                        FinalTreeTax = TotTreeTax
                        FinalFireTax = TotFireTax
                        FinalSwachta = TotSwachta
                        FinalGross = TotGross
                    Else
                        ' These columns are assigned straight from Object. A DBNull in any of them
                        ' throws instead of being read as zero.
                        FinalRV = DTable.Rows(j).Item("FinalTaxableValue")
                        FinalTax1 = DTable.Rows(j).Item("FinalPropertyTax")
                        FinalESess = DTable.Rows(j).Item("FinalEducationCess")
                        FinalVEducation = DTable.Rows(j).Item("FinalVEducationCess")
                        FinalServiceTax = DTable.Rows(j).Item("FinalServiceTax")
                        FinalTreeTax = DTable.Rows(j).Item("FinalTreeTax")
                        FinalFireTax = DTable.Rows(j).Item("FinalFireTax")
                        FinalSwachta = DTable.Rows(j).Item("FinalSwachtaTax")
                        FinalGross = DTable.Rows(j).Item("FinalGrossTax")
                    End If
                    dTx = New DataTable
                    ' All previous bills of the property are summed here, except those with
                    ' BillYear '2019-2020'. No row for the current Session can be among them,
                    ' because billed properties were skipped or caused an exit above.
                    SSQL = "Select * From BillData Where PropertyId =" & PropertyId & " And BillYear <> '2019-2020'"
                    dTx = DB.ReturnDataTable(SSQL)
                    Dim PropertyTaxSum As Decimal = 0
                    Dim EducationCessSum As Decimal = 0
                    Dim VEducationCessSum As Decimal = 0
                    Dim ServiceTaxSum As Decimal = 0
                    Dim FireTaxSum As Decimal = 0
                    Dim TotalTaxSum As Decimal = 0
                    Dim PenaltySum As Decimal = 0
                    Dim TreeTaxSum As Decimal = 0
                    Dim SwachtaSum As Decimal = 0
                    ' With no earlier bills every sum stays 0, so the net amounts reduce to the
                    ' current-year values. PenaltySum collects the GhankachraTax column, not a
                    ' Penalty column.
                    If dTx.Rows.Count > 0 Then
                        For Each dr As DataRow In dTx.Rows
                            Dim PropertyTax As Decimal = dr("PropertyTax")
                            Dim EducationCess As Decimal = dr("EducationCess")
                            Dim VEducationCess As Decimal = dr("VEducationCess")
                            Dim ServiceTax As Decimal = dr("ServiceTax")
                            Dim TreeTax As Decimal = dr("TreeTax")
                            Dim SwachtaTax As Decimal = dr("SwachtaTax")
                            Dim FireTax As Decimal = dr("FireTax")
                            Dim tax As Decimal = dr("TotalTax")
                            Dim Penalty As Decimal = dr("GhankachraTax")

                            PropertyTaxSum = PropertyTaxSum + PropertyTax
                            EducationCessSum = EducationCessSum + EducationCess
                            VEducationCessSum = VEducationCessSum + VEducationCess
                            ServiceTaxSum = ServiceTaxSum + ServiceTax
                            TreeTaxSum = TreeTaxSum + TreeTax
                            FireTaxSum = FireTaxSum + FireTax
                            SwachtaSum = SwachtaSum + SwachtaTax
                            TotalTaxSum = TotalTaxSum + tax
                            PenaltySum = PenaltySum + Penalty
                        Next
                    End If

                    dTxPayment = New DataTable
                    ' Every payment of the property is read, with no year filter. Payments for any
                    ' period are therefore set against the summed earlier bills.
                    SSQL = "Select * From PaymentData Where PropertyId=" & PropertyId & ""
                    dTxPayment = DB.ReturnDataTable(SSQL)
                    Dim TPropertyTaxSum As Decimal = 0
                    Dim TEducationCessSum As Decimal = 0
                    Dim TVEducationCessSum As Decimal = 0
                    Dim TServiceTaxSum As Decimal = 0
                    Dim TFireTaxSum As Decimal = 0
                    Dim TTreeTaxSum As Decimal = 0
                    Dim TSwachtaSum As Decimal = 0
                    Dim TAmountSum As Decimal = 0
                    Dim TTotalTaxSum As Decimal = 0
                    If dTxPayment.Rows.Count > 0 Then
                        For Each dr As DataRow In dTxPayment.Rows
                            Dim PropertyTax As Decimal = dr("PropertyTax")
                            Dim EducationCess As Decimal = dr("EducationCess")
                            Dim VEducationCess As Decimal = dr("VEducationCess")
                            Dim ServiceTax As Decimal = dr("ServiceTax")
                            Dim FireTax As Decimal = dr("FireTax")
                            Dim TreeTax As Decimal = dr("TreeTax")
                            Dim SwachtaTax As Decimal = dr("SwachtaTax")
                            ' tax holds the GhankachraTax paid, so TTotalTaxSum is the ghankachra
                            ' paid. It is subtracted from PenaltySum when the net ghankachra is
                            ' formed.
                            Dim tax As Decimal = dr("GhankachraTax")
                            Dim Amount As Decimal = dr("TotalAmount")

                            TPropertyTaxSum = TPropertyTaxSum + PropertyTax
                            TEducationCessSum = TEducationCessSum + EducationCess
                            TVEducationCessSum = TVEducationCessSum + VEducationCess
                            TServiceTaxSum = TServiceTaxSum + ServiceTax
                            TFireTaxSum = TFireTaxSum + FireTax
                            TTreeTaxSum = TTreeTaxSum + TreeTax
                            TSwachtaSum = TSwachtaSum + SwachtaTax
                            TTotalTaxSum = TTotalTaxSum + tax
                            TAmountSum = TAmountSum + Amount
                        Next
                    End If

                    ' The bill date is stored as month-day-year text built from the current clock,
                    ' not as a date value.
                    startDate = DateTime.Now
                    billDateString = startDate.ToString("MM-dd-yyyy")
                    billPenalty = 0
                    dt3 = New DataTable()
                    ' Settings is read again for every property. Only its first row is used, and
                    ' an empty Settings table makes Rows(0) throw.
                    SSQL = "Select * From Settings"
                    dt3 = DB.ReturnDataTable(SSQL)
                    billPeriod = dt3.Rows(0).Item("BillPeriod").ToString
                    ' BillPeriod is expected as four-digit start year, one separator, then
                    ' four-digit end year. For example, "2021-2022" gives startYear 2021 and
                    ' endYear 2022. A shorter string makes Substring throw, and non-digit text
                    ' fails the implicit conversion to Integer.
                    startYear = billPeriod.Substring(0, 4)
                    endYear = billPeriod.Substring(5, 4)
                    ' Before 2021 no fixed charge applies. From 2021 the charge depends only on
                    ' PropertyType, for example Residential 180, Shop 360, Educational 540, Hotel
                    ' 720 and WeddingHall 3600. A type not listed in any branch keeps the 0 set
                    ' above. The comparison is case-sensitive, so "residential" also gets 0.
                    If startYear < 2021 Then
                        billPenalty = 0
                    ElseIf startYear >= 2021 Then
                        If PropertyType = "Residential" Then
                            billPenalty = Convert.ToInt32(Math.Round(180D, 0))
                        ElseIf (PropertyType = "Shop" Or PropertyType = "Bank" Or PropertyType = "Hostel" Or PropertyType = "Industrial" Or PropertyType = "Garage") Then
                            billPenalty = Convert.ToInt32(Math.Round(360D, 0))
                        ElseIf (PropertyType = "Educational") Then
                            billPenalty = Convert.ToInt32(Math.Round(540D, 0))
                        ElseIf (PropertyType = "Hotel" Or PropertyType = "Godown") Then
                            billPenalty = Convert.ToInt32(Math.Round(720D, 0))
                        ElseIf (PropertyType = "WeddingHall") Then
                            billPenalty = Convert.ToInt32(Math.Round(3600D, 0))
                        ElseIf (PropertyType = "Hospital") Then
                            billPenalty = Convert.ToInt32(Math.Round(720D, 0))
                        ElseIf (PropertyType = "GovtInst" Or PropertyType = "NagarParishad") Then
                            billPenalty = Convert.ToInt32(Math.Round(540D, 0))
                        ElseIf (PropertyType = "OpenPlot" Or PropertyType = "Temple" Or PropertyType = "Gotha" Or PropertyType = "BuddhVihar" Or PropertyType = "MobileTower" Or PropertyType = "Tower" Or PropertyType = "Mosque" Or PropertyType = "OpenTerrace" Or PropertyType = "Parking" Or PropertyType = "Toilet" Or PropertyType = "Gurudwara" Or PropertyType = "Church" Or PropertyType = "UC") Then
                            billPenalty = Convert.ToInt32(Math.Round(0D, 0))
                        End If
                    End If
                    ' Each tax head is worked out as earlier billed amount minus amount paid plus
                    ' the current-year amount. Example: earlier PropertyTax bills 2000, paid 1500
                    ' and current FinalTax1 1200 give NetPropertyTax 1700. If payments exceed the
                    ' earlier bills, the arrears part goes negative and lowers the net amount.
                    NetPropertyTax = PropertyTaxSum - TPropertyTaxSum + FinalTax1
                    NetEducationCess = EducationCessSum - TEducationCessSum + FinalESess
                    NetVEducationCess = VEducationCessSum - TVEducationCessSum + FinalVEducation
                    NetServiceTax = ServiceTaxSum - TServiceTaxSum + FinalServiceTax
                    NetFireTax = FireTaxSum - TFireTaxSum + FinalFireTax
                    NetTreeTax = TreeTaxSum - TTreeTaxSum + FinalTreeTax
                    NetSwachtaTax = SwachtaSum - TSwachtaSum + FinalSwachta
                    ' The ghankachra head follows the same arrears rule. Its current-year part is
                    ' the fixed type-based charge, not an assessed value. Example: billed 360,
                    ' paid 360 and a Shop charge of 360 give 360.
                    NetGhankachraTax = PenaltySum - TTotalTaxSum + billPenalty
                    ' NetTotalTax is the sum of the eight net heads, so it already includes the
                    ' arrears carried into each head.
                    NetTotalTax = NetPropertyTax + NetEducationCess + NetVEducationCess + NetServiceTax + NetFireTax + NetTreeTax + NetSwachtaTax + NetGhankachraTax
                    ' Every value is written as quoted text, with Decimals turned to strings by
                    ' the current culture. Penalty is always '0' and BillPaid is always 'No'. The
                    ' arrears-plus-charge amount goes into GhankachraTax, and that column is what
                    ' the next run sums as PenaltySum.
                    StrSQL2 = "Insert into BillData (PropertyId,BillYear,FinalTaxableValue, PropertyTax, EducationCess, VEducationCess, ServiceTax, FireTax, TreeTax, SwachtaTax,TotalTax,Penalty, BillDate, BillPaid, GhankachraTax ) Values " & _
                                                     "('" & PropertyId & "','" & Session & "', '" & FinalRV & "', '" & NetPropertyTax & "', '" & NetEducationCess & "','" & NetVEducationCess & "', '" & NetServiceTax & "', '" & NetFireTax & "', '" & NetTreeTax & "', '" & NetSwachtaTax & "','" & NetTotalTax & "', '0', '" & billDateString & "','No', '" & NetGhankachraTax & "')"
                    DB.ExecDB(StrSQL2)

                    MaxBillId = DB.ReturnScaler("SELECT MAX(BillId) FROM BillData")
                    strSql1 = "Select * From Thakbaki Where PropertyId =" & PropertyId
                    ThakbakiDataDT = DB.ReturnDataTable(strSql1)
                End If

            Next
            ' The success message appears after the loop finishes, even if the ward query returned
            ' no properties and nothing was inserted.
            MessageBox.Show("Bill Generated Successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ds.Tables.Add(PropData1)
            ds.Tables.Add(OldTaxData)
            ds.Tables.Add(floors)

        Catch ex As Exception
            ' Any exception only shows its message. Rows inserted earlier remain, so a repeated
            ' bulk run for the same Session skips the properties that were already billed.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BillGeneration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub txtDummyNo_TextChanged(sender As Object, e As EventArgs)

    End Sub
End Class

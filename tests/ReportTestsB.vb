''' <summary>
''' Report > Reports (frmReportFilter), YadiBackPage to DemandRegisterPage2: each report picked as a user picks it, by ward
''' or by number, and read from the report viewer's grids.
''' </summary>
<Collection("Database")>
Public Class ReportTestsB
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each fact and disposes it afterwards, so every
    ''' form a test opened is closed before the next test starts looking forms up.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>The rows of the viewer's grid that shows the report's table.</summary>
    Private Shared Function Rows(ByVal report As Form, ByVal table As String) As DataGridViewRow()
        ' Find searches nested controls too, and Single throws when the table name matches no grid
        ' or more than one, so a report that builds no grid fails here rather than passing on zero
        ' rows.
        Return DirectCast(report.Controls.Find(table, True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow)().ToArray()
    End Function

    Private Shared Function Figures(ByVal row As DataGridViewRow, ParamArray columns() As String) As Decimal()
        ' CDec throws on a blank or non-numeric cell, so only columns that always hold a number
        ' may be asked for here, in the order the expected array lists them.
        Return columns.Select(Function(c) CDec(row.Cells(c).Value)).ToArray()
    End Function

    ''' <summary>Clicks button (of List Property on the row of propertyId, or given) and hands the dialog it opens to fill.</summary>
    Private Shared Sub Dialog(Of T As Form)(ByVal main As frmMain, ByVal propertyId As Integer, ByVal button As Func(Of frmListProperty, Button), ByVal fill As Action(Of T))
        ' The List Property window is opened on the row of propertyId and closed after the dialog,
        ' so a later call finds a fresh list rather than this one.
        Dim l As frmListProperty = TestData.ListProperty(main, propertyId)
        Dialog(button(l), fill)
        l.Close()
    End Sub

    Private Shared Sub Dialog(Of T As Form)(ByVal button As Button, ByVal fill As Action(Of T))
        ' fill runs inside onDialog while the modal dialog is open; the cast throws if the button
        ' opened a form other than T.
        Ui.Run(Sub() button.PerformClick(), onDialog:=Sub(d) fill(CType(d, T)))
    End Sub

    Private Shared Sub Fill(ByVal boxes As TextBox(), ByVal texts As String)
        For i = 0 To boxes.Length - 1
            ' texts is split on single spaces, one word per box in order, so no value may contain
            ' a space; extra words are ignored and too few throw an index error.
            boxes(i).Text = texts.Split(" "c)(i)
        Next
    End Sub

    ''' <summary>Adds the arrears (Thakbaki) of BillPeriod 2021-2022 from List Property, in the order of the boxes below.</summary>
    Private Shared Sub AddThakbaki(ByVal main As frmMain, ByVal propertyId As Integer, ByVal heads As String)
        ' Button3 of List Property opens the arrears form; "100.6 20 10 0 5 7 30 172.6" fills
        ' property tax 100.6, cess 20, the second cess 10, service 0, tree 5, fire 7, swachta 30
        ' and total 172.6.
        Dialog(Of frmAddThakbaki)(main, propertyId, Function(l) l.Button3, Sub(f)
            Fill({f.txtPropertyTax, f.txtEduCess, f.txtVEduCess, f.txtServiceTax, f.txtTreeTax, f.txtFireTax, f.txtSwachta, f.txtGrandTotal}, heads)
            f.btnSave.PerformClick()
        End Sub)
    End Sub

    <Fact>
    Public Sub AssessmentNakalByWardComputesAndStoresTheTaxes()
        ' Each test here makes its own main form and uses a ward of its own, so rows added by
        ' other tests never enter its report.
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "B81", "B81/1", floors:={(2, 83, 12D, 0D)})

        ' 12 sq m of class A built 2001 in zone 1: 12 x 115 = 1380, less 10% = 1242, which lies
        ' between the old value 1000 and 1.5 x 1000, so it stands. On 1242: general 23% = 286,
        ' residential slab 4% = 50, 2.5% = 31, fire 1.5% = 19, tree 1% = 12, one toilet 30, and the
        ' flat residential charge 180 from 2021 on.
        Dim r = Rows(TestData.OpenReport(Of frmAssessmentNakal)(main, "AssessmentNakal", "B81"), "PropertyMaster").Single()
        ' ThreeTimesRatableValue shows 1500, the 1.5 x 1000 ceiling of the comment above, not
        ' three times 1242.
        Assert.Equal({1380D, 138D, 1242D, 1242D, 1500D}, Figures(r, "FloorTotalValuation", "MaintenanceExpanse", "TaxablePropertyValue", "FinalTaxableValue", "ThreeTimesRatableValue"))
        ' The gross 608 is 286 + 50 + 31 + 19 + 12 + 30 + 180; the 2.5% figure 31 comes in the
        ' OldPropertyTax column.
        Assert.Equal({286D, 50D, 31D, 0D, 19D, 12D, 30D, 180D, 608D}, Figures(r, "FinalNetTax", "FinalEduCess", "OldPropertyTax", "FinalServiceTax", "FinalFireTax", "FinalTreeTax", "FinalGhanKachra", "GrandGhankachraTax", "FinalGrossTax"))
        ' A property without an objection shows a single space in HearingText, not an empty
        ' string.
        Assert.Equal({"Y", "Residential", " "}, {r.Cells("Legal").Value, r.Cells("UsageType").Value, r.Cells("HearingText").Value})
        ' Stored without the flat charge; the floor keeps its own figures.
        Dim pm = TestData.Rows("SELECT FinalTaxableValue, FinalPropertyTax, FinalGrossTax FROM Property_Master WHERE PropertyID = " & id)(0)
        ' The stored gross is 608 less the flat 180, that is 428.
        Assert.Equal({1242D, 286D, 428D}, pm.ItemArray.Select(Function(v) CDec(v)))
        Dim fl = TestData.Rows("SELECT Rate, AnnualLettingValue, Depreciation, RatableValue FROM Property_Floor WHERE PropertyID = " & id)(0)
        ' The floor keeps rate 115, letting value 12 x 115 = 1380, depreciation 10% = 138 and
        ' ratable value 1242.
        Assert.Equal({115D, 1380D, 138D, 1242D}, fl.ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub CollectionRegisterByPropertyIdRangeAddsTheFlatChargeToTheStoredTaxes()
        Dim main = TestData.MainForm()
        Dim a = TestData.AddProperty(main, "B82", "B82/1", floors:={(2, 83, 12D, 0D)})
        Dim b = TestData.AddProperty(main, "B82", "B82/2", owner:="Sita   Devi", floors:={(2, 83, 12D, 0D)})
        ' B82/3, with no floors, is added after b, so it falls outside the range a..b and the
        ' register holds two rows.
        TestData.AddProperty(main, "B82", "B82/3")
        TestData.OpenReport(Of frmAssessmentNakal)(main, "AssessmentNakal", "B82")

        ' The From and To boxes take property ids here, not form numbers.
        Dim reg = Rows(TestData.OpenReport(Of frmCollectionRegister)(main, "CollectionRegister", "B82", a.ToString(), b.ToString()), "PropertyMaster")
        Assert.Equal({"B82/1", "B82/2"}, reg.Select(Function(r) r.Cells("NewPropertyNumber").Value))
        ' The owner was entered with three spaces and comes out with one.
        Assert.Equal("Sita Devi", reg(1).Cells("OwnerName").Value)
        ' The stored taxes (see the AssessmentNakal test) and the stored gross 428 plus the flat
        ' residential charge 180.
        Assert.Equal({286D, 50D, 31D, 19D, 12D, 30D, 180D, 608D}, Figures(reg(1), "FinalNetTax", "FinalEduCess", "OldPropertyTax", "FinalFireTax", "FinalTreeTax", "FinalGhanKachra", "OldTaxableValue", "FinalGrossTax"))
    End Sub

    <Fact>
    Public Sub SecondObjectionNoticeByObjectionIdRange()
        Dim main = TestData.MainForm()
        Dim ids As New List(Of Integer)
        For Each no In {"B83/1", "B83/2"}
            Dim id = TestData.AddProperty(main, "B83", no, owner:="Ram  Lal " & no)
            Dialog(Of frmAddSecondObjection)(main, id, Function(l) l.Button5, Sub(o)
                ' The four words go to the application date, outward number, hearing date and
                ' hearing time; "OW-B83/1" has no space, so it stays one word.
                Fill({o.txtApplicationDate, o.txtOutWardNo, o.txtHearingDate, o.txtHearingTime}, "02-06-2021 OW-" & no & " 12-06-2021 11:30")
                o.btnAddObjection.PerformClick()
            End Sub)
            ids.Add(CInt(DB.ReturnScaler("SELECT SObjectionId FROM SecondObjection WHERE PropertyID = " & id)))
        Next
        ' A From id 100 past the last one, with an empty To box, matches no objection, so only the
        ' message is shown.
        TestData.OpenReport(Of frmSecondObjectionNotice)(main, "SecondObjectioNotice", "B83", (ids(1) + 100).ToString(), "", "ObjectionId")
        Assert.Equal({"No such form number is found against the property"}, Ui.Messages)

        Dim r = Rows(TestData.OpenReport(Of frmSecondObjectionNotice)(main, "SecondObjectioNotice", "B83", ids(1).ToString(), ids(1).ToString(), "ObjectionId"), "PropertyMaster").Single()
        ' The owner entered as "Ram  Lal" with two spaces is shown with one.
        Assert.Equal({ids(1).ToString(), "B83/2", "Ram Lal B83/2", "02-06-2021", "12-06-2021", "11:30", "01-04-2021"},
                     {"ObjectionId", "NewPropertyNumber", "OwnerName", "ApplicationDate", "HearingDate", "HearingTime", "NoticeDate"}.Select(Function(c) r.Cells(c).Value))
        ' Without a range the whole ward is printed, one notice for each of the two objections.
        Assert.Equal(2, Rows(TestData.OpenReport(Of frmSecondObjectionNotice)(main, "SecondObjectioNotice", "B83"), "PropertyMaster").Length)
    End Sub

    <Fact>
    Public Sub YadiBackPageByWardShowsTheHearingFiguresOfObjectedProperties()
        Dim main = TestData.MainForm()
        Dim a = TestData.AddProperty(main, "B84", "B84/1", floors:={(2, 83, 12D, 0D)})
        TestData.AddProperty(main, "B84", "B84/2", floors:={(2, 83, 12D, 0D)})
        TestData.OpenReport(Of frmAssessmentNakal)(main, "AssessmentNakal", "B84")
        ' Only B84/1 gets an objection, added with nothing filled in.
        Dialog(Of Form1)(main, a, Function(l) l.Button2, Sub(o) o.btnAddObjection.PerformClick())

        Dim reg = Rows(TestData.OpenReport(Of frmBackPage)(main, "YadiBackPage", "B84"), "PropertyMaster")
        Assert.Equal({"B84/1", "B84/2"}, reg.Select(Function(r) r.Cells("NewPropertyNumber").Value))
        ' The objected property shows its stored taxes (see the AssessmentNakal test) under hearing.
        Assert.Equal("Hearing", reg(0).Cells("HearingText").Value)
        Assert.Equal({1242D, 286D, 50D, 31D, 19D, 12D, 30D, 428D}, Figures(reg(0), "ObjTaxableValue", "ObjNetTax", "ObjEduCess", "ObjVEduCess", "ObjFireTax", "ObjTreeTax", "ObjGhanKachra", "ObjGrossTax"))
        ' Blank cells hold a single space: the hearing figures of the property without an
        ' objection, and the appeal gross where no appeal was made.
        Assert.Equal({" ", " ", " "}, {reg(1).Cells("HearingText").Value, reg(1).Cells("ObjGrossTax").Value, reg(0).Cells("AppealGrossTax").Value})
    End Sub

    <Fact>
    Public Sub DemandRegisterByFormNumberAddsTheArrearsToTheFiguresAfterHearing()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "B85", "B85/1")
        ' Arrears go in before the objection, so the register below has both the arrears and the
        ' figures after hearing.
        AddThakbaki(main, id, "100.6 20 10 0 5 7 30 172.6")
        Dialog(Of Form1)(main, id, Function(l) l.Button2, Sub(o) o.btnAddObjection.PerformClick())
        Ui.Run(Sub() main.FirstObjectionListToolStripMenuItem.PerformClick())
        Dim list = Ui.OpenForm(Of frmListObjection)()
        list.txtOwnerName.Text = "B85"
        ' The search text "B85" goes to the owner-name box of the objection list.
        Ui.Run(Sub() list.btnSearch.PerformClick())
        Dialog(Of frmAddRVafterObjection)(list.btnafterobjRV, Sub(f)
            ' The figures after hearing go in the box order rateable value 4000, property 400,
            ' cess 40, second cess 100, service 0, fire 60, tree 40, swachta 60 and gross 700.
            Fill({f.txtRateableValue, f.txtPropertyTax, f.txtEducationCess, f.txtVEducationCess, f.txtServiceTax, f.txtFireTax, f.txtTreeTax, f.txtSwachtaTax, f.txtGrossTax}, "4000 400 40 100 0 60 40 60 700")
            f.btnSave.PerformClick()
        End Sub)

        ' The figures after hearing, the arrears rounded, and their sums rounded: 100.6 + 400 = 501,
        ' 172.6 + 700 = 873.
        Dim r = Rows(TestData.OpenReport(Of frmDemandRegister)(main, "DemandRegister", "B85", "B85/1", "B85/1", "FormNumber"), "PropertyMaster").Single()
        Assert.Equal({400D, 40D, 100D, 0D, 40D, 60D, 60D, 700D}, Figures(r, "FinalNetTax", "FinalEduCess", "FinalVEduCess", "FinalServiceTax", "FinalTreeTax", "FinalFireTax", "FinalGhanKachra", "FinalGrossTax"))
        ' The arrears are rounded here: 100.6 -> 101, 172.6 -> 173, while 20 and 10 stay.
        Assert.Equal({101D, 20D, 10D, 173D}, Figures(r, "ThakbakiPropertyTax", "ThakbakiEducationTax", "ThakbakiVEducationTax", "ThakbakiTotalTax"))
        ' Each grand figure is the after-hearing figure plus the arrears: tree 40 + 5 = 45, fire
        ' 60 + 7 = 67, swachta 60 + 30 = 90.
        Assert.Equal({501D, 60D, 110D, 0D, 45D, 67D, 90D, 873D}, Figures(r, "GrandPropertyTax", "GrandEducationTax", "GrandVEducationTax", "GrandServiceTax", "GrandTreeTax", "GrandFireTax", "GrandSwachhtaTax", "GrandTotalTax"))
    End Sub

    <Fact>
    Public Sub DemandRegisterPage2ByPropertyIdAddsTheUnpaidArrearsToTheBill()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "12", "B86/1", floors:={(2, 83, 12D, 0D)})
        ' The calculation is restricted to form number B86/1 with an empty To box, and billing
        ' below is restricted to the same number.
        TestData.OpenReport(Of frmAssessmentNakal)(main, "AssessmentNakal", "12", "B86/1", "", "FormNumber")
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "12", "2021-2022", "B86/1")
        AddThakbaki(main, id, "100.6 20 10 0 5 7 30 172.6")

        ' The bill of 2021-2022 carries the stored taxes (see the AssessmentNakal test) with the
        ' flat charge 180 in its total 608.
        Dim r = Rows(TestData.OpenReport(Of frmDemandRegisterBackPage)(main, "DemandRegisterPage2", "12", id.ToString(), id.ToString()), "PropertyMaster").Single()
        Assert.Equal({286D, 50D, 31D, 12D, 19D, 30D, 608D}, Figures(r, "FinalNetTax", "FinalEduCess", "FinalVEduCess", "FinalTreeTax", "FinalFireTax", "FinalGhanKachra", "FinalGrossTax"))
        ' This report, unlike DemandRegister, shows the arrears unrounded.
        Assert.Equal({100.6D, 172.6D}, Figures(r, "ThakbakiPropertyTax", "ThakbakiTotalTax"))
        ' Bill plus arrears, rounded: 286 + 100.6 = 386.6 -> 387, 31 + 10 = 41, tree 12 + 5 = 17,
        ' fire 19 + 7 = 26, 608 + 172.6 = 780.6 -> 781.
        Assert.Equal({387D, 70D, 41D, 0D, 17D, 26D, 60D, 781D}, Figures(r, "GrandPropertyTax", "GrandEducationTax", "GrandVEducationTax", "GrandServiceTax", "GrandTreeTax", "GrandFireTax", "GrandSwachhtaTax", "GrandTotalTax"))
    End Sub
End Class

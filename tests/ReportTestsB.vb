''' <summary>
''' Report > Reports (frmReportFilter) jobs 29 to 34: each report picked as a user picks it, by ward
''' or by number, and read from the report viewer's grids.
''' </summary>
<Collection("Database")>
Public Class ReportTestsB
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>
    ''' Opens Report > Reports, picks the report of ComboBox1 index and the ward, then prints by ward, or
    ''' by number when fromNo is given; returns the report form of type T that opened.
    ''' </summary>
    Private Shared Function Report(Of T As Form)(ByVal main As frmMain, ByVal index As Integer, ByVal ward As String, Optional ByVal fromNo As String = Nothing, Optional ByVal toNo As String = "", Optional ByVal type As String = "PropertyId") As T
        Ui.Run(Sub() main.ReportsToolStripMenuItem.PerformClick())
        Dim f As frmReportFilter = Ui.OpenForm(Of frmReportFilter)()
        f.ComboBox1.SelectedIndex = index
        f.txtWardNo.Text = ward
        If fromNo Is Nothing Then
            Ui.Run(Sub() f.btnViewReportByWard.PerformClick())
        Else
            f.txtFormNo.Text = fromNo : f.txtForm2.Text = toNo : f.cmbReportType.SelectedItem = type
            Ui.Run(Sub() f.btnViewReportByFormNo.PerformClick())
        End If
        Return Ui.OpenForm(Of T)()
    End Function

    ''' <summary>The rows of the viewer's grid that shows the report's table.</summary>
    Private Shared Function Rows(ByVal report As Form, ByVal table As String) As DataGridViewRow()
        Return DirectCast(report.Controls.Find(table, True).Single(), DataGridView).Rows.Cast(Of DataGridViewRow)().ToArray()
    End Function

    Private Shared Function Figures(ByVal row As DataGridViewRow, ParamArray columns() As String) As Decimal()
        Return columns.Select(Function(c) CDec(row.Cells(c).Value)).ToArray()
    End Function

    ''' <summary>Clicks button of List Property on the row of propertyId and hands the dialog it opens to fill.</summary>
    Private Shared Sub OnProperty(ByVal main As frmMain, ByVal propertyId As Integer, ByVal button As Func(Of frmListProperty, Button), ByVal fill As Action(Of Form))
        Ui.Run(Sub() main.ListPropertyToolStripMenuItem.PerformClick())
        Dim l As frmListProperty = Ui.OpenForm(Of frmListProperty)()
        l.dgvPropertyList.CurrentCell = l.dgvPropertyList.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = propertyId).Cells(0)
        Dim dialog As Form = Nothing
        Ui.Run(Sub() button(l).PerformClick(), onDialog:=Sub(d)
                                                             dialog = d
                                                             fill(d)
                                                         End Sub)
        ' Disposed here, before its owner: Mono's finalizer fails on a dialog left undisposed.
        dialog.Dispose()
    End Sub

    <Fact>
    Public Sub AssessmentNakalByWardComputesAndStoresTheTaxes()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "B81", "B81/1", floors:={(2, 83, 12D, 0D)})
        Report(Of frmAssessmentNakal)(main, 10, "")
        Assert.Equal({"Fill the box to print the report"}, Ui.Messages)
        Report(Of frmAssessmentNakal)(main, 10, "B8X")
        Assert.Equal({"No such zone is found against the property"}, Ui.Messages)

        ' 12 sq m of class A built 2001 in zone 1: 12 x 115 = 1380, less 10% = 1242, which lies
        ' between the old value 1000 and 1.5 x 1000, so it stands. On 1242: general 23% = 286,
        ' residential slab 4% = 50, 2.5% = 31, fire 1.5% = 19, tree 1% = 12, one toilet 30, and the
        ' flat residential charge 180 from 2021 on.
        Dim r = Rows(Report(Of frmAssessmentNakal)(main, 10, "B81"), "PropertyMaster").Single()
        Assert.Equal({1380D, 138D, 1242D, 1242D, 1500D}, Figures(r, "FloorTotalValuation", "MaintenanceExpanse", "TaxablePropertyValue", "FinalTaxableValue", "ThreeTimesRatableValue"))
        Assert.Equal({286D, 50D, 31D, 0D, 19D, 12D, 30D, 180D, 608D}, Figures(r, "FinalNetTax", "FinalEduCess", "OldPropertyTax", "FinalServiceTax", "FinalFireTax", "FinalTreeTax", "FinalGhanKachra", "GrandGhankachraTax", "FinalGrossTax"))
        Assert.Equal({"Y", "Residential", " "}, {r.Cells("Legal").Value, r.Cells("UsageType").Value, r.Cells("HearingText").Value})
        ' Stored without the flat charge; the floor keeps its own figures.
        Dim pm = DB.ReturnDataTable("SELECT FinalTaxableValue, FinalPropertyTax, FinalGrossTax FROM Property_Master WHERE PropertyID = " & id).Rows(0)
        Assert.Equal({1242D, 286D, 428D}, pm.ItemArray.Select(Function(v) CDec(v)))
        Dim fl = DB.ReturnDataTable("SELECT Rate, AnnualLettingValue, Depreciation, RatableValue FROM Property_Floor WHERE PropertyID = " & id).Rows(0)
        Assert.Equal({115D, 1380D, 138D, 1242D}, fl.ItemArray.Select(Function(v) CDec(v)))
    End Sub

    <Fact>
    Public Sub CollectionRegisterByPropertyIdRangeAddsTheFlatChargeToTheStoredTaxes()
        Dim main = TestData.MainForm()
        Dim a = TestData.AddProperty(main, "B82", "B82/1", floors:={(2, 83, 12D, 0D)})
        Dim b = TestData.AddProperty(main, "B82", "B82/2", owner:="Sita   Devi", floors:={(2, 83, 12D, 0D)})
        TestData.AddProperty(main, "B82", "B82/3")
        Report(Of frmAssessmentNakal)(main, 10, "B82")

        Dim reg = Rows(Report(Of frmCollectionRegister)(main, 8, "B82", a.ToString(), b.ToString()), "PropertyMaster")
        Assert.Equal({"B82/1", "B82/2"}, reg.Select(Function(r) r.Cells("NewPropertyNumber").Value))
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
            OnProperty(main, id, Function(l) l.Button5, Sub(d)
                                                            Dim o = DirectCast(d, frmAddSecondObjection)
                                                            o.txtApplicationDate.Text = "02-06-2021" : o.txtOutWardNo.Text = "OW-" & no : o.txtRemark.Text = "Rate too high"
                                                            o.txtHearingDate.Text = "12-06-2021" : o.txtHearingTime.Text = "11:30"
                                                            Ui.Run(Sub() o.btnAddObjection.PerformClick())
                                                        End Sub)
            ids.Add(CInt(DB.ReturnScaler("SELECT SObjectionId FROM SecondObjection WHERE PropertyID = " & id)))
        Next
        Report(Of frmSecondObjectionNotice)(main, 9, "B83", (ids(1) + 100).ToString(), "", "ObjectionId")
        Assert.Equal({"No such form number is found against the property"}, Ui.Messages)

        Dim r = Rows(Report(Of frmSecondObjectionNotice)(main, 9, "B83", ids(1).ToString(), ids(1).ToString(), "ObjectionId"), "PropertyMaster").Single()
        Assert.Equal({ids(1).ToString(), "B83/2", "Ram Lal B83/2", "02-06-2021", "12-06-2021", "11:30", "01-04-2021"},
                     {"ObjectionId", "NewPropertyNumber", "OwnerName", "ApplicationDate", "HearingDate", "HearingTime", "NoticeDate"}.Select(Function(c) r.Cells(c).Value))
        Assert.Equal(2, Rows(Report(Of frmSecondObjectionNotice)(main, 9, "B83"), "PropertyMaster").Length)
    End Sub

    <Fact>
    Public Sub YadiBackPageByWardShowsTheHearingFiguresOfObjectedProperties()
        Dim main = TestData.MainForm()
        Dim a = TestData.AddProperty(main, "B84", "B84/1", floors:={(2, 83, 12D, 0D)})
        TestData.AddProperty(main, "B84", "B84/2", floors:={(2, 83, 12D, 0D)})
        Report(Of frmAssessmentNakal)(main, 10, "B84")
        OnProperty(main, a, Function(l) l.Button2, Sub(d)
                                                       Dim o = DirectCast(d, Form1)
                                                       o.txtApplicationDate.Text = "01-05-2021" : o.txtApplicationBy.Text = "Owner" : o.txtContactNo.Text = "9000000000"
                                                       o.cmbObjectionReason.SelectedIndex = 0 : o.txtRemark.Text = "-"
                                                       o.txtHearingDate.Text = "10-05-2021" : o.txtHearingTime.Text = "10:00"
                                                       Ui.Run(Sub() o.btnAddObjection.PerformClick())
                                                   End Sub)
        Dim reg = Rows(Report(Of frmBackPage)(main, 7, "B84"), "PropertyMaster")
        Assert.Equal({"B84/1", "B84/2"}, reg.Select(Function(r) r.Cells("NewPropertyNumber").Value))
        ' The objected property shows its stored taxes (see the AssessmentNakal test) under hearing.
        Assert.Equal("Hearing", reg(0).Cells("HearingText").Value)
        Assert.Equal({1242D, 286D, 50D, 31D, 19D, 12D, 30D, 428D}, Figures(reg(0), "ObjTaxableValue", "ObjNetTax", "ObjEduCess", "ObjVEduCess", "ObjFireTax", "ObjTreeTax", "ObjGhanKachra", "ObjGrossTax"))
        Assert.Equal({" ", " ", " "}, {reg(1).Cells("HearingText").Value, reg(1).Cells("ObjGrossTax").Value, reg(0).Cells("AppealGrossTax").Value})
    End Sub
End Class

''' <summary>Property Manager's actions on a listed property (tax on rent, rebate, objections, thakbaki, revaluation) through frmMain's menus and the forms' buttons.</summary>
<Collection("Database")>
Public Class PropertyActionTests
    Implements IDisposable

    ''' <summary>
    ''' Closes every form after each fact so later tests start with no windows open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub TaxOnRentAndTotalTaxRebateSwitchTheirFlagsAndLogIt()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "907", "907/1")
        Dim f = TestData.ListProperty(main, id)
        ' The flags are read again on each call, as integers in the order TaxOnRent,
        ' TotalTaxRebate.
        Dim flags = Function() TestData.Rows("SELECT TaxOnRent, TotalTaxRebate FROM Property_Master WHERE PropertyID = " & id)(0).ItemArray.Select(Function(v) CInt(v)).ToArray()
        ' When no flag is set, the switch is applied without a question.
        Ui.Run(Sub() f.btnTaxonRent.PerformClick())
        Assert.Equal({1, 0}, flags())
        Ui.Run(Sub() f.btnTaxRebate.PerformClick())
        Assert.Equal({1, 1}, flags())
        ' Answering No to removing the rebate leaves both flags as they were and shows "Rebate
        ' already applied".
        Ui.Run(Sub() f.btnTaxRebate.PerformClick(), answer:="No")
        Assert.Equal({"Rebate already on property. Do you want to remove rebate?", "Rebate already applied"}, Ui.Messages)
        Assert.Equal({1, 1}, flags())
        ' The second Tax on Rent click asks whether to remove the flag, and the default answer
        ' removes it.
        Ui.Run(Sub() f.btnTaxonRent.PerformClick())
        Assert.Equal({"Tax on rent is already applied. Do you want to remove it?", "Tax on rent removed Successfully"}, Ui.Messages)
        Ui.Run(Sub() f.btnTaxRebate.PerformClick())
        Assert.Equal({0, 0}, flags())
        ' The log holds four actions in order. The declined rebate removal logs nothing.
        Assert.Equal({"TaxOnRent", "TotalRebateApplied", "TaxOnRent", "TotalRebateRemoved"}, TestData.Rows("SELECT Action FROM PropertyAction WHERE UserId = 1 AND PropertyId = " & id).Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub ObjectionsThakbakiAndRebateAreSavedForTheSelectedProperty()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "908", "908/1", owner:="Objecting Owner")
        Dim f = TestData.ListProperty(main, id)
        Ui.Run(Sub() f.Button2.PerformClick(), onDialog:=Sub(d)
            Dim o = DirectCast(d, Form1)
            o.txtApplicationDate.Text = "01-05-2021"
            o.txtApplicationBy.Text = "Objecting Owner"
            ' The third reason in the list is stored as its text.
            o.cmbObjectionReason.SelectedIndex = 2
            o.btnAddObjection.PerformClick()
        End Sub)
        Dim objection = TestData.Rows("SELECT * FROM Objection WHERE PropertyID = " & id)
        Assert.Equal({"01-05-2021", "Objecting Owner", "क्षेत्रफळ दुरुस्तीसाठी अर्ज."}, {objection(0)("ApplicationDate"), objection(0)("ApplicationBy"), objection(0)("ObjectionReason")})

        ' The first pass adds the second objection. The second pass opens the same objection in
        ' edit mode with OUT-1 and overwrites it, so the table keeps one row.
        For Each outward In {"OUT-1", "OUT-2"}
            Ui.Run(Sub() f.Button5.PerformClick(), onDialog:=Sub(d)
            Dim s = DirectCast(d, frmAddSecondObjection)
            If outward = "OUT-2" Then Assert.Equal({"Edit Objection Details", "Objecting Owner", "OUT-1"}, {s.Text, s.txtApplicationBy.Text, s.txtOutWardNo.Text})
            s.txtOutWardNo.Text = outward
            s.btnAddObjection.PerformClick()
        End Sub)
        Next
        ' Only the message from the second pass, the update, is seen here.
        Assert.Equal({"Objection Updated Successfully"}, Ui.Messages)
        Assert.Equal({"OUT-2"}, TestData.Rows("SELECT OutwardNo FROM SecondObjection WHERE PropertyID = " & id).Cast(Of DataRow).Select(Function(r) r(0)))

        Ui.Run(Sub() f.Button3.PerformClick(), onDialog:=Sub(d)
            Dim t = DirectCast(d, frmAddThakbaki)
            ' The Thakbaki dialog opens with the property number, owner and bill session already
            ' filled in.
            Assert.Equal({"908/1", "Objecting Owner", "2021-2022"}, {t.txtPropertyNo.Text, t.txtOwnerName.Text, t.cmbBillSession.SelectedItem})
            t.txtPropertyTax.Text = "300"
            t.txtEduCess.Text = "20"
            ' Focus moves through another box and onto Save before the click, as it would for a
            ' user.
            t.txtFireTax.Focus()
            t.btnSave.Focus()
            t.btnSave.PerformClick()
        End Sub)
        Dim thakbaki = TestData.Rows("SELECT * FROM Thakbaki WHERE PropertyID = " & id)
        ' The amounts are compared as whole-number strings. The grand total is 300 + 20 = 320.
        Assert.Equal({"2021-2022", "300", "20", "320"}, {thakbaki(0)("BillPeriod"), CDec(thakbaki(0)("PropertyTax")).ToString("0"), CDec(thakbaki(0)("EducationCess")).ToString("0"), CDec(thakbaki(0)("GrandTotal")).ToString("0")})

        Ui.Run(Sub() f.Button4.PerformClick(), onDialog:=Sub(d)
            Dim r = DirectCast(d, frmRebate)
            ' The property starts with no rebate, so the box shows "0" before 50 and 100 are
            ' entered.
            Assert.Equal("0", r.txtRebPropertyTax.Text)
            r.txtRebPropertyTax.Text = "50"
            r.txtRebSwachhtaTax.Text = "100"
            r.Button1.PerformClick()
            r.Close()
        End Sub)
        Assert.Equal({"Rebate updated successfully"}, Ui.Messages)
        ' The service tax rebate was not entered and stays 0.
        Assert.Equal({50, 0, 100}, TestData.Rows("SELECT RebPropertyTax, RebServiceTax, RebSwachtaTax FROM Property_Master WHERE PropertyID = " & id)(0).ItemArray.Select(Function(v) CInt(v)))
    End Sub

    <Fact>
    Public Sub RevaluationRecordsAChangeWithItsRemark()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "909", "909/1", owner:="Old Owner")
        ' A second property in the same ward makes the ward-and-number search prove that it
        ' filters down to one row.
        TestData.AddProperty(main, "909", "909/2")
        Ui.Run(Sub() main.RevaluationToolStripMenuItem.PerformClick())
        Dim f = Ui.OpenForm(Of frmRevaluation)()
        f.txtWardNo.Text = "909" : f.txtPropNo.Text = "909/1"
        Ui.Run(Sub() f.Button1.PerformClick())
        ' The grid's blank new-row line is skipped. Column 0 holds the property id.
        Assert.Equal({id}, f.dgvPropertyList.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells(0).Value)))
        TestData.SelectRow(f.dgvPropertyList, id)
        ' Picks a change type and clicks Button2 to load that field's current value into
        ' txtOldValue.
        Dim oldValue = Function(change As String)
                           f.cmbRevaluation.SelectedItem = change
                           Ui.Run(Sub() f.Button2.PerformClick())
                           Return f.txtOldValue.Text
                       End Function
        ' These are the area, address and owner that AddProperty stored for this property.
        Assert.Equal({"600", "Main Road, ward 909", "Old Owner"}, {oldValue("Area Change"), oldValue("Address Change"), oldValue("Owner Name Change")})
        f.txtNewValue.Text = "New Owner"
        ' Saving without a remark is refused, and nothing is logged until a remark is given.
        Ui.Run(Sub() f.Button3.PerformClick())
        Assert.Equal({"Add remark / order no."}, Ui.Messages)
        f.txtRemark.Text = "Order 12/2021"
        Ui.Run(Sub() f.Button3.PerformClick())
        Assert.Equal({"Changes done. Approval pending."}, Ui.Messages)
        Dim action = TestData.Rows("SELECT * FROM PropertyAction WHERE PropertyId = " & id & " AND Action = 'Owner Name Change'")
        ' The change is logged under the admin user with its old value, new value and remark.
        Assert.Equal({"admin", "Old Owner", "New Owner", "Order 12/2021"}, {action(0)("Username"), action(0)("OldVersion"), action(0)("Newchange"), action(0)("Remark")})
    End Sub

    <Fact>
    Public Sub RevaluationPartitionAndConstChangeOpenThePropertyAndSave()
        Dim main = TestData.MainForm()
        ' Each tuple starts with the floor number and usage type and ends with the rent.
        Dim id = TestData.AddProperty(main, "910", "910/1", floors:={(2, 83, 500D, 0D), (3, 83, 300D, 0D)})
        Ui.Run(Sub() main.RevaluationToolStripMenuItem.PerformClick())
        Dim f = Ui.OpenForm(Of frmRevaluation)()
        ' This time the search uses the property id alone.
        f.txtPropertyId.Text = id.ToString()
        Ui.Run(Sub() f.Button1.PerformClick())
        TestData.SelectRow(f.dgvPropertyList, id)
        f.cmbRevaluation.SelectedItem = "Partition"
        ' Partition opens the property form filled in with the property number and both floors.
        ' Renaming it and dropping floor 2 saves a new property that holds only floor 3.
        Ui.Run(Sub() f.Button2.PerformClick(), onDialog:=Sub(d)
            Dim p = DirectCast(d, chkNewAssessment)
            Assert.Equal({"Partition", "910/1", "2"}, {p.Text, p.txtNewPropertyNo.Text, p.lvFloors.Items.Count.ToString()})
            p.txtNewPropertyNo.Text = "910/1A"
            p.lvFloors.Items.RemoveAt(0)
            p.btnSave.PerformClick()
            p.Close()
        End Sub)
        Dim part = CInt(DB.ReturnScaler("SELECT PropertyID FROM Property_Master WHERE NewPropertyNumber = '910/1A'"))
        Assert.Equal({3}, TestData.Rows("SELECT FloorNumber FROM Property_Floor WHERE PropertyID = " & part).Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        ' The Partition action is logged against the new property's id.
        Assert.True(DB.RecordExists("SELECT * FROM PropertyAction WHERE PropertyId = " & part & " AND Action = 'Partition'"))

        ' Double-clicking a floor loads it into the editor, and Add Floor writes the new usage
        ' back to that floor. Saving sets UsageChange, and floor 2 keeps usage 83.
        f.cmbRevaluation.SelectedItem = "Const Change & Usage Change"
        Ui.Run(Sub() f.Button2.PerformClick(), onDialog:=Sub(d)
            Dim c = DirectCast(d, chkNewAssessment)
            c.chkChangeUsage.Checked = True
            c.lvFloors.Items(1).Selected = True
            TestData.DoubleClick(c.lvFloors)
            c.cmbFloorUsage.SelectedValue = 84
            c.btnAddFloor.PerformClick()
            c.btnSave.PerformClick()
            c.Close()
        End Sub)
        Assert.Equal(1, CInt(DB.ReturnScaler("SELECT UsageChange FROM Property_Master WHERE PropertyID = " & id)))
        Assert.Equal({83, 84}, TestData.Rows("SELECT UsageType FROM Property_Floor WHERE PropertyID = " & id & " ORDER BY FloorNumber").Cast(Of DataRow).Select(Function(r) CInt(r(0))))
    End Sub
End Class

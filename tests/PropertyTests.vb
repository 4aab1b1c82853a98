''' <summary>Property Manager's add, list, edit, delete and floor screens through frmMain's menus and the forms' buttons.</summary>
<Collection("Database")>
Public Class PropertyTests
    Implements IDisposable

    ''' <summary>
    ''' Closes every form after each fact so later tests start with no windows open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub AddNewPropertySavesPropertyAndFloors()
        Dim main = TestData.MainForm()
        ' The second floor carries a rent, and after the ORDER BY it is floors(1).
        Dim id = TestData.AddProperty(main, "901", "901/1", floors:={(2, 83, 500D, 0D), (3, 84, 250D, 1200D)})
        Dim pm = TestData.Rows("SELECT * FROM Property_Master WHERE PropertyID = " & id)
        Assert.Equal("Test Owner", pm(0)("OwnerName"))
        ' The construction year is stored as the text "2001".
        Assert.Equal("2001", pm(0)("BuildingPermissionDate"))
        Dim floors = TestData.Rows("SELECT * FROM Property_Floor WHERE PropertyID = " & id & " ORDER BY FloorNumber")
        Assert.Equal({2, 3}, floors.Cast(Of DataRow).Select(Function(r) CInt(r("FloorNumber"))))
        Assert.Equal({83, 84}, floors.Cast(Of DataRow).Select(Function(r) CInt(r("UsageType"))))
        Assert.Equal(1200D, CDec(floors(1)("RentAmount")))
        Assert.Equal(1, floors(1)("OccupantTypes"))
    End Sub

    <Fact>
    Public Sub AddNewPropertyEditsAListedFloorAndRefusesBlankRequiredFields()
        Dim main = TestData.MainForm()
        Ui.Run(Sub() main.PropertyToolStripMenuItem.PerformClick())
        Dim f = Ui.OpenForm(Of chkNewAssessment)()
        f.txtConstructionYear.Text = "2001"
        f.txtRentAmount.Text = "0"
        ' With only the year and rent filled in, Add Floor is refused and the list stays empty.
        Ui.Run(Sub() f.btnAddFloor.PerformClick())
        Assert.Equal({"Fill all the floor information"}, Ui.Messages)
        Assert.Empty(f.lvFloors.Items)

        f.cmbFloorNo.SelectedValue = 3
        f.cmbFloorUsage.SelectedIndex = f.cmbFloorUsage.FindStringExact("Church")
        f.txtOuterArea.Text = "40"
        f.btnAddFloor.PerformClick()
        f.lvFloors.Items(0).Selected = True
        ' Double-clicking the listed floor loads it back into the editor boxes.
        TestData.DoubleClick(f.lvFloors)
        Assert.Equal({"3", "Church", "40"}, {CStr(f.cmbFloorNo.SelectedValue), f.cmbFloorUsage.Text, f.txtOuterArea.Text})
        f.txtOuterArea.Text = "45"
        ' In edit mode, Add Floor replaces the same item, so a single floor with area 45 remains
        ' and the button reads "Add Floor" again.
        f.btnAddFloor.PerformClick()
        Assert.Equal({"Add Floor", "45"}, {f.btnAddFloor.Text, f.lvFloors.Items.Cast(Of FloorListViewItem).Single().OuterArea.ToString()})

        f.txtNewWardNo.Text = "902" : f.txtOldPropertyNo.Text = "O-902/1" : f.txtNewPropertyNo.Text = "902/1"
        ' The owner name is left blank, so the save is refused and no row is written for ward 902.
        f.txtOldTaxableValue.Text = "1000" : f.txtOldPropertyTax.Text = "100" : f.txtOwnerName.Text = ""
        Ui.Run(Sub() f.btnSave.PerformClick())
        Assert.Equal({"Fill all the property information"}, Ui.Messages)
        Assert.False(DB.RecordExists("SELECT * FROM Property_Master WHERE NewWardNo = '902'"))
    End Sub

    <Fact>
    Public Sub ListPropertySearchesByEachBox()
        Dim main = TestData.MainForm()
        Dim a = TestData.AddProperty(main, "903", "903/1", oldPropertyNo:="O-903-A")
        Dim b = TestData.AddProperty(main, "903", "903/2")
        Dim f = TestData.ListProperty(main, a)
        ' All four boxes are set on every call, so no filter from an earlier search carries over.
        ' The ward goes into txtOwnerName.
        Dim search = Function(propertyNo As String, ward As String, taxOnRent As String, oldNo As String)
                         f.txtPropertyNo.Text = propertyNo : f.txtOwnerName.Text = ward : f.txtTaxonRent.Text = taxOnRent : f.txtOldPropertyNo.Text = oldNo
                         Ui.Run(Sub() f.btnSearch.PerformClick())
                         Return f.dgvPropertyList.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CInt(r.Cells(0).Value)).ToArray()
                     End Function
        Assert.Equal({a, b}, search("", "903", "", ""))
        Assert.Equal({b}, search("903/2", "", "", ""))
        Assert.Equal({a}, search("", "", "", "O-903-A"))
        ' New properties have TaxOnRent 0, so "0" matches both properties and "1" matches neither.
        Assert.Equal({a, b}, search("", "903", "0", ""))
        Assert.Empty(search("", "903", "1", ""))
    End Sub

    <Fact>
    Public Sub EditLoadsThePropertyWithItsFloorsAndSavesChanges()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "904", "904/1", floors:={(2, 83, 500D, 0D), (3, 84, 250D, 1200D)})
        ' Optional columns that hold no value (NULL) load as empty boxes.
        DB.ExecDB("Update Property_Master Set Latitude = NULL, ShopName = NULL Where PropertyID = " & id)
        Dim f = TestData.ListProperty(main, id)
        Dim loaded As String() = Nothing
        ' The Edit dialog loads the property and its two floors. The second listed floor's rent is
        ' then changed through the same double-click edit.
        Ui.Run(Sub() f.btnEdit.PerformClick(), onDialog:=Sub(d)
            Dim e = DirectCast(d, chkNewAssessment)
            loaded = {e.Text, e.txtNewPropertyNo.Text, e.txtOwnerName.Text, e.txtConstYear.Text, e.lvFloors.Items.Count.ToString()}
            e.txtOwnerName.Text = "New Owner"
            e.lvFloors.Items(1).Selected = True
            TestData.DoubleClick(e.lvFloors)
            e.txtRentAmount.Text = "1500"
            e.btnAddFloor.PerformClick()
            e.btnSave.PerformClick()
            e.Close()
        End Sub)
        Assert.Equal({"Edit Property Details", "904/1", "Test Owner", "2001", "2"}, loaded)
        Assert.Equal({"All the property and floor information saved successfully"}, Ui.Messages)
        Assert.Equal("New Owner", TestData.Rows("SELECT OwnerName FROM Property_Master WHERE PropertyID = " & id)(0)(0))
        ' Floor 2 keeps rent 0, and floor 3 goes from 1200 to 1500.
        Assert.Equal({0D, 1500D}, TestData.Rows("SELECT RentAmount FROM Property_Floor WHERE PropertyID = " & id & " ORDER BY FloorNumber").Cast(Of DataRow).Select(Function(r) CDec(r(0))))
        Assert.True(DB.RecordExists("SELECT * FROM PropertyAction WHERE PropertyId = " & id & " AND Action = 'Update' AND Username = 'admin'"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePropertyAndItsFloorsAndLogsIt()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "905", "905/1")
        Dim f = TestData.ListProperty(main, id)
        ' With the default answer to the confirmation, the property and its floors are removed,
        ' and the delete is logged under UserId 1.
        Ui.Run(Sub() f.btndel.PerformClick())
        Assert.Equal({"Delete a property?", "Property Deleted Successfully"}, Ui.Messages)
        Assert.False(DB.RecordExists("SELECT * FROM Property_Master WHERE PropertyID = " & id))
        Assert.False(DB.RecordExists("SELECT * FROM Property_Floor WHERE PropertyID = " & id))
        Assert.True(DB.RecordExists("SELECT * FROM PropertyAction WHERE PropertyId = " & id & " AND Action = 'PropertyDelete' AND UserId = 1"))
    End Sub

    <Fact>
    Public Sub AddFloorAndDeleteFloor()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "906", "906/1")
        Dim f = TestData.ListProperty(main, id)
        ' Button1 opens the Add Floor dialog for the listed property.
        Ui.Run(Sub() f.Button1.PerformClick(), onDialog:=Sub(d)
            Dim a = DirectCast(d, frmAddFloor)
            a.cmbFloorNo.SelectedValue = 4
            a.cmbFloorUsage.SelectedValue = 84
            a.cmbFloorOccupantType.SelectedValue = 1
            a.txtConstructionYear.Text = "2010"
            a.txtRentAmount.Text = "900"
            a.txtOuterArea.Text = "120.5"
            ' The second Wadhiv item is stored as the text "Wadhiv".
            a.cmbWadhiv.SelectedIndex = 1
            a.btnAddFloor.PerformClick()
        End Sub)
        Dim added = TestData.Rows("SELECT * FROM Property_Floor WHERE PropertyID = " & id & " AND FloorNumber = 4")
        ' Each column is read as a decimal so that one array can compare them all.
        Assert.Equal({84D, 1D, 2010D, 900D, 120.5D}, {"UsageType", "OccupantTypes", "ConstructionYear", "RentAmount", "OuterArea"}.Select(Function(c) CDec(added(0)(c))))
        Assert.Equal("Wadhiv", added(0)("Wadhiv"))

        Dim floorId = CInt(added(0)("FloorID"))
        ' btnEditFloor opens the floor list, where the new floor's row is found by FloorID and
        ' deleted.
        Ui.Run(Sub() f.btnEditFloor.PerformClick(), onDialog:=Sub(d)
            Dim l = DirectCast(d, frmListFloor)
            TestData.SelectRow(l.dgvPropertyList, floorId)
            l.btndel.PerformClick()
            l.Close()
        End Sub)
        Assert.Equal({"Delete a Floor?", "Floor Deleted Successfully"}, Ui.Messages)
        ' Only the one floor that AddProperty created, number 2, remains.
        Assert.Equal({2}, TestData.Rows("SELECT FloorNumber FROM Property_Floor WHERE PropertyID = " & id).Cast(Of DataRow).Select(Function(r) CInt(r(0))))
    End Sub
End Class

''' <summary>Property Manager jobs (JOBS.md 5 to 11 and 13) through frmMain's menus and the forms' buttons.</summary>
<Collection("Database")>
Public Class PropertyTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub AddNewPropertySavesPropertyAndFloors()
        Dim main = TestData.MainForm()
        Dim id = TestData.AddProperty(main, "901", "901/1", floors:={(2, 83, 500D, 0D), (3, 84, 250D, 1200D)})
        Dim pm = DB.ReturnDataTable("SELECT * FROM Property_Master WHERE PropertyID = " & id)
        Assert.Equal("Test Owner", pm.Rows(0)("OwnerName"))
        Assert.Equal("2001", pm.Rows(0)("BuildingPermissionDate"))
        Dim floors = DB.ReturnDataTable("SELECT * FROM Property_Floor WHERE PropertyID = " & id & " ORDER BY FloorNumber")
        Assert.Equal({2, 3}, floors.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("FloorNumber"))))
        Assert.Equal({83, 84}, floors.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("UsageType"))))
        Assert.Equal(1200D, CDec(floors.Rows(1)("RentAmount")))
        Assert.Equal(1, floors.Rows(1)("OccupantTypes"))
    End Sub

    <Fact>
    Public Sub AddNewPropertyRefusesBlankRequiredFields()
        Dim main = TestData.MainForm()
        Ui.Run(Sub() main.PropertyToolStripMenuItem.PerformClick())
        Dim f = Ui.OpenForm(Of chkNewAssessment)()
        f.txtConstructionYear.Text = "2001"
        f.txtRentAmount.Text = "0"
        Ui.Run(Sub() f.btnAddFloor.PerformClick())
        Assert.Equal({"Fill all the floor information"}, Ui.Messages)
        Assert.Empty(f.lvFloors.Items)
        f.txtNewWardNo.Text = "902" : f.txtOldPropertyNo.Text = "O-902/1" : f.txtNewPropertyNo.Text = "902/1"
        f.txtOldTaxableValue.Text = "1000" : f.txtOldPropertyTax.Text = "100" : f.txtOwnerName.Text = ""
        Ui.Run(Sub() f.btnSave.PerformClick())
        Assert.Equal({"Fill all the property information"}, Ui.Messages)
        Assert.False(DB.RecordExists("SELECT * FROM Property_Master WHERE NewWardNo = '902'"))
    End Sub
End Class

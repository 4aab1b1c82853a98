''' <summary>
''' First and Second Objection List and Add RV after objection, through frmMain's menus, on objections
''' entered from List Property's buttons.
''' </summary>
<Collection("Database")>
Public Class ObjectionTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each fact, so every test gets its own main form.
    ''' </summary>
    Private ReadOnly main As frmMain = TestData.MainForm()

    ''' <summary>
    ''' xUnit calls this after each fact, so no form stays open into the next test of the Database
    ''' collection.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    ''' <summary>Clicks button and hands the dialog it shows to fill, which clicks the dialog's own button.</summary>
    Private Shared Sub Dialog(Of T As Form)(ByVal button As Button, ByVal fill As Action(Of T))
        ' The dialog that the click shows is cast to T, so fill gets typed access to its boxes.
        Ui.Run(Sub() button.PerformClick(), onDialog:=Sub(d) fill(CType(d, T)))
    End Sub

    ''' <summary>Makes the row of the property's objection the current row of an objection list.</summary>
    Private Shared Sub SelectProperty(ByVal grid As DataGridView, ByVal propertyId As Integer)
        ' First throws if no row has that PropertyID. The Edit, Delete and RV buttons are then
        ' clicked with this row current.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToInt32(r.Cells("PropertyID").Value) = propertyId).Cells(1)
    End Sub

    ''' <summary>A new property with a first objection (Form1) and a second objection, both added from List Property.</summary>
    Private Function PropertyWithObjections(ByVal ward As String, ByVal propertyNo As String) As Integer
        Dim id As Integer = TestData.AddProperty(main, ward, propertyNo)
        Dim list As frmListProperty = TestData.ListProperty(main, id)
        ' Button2 adds the first objection. The "By " prefix lets the edit test check that the
        ' saved text is loaded back.
        Dialog(Of Form1)(list.Button2, Sub(f)
            f.txtApplicationBy.Text = "By " & propertyNo
            f.btnAddObjection.PerformClick()
        End Sub)
        ' Button5 adds the second objection and sets only the outward number. The Application By
        ' box keeps whatever the dialog fills in.
        Dialog(Of frmAddSecondObjection)(list.Button5, Sub(f)
            f.txtOutWardNo.Text = "OW " & propertyNo
            f.btnAddObjection.PerformClick()
        End Sub)
        list.Close()
        Return id
    End Function

    ''' <summary>Opens a list from its menu item and searches it by ward and property number.</summary>
    Private Function Search(Of T As Form)(ByVal item As ToolStripMenuItem, ByVal ward As String, ByVal propertyNo As String) As T
        ' The generic form type has no named fields, so the boxes are found by name through the
        ' whole control tree. The ward goes into the box named txtOwnerName.
        Ui.Run(Sub() item.PerformClick())
        Dim list As Form = Ui.OpenForm(Of T)()
        Assert.Same(main, list.MdiParent)
        list.Controls.Find("txtOwnerName", True)(0).Text = ward
        list.Controls.Find("txtPropertyNo", True)(0).Text = propertyNo
        Ui.Run(Sub() CType(list.Controls.Find("btnSearch", True)(0), Button).PerformClick())
        ' A search that works shows no message box.
        Assert.Empty(Ui.Messages)
        Return list
    End Function

    ''' <summary>
    ''' The ids are read from the bound DataTable, so their order is the order of the table's rows.
    ''' </summary>
    Private Shared Function PropertyIds(ByVal grid As DataGridView) As IEnumerable(Of Integer)
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("PropertyID")))
    End Function

    ''' <summary>
    ''' Takes the first column of each result row, so the result can be compared with a plain array.
    ''' </summary>
    Private Shared Function Column(ByVal sql As String) As IEnumerable(Of Object)
        Return TestData.Rows(sql).Cast(Of DataRow)().Select(Function(r) r(0))
    End Function

    <Fact>
    Public Sub FirstObjectionListSearchesEditsAndDeletes()
        ' This property has no objection, so it must not appear in the ward's list, which holds
        ' only other and id, in that order.
        TestData.AddProperty(main, "171", "171/0")
        Dim other As Integer = PropertyWithObjections("171", "171/1")
        Dim id As Integer = PropertyWithObjections("171", "171/2")
        Dim list As frmListObjection = Search(Of frmListObjection)(main.FirstObjectionListToolStripMenuItem, "171", "")
        Assert.Equal({other, id}, PropertyIds(list.dgvPropertyList))
        ' Adding the property number narrows the list to the one property.
        list.txtPropertyNo.Text = "171/2"
        Ui.Run(Sub() list.btnSearch.PerformClick())
        Assert.Equal({id}, PropertyIds(list.dgvPropertyList))

        SelectProperty(list.dgvPropertyList, id)
        Dim shown As String = Nothing
        ' shown records what the Edit dialog loaded, and the new text is then saved over it.
        Dialog(Of Form1)(list.btnEdit, Sub(f)
            shown = f.txtApplicationBy.Text
            f.txtApplicationBy.Text = "Heard 171/2"
            f.btnAddObjection.PerformClick()
        End Sub)
        Assert.Equal("By 171/2", shown)
        Assert.Equal({"Objection Updated Successfully"}, Ui.Messages)
        Assert.Equal({"Heard 171/2"}, Column("SELECT ApplicationBy FROM Objection WHERE PropertyID = " & id))

        ' With the default answer to the confirmation, only the selected objection is deleted. The
        ' other property's row must remain.
        Ui.Run(Sub() list.btndel.PerformClick())
        Assert.Equal({"Delete a Objection?", "Objection Deleted Successfully"}, Ui.Messages)
        Assert.Empty(Column("SELECT * FROM Objection WHERE PropertyID = " & id))
        Assert.NotEmpty(Column("SELECT * FROM Objection WHERE PropertyID = " & other))
    End Sub

    <Fact>
    Public Sub SecondObjectionListSearchesEditsAddsRVAndDeletes()
        ' A property with no objection first, so that no second objection's id is its property's id.
        TestData.AddProperty(main, "181", "181/0")
        Dim other As Integer = PropertyWithObjections("181", "181/1")
        Dim id As Integer = PropertyWithObjections("181", "181/2")
        ' The property number is given at the start, so the list holds a single row.
        Dim list As frmListSecondObjection = Search(Of frmListSecondObjection)(main.SecondObjectionListToolStripMenuItem, "181", "181/2")
        Assert.Equal({id}, PropertyIds(list.dgvPropertyList))

        SelectProperty(list.dgvPropertyList, id)
        Dim shown As String = Nothing
        Dialog(Of frmAddSecondObjection)(list.btnEdit, Sub(f)
            shown = f.txtApplicationBy.Text & "|" & f.txtOutWardNo.Text
            f.txtOutWardNo.Text = "OW 2"
            f.btnAddObjection.PerformClick()
        End Sub)
        ' The second objection was saved without an applicant, and its Edit dialog shows the owner
        ' name, Test Owner.
        Assert.Equal("Test Owner|OW 181/2", shown)
        Assert.Equal({"OW 2"}, Column("SELECT OutwardNo FROM SecondObjection WHERE PropertyID = " & id))

        ' RV after objection is also reached from the second list and is stored in afterobjection
        ' by PropertyId.
        Dialog(Of frmAddRVafterObjection)(list.btnafterobjRV, Sub(f)
            f.txtRateableValue.Text = "1500"
            f.btnSave.PerformClick()
        End Sub)
        Assert.Equal({1500D}, Column("SELECT RateableValue FROM afterobjection WHERE PropertyId = " & id))

        Ui.Run(Sub() list.btndel.PerformClick())
        Assert.Equal({"Delete a Objection?", "Objection Deleted Successfully"}, Ui.Messages)
        Assert.Empty(Column("SELECT * FROM SecondObjection WHERE PropertyID = " & id))
        Assert.NotEmpty(Column("SELECT * FROM SecondObjection WHERE PropertyID = " & other))
    End Sub

    <Fact>
    Public Sub RVAfterObjectionIsSavedShownUpdatedAndBilled()
        TestData.AddProperty(main, "11", "11/0")
        Dim id As Integer = PropertyWithObjections("11", "11/1")
        Dim list As frmListObjection = Search(Of frmListObjection)(main.FirstObjectionListToolStripMenuItem, "11", "11/1")
        SelectProperty(list.dgvPropertyList, id)
        ' The same nine boxes, in a fixed order, are used both to enter the values and to read
        ' them back.
        Dim boxes = Function(f As frmAddRVafterObjection) {f.txtRateableValue, f.txtPropertyTax, f.txtEducationCess, f.txtVEducationCess, f.txtServiceTax, f.txtFireTax, f.txtTreeTax, f.txtSwachtaTax, f.txtGrossTax}
        Dialog(Of frmAddRVafterObjection)(list.btnafterobjRV, Sub(f)
            ' The gross value is the sum of the seven taxes: 200+10+5+20+4+3+2 = 244.
            Dim values = {"1900", "200", "10", "5", "20", "4", "3", "2", "244"}
            For i As Integer = 0 To 8
                boxes(f)(i).Text = values(i)
            Next
            f.btnSave.PerformClick()
        End Sub)
        Assert.Equal({"RV details saved successfully"}, Ui.Messages)

        Dim shown As String() = Nothing
        ' On reopening, the saved figures are shown with two decimals. Saving 2000 updates the one
        ' row in place and adds no second row.
        Dialog(Of frmAddRVafterObjection)(list.btnafterobjRV, Sub(f)
            shown = boxes(f).Select(Function(b) b.Text).ToArray()
            f.txtRateableValue.Text = "2000"
            f.btnSave.PerformClick()
        End Sub)
        Assert.Equal({"1900.00", "200.00", "10.00", "5.00", "20.00", "4.00", "3.00", "2.00", "244.00"}, shown)
        Assert.Equal({2000D}, Column("SELECT RateableValue FROM afterobjection WHERE PropertyId = " & id))

        ' Generate Bill takes the after-hearing figures in place of the property's Final* ones.
        TestData.GenerateBills(Of BillGeneration)(main.GenerateTaxToolStripMenuItem, "11", "2021-2022")
        Dim bill As DataRow = TestData.Rows("SELECT * FROM BillData WHERE PropertyId = " & id)(0)
        ' The bill takes 2000 as FinalTaxableValue, together with each tax as it was saved after
        ' the hearing.
        Assert.Equal({2000D, 200D, 10D, 5D, 20D, 4D, 3D, 2D}, {"FinalTaxableValue", "PropertyTax", "EducationCess", "VEducationCess", "ServiceTax", "FireTax", "TreeTax", "SwachtaTax"}.Select(Function(c) CDec(bill(c))))
    End Sub
End Class

''' <summary>Enters test data through the program's own forms, as a user would.</summary>
Public Class TestData

    ''' <summary>
    ''' Adds a property through frmMain's "Add New Property" (chkNewAssessment): the property details,
    ''' one floor for each (floor value, usage value, outer area, rent) given, then Save. Returns the new
    ''' PropertyID. Floor values are those of cmbFloorNo (B=1, G=2, 1=3 ...), usage values those of
    ''' cmbFloorUsage (Residential=83, Shop=84 ...).
    ''' </summary>
    Public Shared Function AddProperty(ByVal main As frmMain, ByVal ward As String, ByVal propertyNo As String,
                                       Optional ByVal owner As String = "Test Owner",
                                       Optional ByVal oldPropertyNo As String = Nothing,
                                       Optional ByVal floors As (Floor As Integer, Usage As Integer, Area As Decimal, Rent As Decimal)() = Nothing) As Integer
        If floors Is Nothing Then floors = {(2, 83, 500D, 0D)}
        Ui.Run(Sub() main.PropertyToolStripMenuItem.PerformClick())
        Dim f As chkNewAssessment = Ui.OpenForm(Of chkNewAssessment)()
        Try
            f.txtFormNo.Text = propertyNo
            f.txtNewWardNo.Text = ward
            f.txtNewPropertyNo.Text = propertyNo
            f.txtOldPropertyNo.Text = If(oldPropertyNo, "O-" & propertyNo)
            f.txtOldTaxableValue.Text = "1000"
            f.txtOldPropertyTax.Text = "100"
            f.txtOldCarpetArea.Text = "500"
            f.txtConstPlot.Text = "600"
            f.txtOpenLandArea.Text = "100"
            f.cmbPropertyType.SelectedItem = "Residential"
            f.txtOwnerName.Text = owner
            f.txtAddress.Text = "Main Road, ward " & ward
            f.txtToilets.Text = "1"
            f.txtConstYear.Text = "2001"
            For Each fl In floors
                f.cmbFloorNo.SelectedValue = fl.Floor
                f.cmbFloorUsage.SelectedValue = fl.Usage
                f.txtConstructionYear.Text = "2001"
                f.cmbConstructionType.SelectedIndex = 0
                f.cmbFloorOccupantType.SelectedIndex = If(fl.Rent > 0, 1, 0)
                f.txtOuterArea.Text = fl.Area.ToString()
                f.txtRentAmount.Text = fl.Rent.ToString()
                f.cmbWadhiv.SelectedIndex = 0
                Ui.Run(Sub() f.btnAddFloor.PerformClick())
            Next
            Ui.Run(Sub() f.btnSave.PerformClick())
            If Not Ui.Messages.SequenceEqual({"All the property and floor information saved successfully"}) Then Throw New Exception("Save: " & String.Join(" | ", Ui.Messages))
        Finally
            f.Close()
        End Try
        Return CInt(DB.ReturnScaler("SELECT MAX(PropertyID) FROM Property_Master WHERE NewWardNo = '" & ward & "' AND NewPropertyNumber = '" & propertyNo & "'"))
    End Function

    ''' <summary>
    ''' Opens List Property from frmMain's menu and makes the row of propertyId the grid's current row,
    ''' as a user clicks it, so that the form's buttons act on that property.
    ''' </summary>
    Public Shared Function ListProperty(ByVal main As frmMain, ByVal propertyId As Integer) As frmListProperty
        Ui.Run(Sub() main.ListPropertyToolStripMenuItem.PerformClick())
        Dim f As frmListProperty = Ui.OpenForm(Of frmListProperty)()
        SelectRow(f.dgvPropertyList, propertyId)
        Return f
    End Function

    ''' <summary>Makes the grid row whose first cell holds id the current row.</summary>
    Public Shared Sub SelectRow(ByVal grid As DataGridView, ByVal id As Integer)
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToInt32(r.Cells(0).Value) = id)
        grid.CurrentCell = row.Cells(0)
    End Sub

    ''' <summary>A user's double-click on a list, e.g. on a floor of chkNewAssessment's lvFloors.</summary>
    Public Shared Sub DoubleClick(ByVal list As ListView)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>The rows a query returns.</summary>
    Public Shared Function Rows(ByVal sql As String) As DataRowCollection
        Return DB.ReturnDataTable(sql).Rows
    End Function

    ''' <summary>frmMain of the seeded Master Admin (UserId 1), shown.</summary>
    Public Shared Function MainForm() As frmMain
        Dim main As New frmMain With {.UserId = 1}
        main.Show()
        Return main
    End Function
    ''' <summary>Opens a generation form from its menu item and generates the bills of a ward (or one property) for a session.</summary>
    Public Shared Sub GenerateBills(Of T As Form)(ByVal item As ToolStripMenuItem, ByVal ward As String, ByVal session As String, Optional ByVal propertyNo As String = "")
        Ui.Run(Sub() item.PerformClick())
        Dim f As Form = Ui.OpenForm(Of T)()
        CType(f.Controls("cmbPrabhagNo"), ComboBox).SelectedItem = ward
        CType(f.Controls("cmbSession"), ComboBox).SelectedItem = session
        f.Controls("txtPropNo").Text = propertyNo
        Ui.Run(Sub() CType(f.Controls("btnTaxGen"), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' Opens Report > Reports, picks the report and the ward, then prints by ward, or by number when
    ''' fromNo is given; returns the report form of type T that opened.
    ''' </summary>
    Public Shared Function OpenReport(Of T As Form)(ByVal main As frmMain, ByVal report As String, ByVal ward As String, Optional ByVal fromNo As String = Nothing, Optional ByVal toNo As String = "", Optional ByVal type As String = "PropertyId") As T
        Ui.Run(Sub() main.ReportsToolStripMenuItem.PerformClick())
        Dim f As frmReportFilter = Ui.OpenForm(Of frmReportFilter)()
        f.ComboBox1.SelectedItem = report
        f.txtWardNo.Text = ward
        If fromNo Is Nothing Then
            Ui.Run(Sub() f.btnViewReportByWard.PerformClick())
        Else
            f.txtFormNo.Text = fromNo : f.txtForm2.Text = toNo : f.cmbReportType.SelectedItem = type
            Ui.Run(Sub() f.btnViewReportByFormNo.PerformClick())
        End If
        Return Ui.OpenForm(Of T)()
    End Function
End Class

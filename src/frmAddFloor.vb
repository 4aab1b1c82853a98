''' <summary>
''' Windows form that adds a floor to a property or edits an existing floor in the Property_Floor
''' table, switching mode on whether its caption is exactly "Edit Floor Details". On load it binds
''' the lookup combos and, in edit mode, reads the floor row and preselects every control from it.
''' The add button rebuilds an UPDATE or INSERT from the same controls, runs it through DB.ExecDB,
''' reports success and closes. Callers must set Text and PropertyID before the form loads, because
''' both Load and the button read them.
''' </summary>
Public Class frmAddFloor
    Dim UserId As Integer
    ''' <summary>
    ''' Backing field for PropertyID; in edit mode it holds a FloorId, otherwise the id of the
    ''' property that owns the new floor.
    ''' </summary>
    Dim _propertyId As Integer
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property

    ''' <summary>
    ''' Stores each floor's list position rather than its label, so picking "3" saves FloorNumber 5
    ''' and "B" saves 1.
    ''' </summary>
    Private Sub FillFlore()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("B", 1)
        dt.Rows.Add("G", 2)
        dt.Rows.Add("1", 3)
        dt.Rows.Add("2", 4)
        dt.Rows.Add("3", 5)
        dt.Rows.Add("4", 6)
        dt.Rows.Add("5", 7)
        dt.Rows.Add("6", 8)
        dt.Rows.Add("7", 9)
        dt.Rows.Add("8", 10)

        cmbFloorNo.DataSource = dt
        cmbFloorNo.DisplayMember = "Text"
        cmbFloorNo.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' Values are the labels' character codes, so "A" is stored as 65 and "E" as 69.
    ''' </summary>
    Private Sub FillConstructionType()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("A", Asc("A"))
        dt.Rows.Add("B", Asc("B"))
        dt.Rows.Add("C", Asc("C"))
        dt.Rows.Add("D", Asc("D"))
        dt.Rows.Add("E", Asc("E"))

        cmbConstructionType.DataSource = dt
        cmbConstructionType.DisplayMember = "Text"
        cmbConstructionType.ValueMember = "Value"
    End Sub

    Private Sub FillAdditionalInfo()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("CF", 1)
        dt.Rows.Add("LBC", 2)
        dt.Rows.Add("Other", 3)
    End Sub

    ''' <summary>
    ''' Each usage is stored as the character code of a letter or symbol that does not follow the
    ''' label, e.g. Residential is 83 ("S"), Hospital 68 ("D") and Parking 97 ("a"). Every code is
    ''' distinct, so SelectedValue maps back to exactly one row.
    ''' </summary>
    Private Sub FillUsage()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("Residential", Asc("S"))
        dt.Rows.Add("Shop", Asc("T"))
        dt.Rows.Add("Office", Asc("O"))
        dt.Rows.Add("OpenPlot", Asc("Z"))
        dt.Rows.Add("Temple", Asc("U"))
        dt.Rows.Add("Hotel", Asc("H"))
        dt.Rows.Add("GovtInst", Asc("G"))
        dt.Rows.Add("Educational", Asc("E"))
        dt.Rows.Add("NoUses", Asc("N"))
        dt.Rows.Add("Hospital", Asc("D"))
        dt.Rows.Add("WeedingHall", Asc("M"))
        dt.Rows.Add("Industrial", Asc("I"))
        dt.Rows.Add("Bank", Asc("B"))
        dt.Rows.Add("NagarParishad", Asc("X"))
        dt.Rows.Add("Hostel", Asc("Y"))
        dt.Rows.Add("UnderConstruction", Asc("["))
        dt.Rows.Add("Godown", Asc("\"))
        dt.Rows.Add("MobileTower", Asc("]"))
        dt.Rows.Add("Tower", Asc("^"))
        dt.Rows.Add("Garage", Asc("_"))
        dt.Rows.Add("PumpHouse", Asc("`"))
        dt.Rows.Add("Parking", Asc("a"))
        dt.Rows.Add("Gotha", Asc("b"))
        dt.Rows.Add("OpenTerrace", Asc("c"))
        dt.Rows.Add("Toilet", Asc("d"))
        dt.Rows.Add("MeterRoom", Asc("e"))
        dt.Rows.Add("Cemetry", Asc("f"))
        dt.Rows.Add("MSArea", Asc("g"))
        dt.Rows.Add("Church", Asc("h"))
        dt.Rows.Add("Mosque", Asc("i"))
        dt.Rows.Add("BuddhViha", Asc("j"))
        dt.Rows.Add("Gurudwara", Asc("k"))
        cmbFloorUsage.DataSource = dt
        cmbFloorUsage.DisplayMember = "Text"
        cmbFloorUsage.ValueMember = "Value"
    End Sub

    ''' <summary>
    ''' Occupant types are stored as 0 and 1.
    ''' </summary>
    Private Sub FillOccupantType()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("ekyd", 0)
        dt.Rows.Add("HkkMsd:", 1)
        cmbFloorOccupantType.DataSource = dt
        cmbFloorOccupantType.DisplayMember = "Text"
        cmbFloorOccupantType.ValueMember = "Value"
    End Sub


    ''' <summary>
    ''' Every combo is bound before any SelectedValue is set, since SelectedValue only finds a match
    ''' once a DataSource is in place.
    ''' </summary>
    Private Sub frmAddFloor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (Me.Text = "Edit Floor Details") Then
            Dim dt As New DataTable
            Dim SQL As String
            ' PropertyID is used as the FloorId here, so exactly one floor row is expected.
            SQL = "Select * From Property_Floor Where FloorId = " & PropertyID
            dt = DB.ReturnDataTable(SQL)
            FillFlore()
            FillConstructionType()
            FillUsage()
            FillOccupantType()
            FillAdditionalInfo()
            ' Reads only the first row; an empty result makes Rows(0) throw. Stored values go
            ' through CInt so they match the integer Value columns of the bound tables.
            cmbFloorNo.SelectedValue = CInt(dt.Rows(0).Item("FloorNumber"))
            cmbFloorOccupantType.SelectedValue = CInt(dt.Rows(0).Item("OccupantTypes"))
            cmbConstructionType.SelectedValue = CInt(dt.Rows(0).Item("ConstructionType"))
            cmbFloorUsage.SelectedValue = CInt(dt.Rows(0).Item("UsageType"))
            txtConstructionYear.Text = dt.Rows(0).Item("ConstructionYear").ToString
            txtOuterArea.Text = dt.Rows(0).Item("OuterArea").ToString
            txtRentAmount.Text = dt.Rows(0).Item("RentAmount").ToString
            ' Wadhiv is matched against the combo's items as a string, not through a bound value.
            cmbWadhiv.SelectedItem = dt.Rows(0).Item("Wadhiv").ToString
        Else
            FillFlore()
            FillConstructionType()
            FillUsage()
            FillOccupantType()
            FillAdditionalInfo()
        End If
    End Sub

    Private Sub btnAddFloor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFloor.Click
        Dim SQL As String
        If (Me.Text = "Edit Floor Details") Then
            ' Val keeps only the leading numeric part of the text, so "12.5 sq" gives 12.5 and
            ' "abc" gives 0. Invariant formatting writes a dot as the decimal separator whatever
            ' the user's locale. UsageType and OccupantTypes are joined unquoted as integers,
            ' while text fields pass through Utility.SQLEscape inside quotes.
            SQL = "UPDATE Property_Floor SET FloorNumber='" & Utility.SQLEscape(cmbFloorNo.SelectedValue) & "',ConstructionYear='" & Utility.SQLEscape(txtConstructionYear.Text) & "',ConstructionType='" & Utility.SQLEscape(cmbConstructionType.SelectedValue) & "',UsageType=" & cmbFloorUsage.SelectedValue & ",OccupantTypes=" & cmbFloorOccupantType.SelectedValue & ",RentAmount=" & Val(txtRentAmount.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",OuterArea=" & Val(txtOuterArea.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",Wadhiv='" & Utility.SQLEscape(cmbWadhiv.SelectedItem) & "' WHERE FloorId = " & PropertyID
        Else
            ' In this branch PropertyID is the owning property's id, written into the new row's
            ' PropertyID column.
            SQL = "INSERT INTO Property_Floor(PropertyID,FloorNumber,ConstructionYear,ConstructionType,UsageType,OccupantTypes,RentAmount,OuterArea,Wadhiv) VALUES("
            SQL = SQL & "" & PropertyID & ",'" & Utility.SQLEscape(cmbFloorNo.SelectedValue) & "','" & Utility.SQLEscape(txtConstructionYear.Text) & "','" & Utility.SQLEscape(cmbConstructionType.SelectedValue) & "'," & cmbFloorUsage.SelectedValue & "," & cmbFloorOccupantType.SelectedValue & "," & Val(txtRentAmount.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & Val(txtOuterArea.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & Utility.SQLEscape(cmbWadhiv.SelectedItem) & "')"
        End If
        ' The message and close follow with no check of the outcome of ExecDB.
        DB.ExecDB(SQL)
        MessageBox.Show("All the property and floor information saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub
End Class

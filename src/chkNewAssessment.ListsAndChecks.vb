' Fills the form's drop-down lists from small two-column tables and checks the floor and property
' text boxes for blanks. Each list's numeric Value is what the double-click handler later sets as
' SelectedValue. When a floor row in lvFloors is double-clicked, its values are copied back into
' the floor inputs and the add button switches to updating that row. The fill methods must bind
' their lists before the handler runs, or the SelectedValue assignments have nothing to match.
Partial Class chkNewAssessment
    Inherits System.Windows.Forms.Form

    Private Sub FillConstructionType()
        ' Binding a DataTable with DisplayMember "Text" and ValueMember "Value" makes
        ' SelectedValue an Integer, so callers must set it with an Integer.
        Dim dt As New DataTable()
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        ' Each Value is the character code of a letter, so "A" stores 65 and "OpenLand" stores
        ' Asc("E"), which is 69.
        dt.Rows.Add("A", Asc("A"))
        dt.Rows.Add("B", Asc("B"))
        dt.Rows.Add("C", Asc("C"))
        dt.Rows.Add("D", Asc("D"))
        dt.Rows.Add("OpenLand", Asc("E"))
        cmbConstructionType.DataSource = dt
        cmbConstructionType.DisplayMember = "Text"
        cmbConstructionType.ValueMember = "Value"
    End Sub
    Private Sub FillAdditionalInfo()
        ' The table is built with the same Text/Value shape as the other lists, but no control is
        ' bound to it here.
        Dim dt As New DataTable()
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("CF", 1)
        dt.Rows.Add("LBC", 2)
        dt.Rows.Add("Other", 3)
    End Sub
    Private Sub FillUsage()
        ' The values are not in order, and the list shows rows in the order they are added, so new
        ' usages can go anywhere as long as each Value stays unique.
        Dim dt As New DataTable()
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("Residential", 83)
        dt.Rows.Add("Shop", 84)
        dt.Rows.Add("Office", 79)
        dt.Rows.Add("OpenPlot", 90)
        dt.Rows.Add("Temple", 85)
        dt.Rows.Add("Hotel", 72)
        dt.Rows.Add("GovtInst", 71)
        dt.Rows.Add("Educational", 69)
        dt.Rows.Add("NoUses", 78)
        dt.Rows.Add("Hospital", 68)
        dt.Rows.Add("WeedingHall", 77)
        dt.Rows.Add("Industrial", 73)
        dt.Rows.Add("Bank", 66)
        dt.Rows.Add("NagarParishad", 88)
        dt.Rows.Add("Hostel", 89)
        dt.Rows.Add("UnderConstruction", 91)
        dt.Rows.Add("Godown", 92)
        dt.Rows.Add("MobileTower", 93)
        dt.Rows.Add("Tower", 94)
        dt.Rows.Add("Garage", 95)
        dt.Rows.Add("PumpHouse", 96)
        dt.Rows.Add("Parking", 97)
        dt.Rows.Add("Gotha", 98)
        dt.Rows.Add("OpenTerrace", 99)
        dt.Rows.Add("Toilet", 100)
        dt.Rows.Add("MeterRoom", 101)
        dt.Rows.Add("Cemetry", 102)
        dt.Rows.Add("MSArea", 103)
        dt.Rows.Add("Church", 104)
        dt.Rows.Add("Mosque", 105)
        dt.Rows.Add("BuddhViha", 106)
        dt.Rows.Add("Gurudwara", 107)
        cmbFloorUsage.DataSource = dt
        cmbFloorUsage.DisplayMember = "Text"
        cmbFloorUsage.ValueMember = "Value"
    End Sub
    Private Sub FillOccupantType()
        ' Only two occupant types exist, with values 0 and 1.
        Dim dt As New DataTable()
        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(Integer))
        dt.Rows.Add("ekyd", 0)
        dt.Rows.Add("HkkMsd:", 1)
        cmbFloorOccupantType.DataSource = dt
        cmbFloorOccupantType.DisplayMember = "Text"
        cmbFloorOccupantType.ValueMember = "Value"
    End Sub
    Private Function CheckForBlankFloorInfo() As Boolean
        'chk if construction year is blank or not
        Dim boolStatus As Boolean = True
        ' Checks run in this order and stop at the first blank box, focusing it; Exit Function
        ' returns the default False. A value of only spaces is not "" and counts as filled.
        If txtConstructionYear.Text = "" Then
            boolStatus = False
            txtConstructionYear.Focus()
            Exit Function
        End If
        If txtRentAmount.Text = "" Then
            boolStatus = False
            txtRentAmount.Focus()
            Exit Function
        End If
        If txtOuterArea.Text = "" Then
            boolStatus = False
            txtOuterArea.Focus()
            Exit Function
        End If
        ' True is returned only when all three boxes are non-empty.
        Return boolStatus
    End Function
    Private Function CheckForBlankPropertyInfo() As Boolean
        Dim boolStatus As Boolean = True
        ' Same pattern as the floor check, over six property fields: the first empty one gets
        ' focus and False comes back.
        If txtNewWardNo.Text = "" Then
            boolStatus = False
            txtNewWardNo.Focus()
            Exit Function
        End If
        If txtOldPropertyNo.Text = "" Then
            boolStatus = False
            txtOldPropertyNo.Focus()
            Exit Function
        End If
        If txtNewPropertyNo.Text = "" Then
            boolStatus = False
            txtNewPropertyNo.Focus()
            Exit Function
        End If
        If txtOldTaxableValue.Text = "" Then
            boolStatus = False
            txtOldTaxableValue.Focus()
            Exit Function
        End If
        If txtOldPropertyTax.Text = "" Then
            boolStatus = False
            txtOldPropertyTax.Focus()
            Exit Function
        End If
        If txtOwnerName.Text = "" Then
            boolStatus = False
            txtOwnerName.Focus()
            Exit Function
        End If
        Return boolStatus
    End Function
    Private Sub lvFloors_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvFloors.DoubleClick
        ' Nothing happens when no row is selected, so the form stays as it is.
        If lvFloors.SelectedItems.Count > 0 Then
            ' FloorNumber is passed as an Integer, the type of the floor number list's values, so
            ' that it matches.
            cmbFloorNo.SelectedValue = CInt(CType(lvFloors.SelectedItems(0), FloorListViewItem).FloorNumber)
            ' Enum.Parse on the enum's own name, then CInt, gives its numeric value; the combo
            ' selects a row only when that number equals one of the Value entries in FillUsage.
            cmbFloorUsage.SelectedValue = CInt([Enum].Parse(GetType(FloorListViewItem.EUsageType), CType(lvFloors.SelectedItems(0), FloorListViewItem).Usage.ToString))
            txtOuterArea.Text = CType(lvFloors.SelectedItems(0), FloorListViewItem).OuterArea
            txtConstructionYear.Text = CType(lvFloors.SelectedItems(0), FloorListViewItem).ConstructionYear
            cmbFloorOccupantType.SelectedValue = CInt([Enum].Parse(GetType(FloorListViewItem.EOccupantType), CType(lvFloors.SelectedItems(0), FloorListViewItem).OccupantType.ToString))
            ' For example, a construction type whose enum value is 69 selects the "OpenLand" row.
            cmbConstructionType.SelectedValue = CInt([Enum].Parse(GetType(FloorListViewItem.EConstructionType), CType(lvFloors.SelectedItems(0), FloorListViewItem).ConstructionType.ToString))
            txtRentAmount.Text = CType(lvFloors.SelectedItems(0), FloorListViewItem).RentAmount
            ' Wadhiv is matched by SelectedItem, not by value, because cmbWadhiv is not bound to a
            ' Text/Value table here.
            cmbWadhiv.SelectedItem = CType(lvFloors.SelectedItems(0), FloorListViewItem).Wadhiv
            btnAddFloor.Text = "Update Floor"
            ' The list index of the edited row is kept so the floor being changed is known, and
            ' Cancel is enabled to back out of edit mode.
            SelectedIndex = lvFloors.SelectedIndices(0)
            btnCancel.Enabled = True
        End If
    End Sub
End Class

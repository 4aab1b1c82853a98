' Sets up and fills the property assessment form. On load it lays out the floor list view, binds
' the floor and zone combo boxes to small fixed tables and picks default entries in three other
' lists. Only in the edit-style modes chosen by the form caption does it then read the property
' and its floors from the database. Each floor becomes a FloorListViewItem whose typed fields hold
' the selected values and whose sub-items carry the column text. The Add Floor button either
' appends a new floor or, when its caption has been changed, replaces the selected floor in place;
' both paths read the same floor editor controls and then clear them.
Imports System.Data
Imports System.Data.Odbc
Partial Public Class chkNewAssessment
    Inherits System.Windows.Forms.Form

#Region "Methods"
    ''' <summary>
    ''' Identifies which property LoadPropertyDetails reads; it must be set before the form loads,
    ''' because the load handler runs the query once using this value.
    ''' </summary>
    Public Property PropertyID() As Integer
        Get
            Return _propertyId
        End Get
        Set(ByVal value As Integer)
            _propertyId = value
        End Set
    End Property
    ''' <summary>
    ''' Defines the five columns in the order the sub-items are added elsewhere: the item text fills
    ''' Floor, then usage, occupant, outer area and rent fill the next four. Adding sub-items in a
    ''' different order would put values under the wrong headings.
    ''' </summary>
    Private Sub FormatListView()
        lvFloors.HeaderStyle = ColumnHeaderStyle.Nonclickable
        lvFloors.View = View.Details

        lvFloors.Columns.Add("Floor", 150, HorizontalAlignment.Left)
        lvFloors.Columns.Add("Usage Type", 150, HorizontalAlignment.Left)
        lvFloors.Columns.Add("Occupant", 100, HorizontalAlignment.Left)
        lvFloors.Columns.Add("Outer Area", 100, HorizontalAlignment.Left)
        lvFloors.Columns.Add("Rent", 100, HorizontalAlignment.Left)

        lvFloors.FullRowSelect = True
    End Sub
    ''' <summary>
    ''' The button doubles as an edit control and its caption decides the path. With the caption Add
    ''' Floor a new row is appended. With any other caption the row at SelectedIndex is removed, a
    ''' rebuilt one is inserted at the same index so the list order is kept, and the caption is set
    ''' back to Add Floor. Nothing is added unless CheckForBlankFloorInfo returns True.
    ''' </summary>
    Private Sub btnAddFloor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddFloor.Click
        If CheckForBlankFloorInfo() Then
            If btnAddFloor.Text = "Add Floor" Then
                ' Typed fields take the combo values, while the visible sub-items take the combo
                ' display text, so the list shows names but the item keeps the codes.
                Dim pItem As New FloorListViewItem

                pItem.FloorNumber = cmbFloorNo.SelectedValue
                pItem.Usage = cmbFloorUsage.SelectedValue
                pItem.ConstructionYear = txtConstructionYear.Text
                pItem.OccupantType = cmbFloorOccupantType.SelectedValue
                pItem.ConstructionType = cmbConstructionType.SelectedValue
                pItem.RentAmount = txtRentAmount.Text
                pItem.OuterArea = txtOuterArea.Text
                pItem.Wadhiv = cmbWadhiv.SelectedItem
                pItem.SubItems.Add(cmbFloorUsage.Text)
                pItem.SubItems.Add(cmbFloorOccupantType.Text)
                pItem.SubItems.Add(pItem.OuterArea)
                pItem.SubItems.Add(pItem.RentAmount)
                pItem.Text = pItem.FloorName
                lvFloors.Items.Add(pItem)
            Else
                ' Removing first and then inserting at the same index puts the edited floor back
                ' in its original position; SelectedIndex must still point at a valid row here or
                ' RemoveAt throws.
                lvFloors.Items.RemoveAt(SelectedIndex)
                Dim pItem As New FloorListViewItem

                pItem.FloorNumber = cmbFloorNo.SelectedValue
                pItem.Usage = cmbFloorUsage.SelectedValue
                pItem.ConstructionYear = txtConstructionYear.Text
                pItem.OccupantType = cmbFloorOccupantType.SelectedValue
                pItem.ConstructionType = cmbConstructionType.SelectedValue
                pItem.RentAmount = txtRentAmount.Text
                pItem.OuterArea = txtOuterArea.Text
                pItem.Wadhiv = cmbWadhiv.SelectedItem
                pItem.SubItems.Add(cmbFloorUsage.Text)
                pItem.SubItems.Add(cmbFloorOccupantType.Text)
                pItem.SubItems.Add(pItem.OuterArea)
                pItem.SubItems.Add(pItem.RentAmount)
                pItem.Text = pItem.FloorName
                lvFloors.Items.Insert(SelectedIndex, pItem)
                btnAddFloor.Text = "Add Floor"
            End If
            ' Runs after either path so the editor is empty for the next floor.
            ClearFloorInformation()
        Else
            MessageBox.Show("Fill all the floor information", "FIELD REQUIRED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Order matters here: the columns and the combo data sources must exist before
    ''' LoadPropertyDetails sets SelectedValue and adds list items, since a SelectedValue on a combo
    ''' with no bound list matches nothing.
    ''' </summary>
    Private Sub frmNewProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormatListView()
        FillFlore()
        FillConstructionType()
        FillUsage()
        FillOccupantType()
        FillZoneNo()

        ' Index 0 needs each of these lists to hold at least one item already, or the assignment
        ' throws; LoadPropertyDetails may then overwrite these defaults in the edit modes.
        cmbOldUsage.SelectedIndex = 0
        cmbWaterUsage.SelectedIndex = 0
        cmbPipeSize.SelectedIndex = 0

        LoadPropertyDetails()
    End Sub
    ''' <summary>
    ''' Zone numbers 1 to 8, each shown and stored as the same number; the Int32 Value column is
    ''' what LoadPropertyDetails matches against the ZoneNumber column.
    ''' </summary>
    Private Sub FillZoneNo()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(System.String))
        dt.Columns.Add("Value", GetType(System.Int32))
        dt.Rows.Add("1", 1)
        dt.Rows.Add("2", 2)
        dt.Rows.Add("3", 3)
        dt.Rows.Add("4", 4)
        dt.Rows.Add("5", 5)
        dt.Rows.Add("6", 6)
        dt.Rows.Add("7", 7)
        dt.Rows.Add("8", 8)

        cmbZoneNo.DataSource = dt
        cmbZoneNo.DisplayMember = "Text"
        cmbZoneNo.ValueMember = "Value"
    End Sub
    Private Sub LoadPropertyDetails()
        ' The form caption acts as the mode flag; for any other caption nothing is loaded and the
        ' controls keep the defaults set during load.
        If Text = "Edit Property Details" Or Text = "Partition" Or Text = "Const Change & Usage Change" Then
            Try
                Dim dtProperty As New DataTable
                Dim dtFloor As New DataTable
                Dim frmP As New frmListProperty
                ' The join returns one row per floor, with the property columns repeated on each
                ' row, so a property with no Property_Floor rows yields no rows and nothing is
                ' filled. PropertyID is an Integer, so the appended text is always a plain number.
                Dim strSql As String = "select * from Property_Master,Property_Floor where Property_Master.PropertyID=Property_Floor.PropertyID and Property_Master.PropertyID=" & PropertyID

                dtProperty = DB.ReturnDataTable(strSql)

                ' Property-level fields are taken from the first row only, since they are the same
                ' on every joined row.
                If dtProperty.Rows.Count > 0 Then
                    txtFormNo.Text = dtProperty.Rows(0)("FormNumber").ToString
                    txtNewWardNo.Text = dtProperty.Rows(0)("NewWardNo").ToString
                    cmbZoneNo.SelectedValue = dtProperty.Rows(0)("ZoneNumber")
                    txtNewPropertyNo.Text = dtProperty.Rows(0)("NewPropertyNumber").ToString
                    txtOldPropertyNo.Text = dtProperty.Rows(0)("OldPropertyNumber").ToString
                    txtOldTaxableValue.Text = dtProperty.Rows(0)("OldTaxableValue").ToString
                    txtOldPropertyTax.Text = dtProperty.Rows(0)("OldPropertyTax").ToString
                    txtOldCarpetArea.Text = dtProperty.Rows(0)("OldCarpetArea").ToString
                    cmbOldUsage.SelectedItem = dtProperty.Rows(0)("OldUsageType")
                    cmbPropertyType.SelectedItem = dtProperty.Rows(0)("PropertyType")
                    ' Flag columns count as set only when their text is exactly 1; a null value
                    ' gives an empty string from ToString and so leaves the box unchecked.
                    If dtProperty.Rows(0)("NewAssessment").ToString = "1" Then
                        CheckBox1.Checked = True
                    Else
                        CheckBox1.Checked = False
                    End If

                    txtConstPlot.Text = dtProperty.Rows(0)("Area").ToString
                    txtOpenLandArea.Text = dtProperty.Rows(0)("TotalCarpetArea").ToString
                    txtLatitude.Text = dtProperty.Rows(0)("Latitude").ToString
                    txtLongitude.Text = dtProperty.Rows(0)("Longitide").ToString
                    txtShopName.Text = dtProperty.Rows(0)("ShopName").ToString
                    txtShopUsage.Text = dtProperty.Rows(0)("ShopType").ToString

                    txtOwnerName.Text = dtProperty.Rows(0)("OwnerName").ToString
                    txtTenantName.Text = dtProperty.Rows(0)("TenantName").ToString
                    txtBhadekaruName.Text = dtProperty.Rows(0)("BhadekaruName").ToString
                    txtYearlyRent.Text = dtProperty.Rows(0)("MonthlyRent").ToString
                    txtContactNo.Text = dtProperty.Rows(0)("ContactNo").ToString
                    txtAdhaarNo.Text = dtProperty.Rows(0)("AdhaarNo").ToString
                    txtAddress.Text = dtProperty.Rows(0)("Address").ToString

                    If dtProperty.Rows(0)("WaterConnection").ToString = "1" Then
                        chkWaterConnection.Checked = True
                    Else
                        chkWaterConnection.Checked = False
                    End If
                    cmbWaterUsage.SelectedItem = dtProperty.Rows(0)("WaterUsage")
                    cmbPipeSize.SelectedItem = dtProperty.Rows(0)("PipeSize")
                    txtToilets.Text = dtProperty.Rows(0)("NoOfToilets").ToString
                    If dtProperty.Rows(0)("ToiletFacility").ToString = "1" Then
                        chkswalabh.Checked = True
                    Else
                        chkswalabh.Checked = False
                    End If

                    If dtProperty.Rows(0)("Legal").ToString = "1" Then
                        chkLegal.Checked = True
                    Else
                        chkLegal.Checked = False
                    End If

                    If dtProperty.Rows(0)("BuildingPermission").ToString = "1" Then
                        chkBuildingPermission.Checked = True
                    Else
                        chkBuildingPermission.Checked = False
                    End If

                    If dtProperty.Rows(0)("UsagePermission").ToString = "1" Then
                        chkUsagePerm.Checked = True
                    Else
                        chkUsagePerm.Checked = False
                    End If

                    txtConstYear.Text = dtProperty.Rows(0)("BuildingPermissionDate").ToString
                    If dtProperty.Rows(0)("UsageChange").ToString = "1" Then
                        chkChangeUsage.Checked = True
                    Else
                        chkChangeUsage.Checked = False
                    End If

                    If dtProperty.Rows(0)("ConstChange").ToString = "1" Then
                        chkChangeConst.Checked = True
                    Else
                        chkChangeConst.Checked = False
                    End If


                    txtMainRoad.Text = dtProperty.Rows(0)("MainRoadName").ToString
                    txtInternalRoad.Text = dtProperty.Rows(0)("InterRoadName").ToString

                    ' The floor editor is pre-filled from the first floor row, while the loop
                    ' below lists every floor including that one.
                    cmbFloorNo.SelectedValue = dtProperty.Rows(0)("FloorNumber")
                    txtConstructionYear.Text = dtProperty.Rows(0)("ConstructionYear").ToString
                    cmbConstructionType.SelectedValue = dtProperty.Rows(0)("ConstructionType")
                    cmbFloorUsage.SelectedValue = dtProperty.Rows(0)("UsageType")
                    cmbFloorOccupantType.SelectedValue = dtProperty.Rows(0)("OccupantTypes")
                    txtRentAmount.Text = dtProperty.Rows(0)("RentAmount").ToString
                    txtOuterArea.Text = dtProperty.Rows(0)("OuterArea").ToString
                    cmbWadhiv.SelectedItem = dtProperty.Rows(0)("Wadhiv").ToString

                    ' Each joined row becomes one list item, built as in btnAddFloor_Click except
                    ' that the sub-items take the raw column values rather than combo display
                    ' text.
                    For Each dr As DataRow In dtProperty.Rows
                        Dim pItem As New FloorListViewItem

                        pItem.FloorNumber = dr("FloorNumber")
                        pItem.Usage = dr("UsageType")
                        pItem.ConstructionYear = dr("ConstructionYear")
                        pItem.OccupantType = dr("OccupantTypes")
                        pItem.ConstructionType = dr("ConstructionType")
                        pItem.RentAmount = dr("RentAmount")
                        pItem.OuterArea = dr("OuterArea")
                        pItem.Wadhiv = dr("Wadhiv")

                        pItem.SubItems.Add(dr("UsageType"))
                        pItem.SubItems.Add(dr("OccupantTypes"))
                        pItem.SubItems.Add(dr("OuterArea"))
                        pItem.SubItems.Add(dr("RentAmount"))
                        pItem.Text = pItem.FloorName
                        lvFloors.Items.Add(pItem)
                    Next
                End If

            Catch ex As Exception
                ' Any failure, such as a missing column or a value that will not convert, lands
                ' here; controls and list items set before the failure keep their values.
                MessageBox.Show("Something went wrong.Please contact support" & vbCrLf & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Floor choices with codes: B is 1, G is 2, and numbered floors are shifted by two, so floor 3
    ''' is stored as 5. FloorListViewItem.FloorNumber receives these codes from SelectedValue, and
    ''' the FloorNumber column is matched against them when loading.
    ''' </summary>
    Private Sub FillFlore()
        Dim dt As New DataTable
        dt.Columns.Add("Text", GetType(System.String))
        dt.Columns.Add("Value", GetType(System.Int32))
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

End Class

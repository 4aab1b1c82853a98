Imports System.Data.SqlClient
Partial Public Class chkNewAssessment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the form in one of two ways, chosen by the form caption. The edit captions update the
    ''' record at PropertyID and its floors in place. Any other caption, Partition included, inserts
    ''' a new property with its floors. Each way then writes a PropertyAction row naming the user.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Validation runs before any database work. CheckForBlankPropertyInfo has already moved
        ' focus to the first blank field, so the message only needs to tell the user what is
        ' wrong.
        If Not CheckForBlankPropertyInfo() Then
            MessageBox.Show("Fill all the property information", "FIELD REQUIRED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        ' In the edit branch this is the ID whose master and floor rows are overwritten. The
        ' insert branch does not use it; it works with the ID read back after the insert.
        Dim propId As Integer = PropertyID
        Dim dtLogin As DataTable = New DataTable()
        Dim UserName As String
        ' The login row supplies both the user name for the action log and the role that narrows
        ' the edit below. These lines run before the Try, so a missing login row raises an error
        ' that the Catch at the end does not handle.
        Dim sqlQuery As String = "Select * from Login Where UserId = " & UserId & ""
        dtLogin = DB.ReturnDataTable(sqlQuery)
        UserName = dtLogin.Rows(0)("username").ToString()
        Try
            Dim action As String
            ' Partition is not listed here, although LoadPropertyDetails loads a stored record for
            ' it. A partition therefore falls through to the insert path and is saved as a new
            ' property, leaving the loaded one unchanged.
            If Me.Text = "Edit Property Details" Or Me.Text = "Const Change & Usage Change" Then
                ' Counts through the Property_Floor rows so that list entry k is paired with
                ' stored row k.
                Dim row As Integer = 0
                ' The role column is compared as text. A user with role "3" gets the narrower
                ' update below and then returns. Zone, old values, flags and floors are left
                ' untouched, no PropertyAction row is written and the form stays open.
                If dtLogin.Rows(0)("role") = "3" Then
                    ' Text columns that may hold non-ASCII input are written as N'...' literals so
                    ' those characters are kept. SQLEscape doubles any quote inside each value.
                    Dim roleUpdateStatement As String = "Update Property_Master Set FormNumber = '" & Utility.SQLEscape(txtFormNo.Text) & "', NewWardNo = '" & Utility.SQLEscape(txtNewWardNo.Text) & "', NewPropertyNumber = '" & Utility.SQLEscape(txtNewPropertyNo.Text) & "', OldPropertyNumber = '" & Utility.SQLEscape(txtOldPropertyNo.Text) & "', Latitude = '" & Utility.SQLEscape(txtLatitude.Text) & "', Longitide = '" & Utility.SQLEscape(txtLongitude.Text) _
                                           & "', ShopName = N'" & Utility.SQLEscape(txtShopName.Text) & "', ShopType = N'" & Utility.SQLEscape(txtShopUsage.Text) & "', OwnerName = N'" & Utility.SQLEscape(txtOwnerName.Text) & "', TenantName = N'" & Utility.SQLEscape(txtTenantName.Text) & "', BhadekaruName = N'" & Utility.SQLEscape(txtBhadekaruName.Text) & "', MonthlyRent = '" & Utility.SQLEscape(txtYearlyRent.Text) & "', Address = N'" & Utility.SQLEscape(txtAddress.Text) & "', AdhaarNo = N'" & Utility.SQLEscape(txtAdhaarNo.Text) & "', PropertyType = '" & Utility.SQLEscape(cmbPropertyType.SelectedItem) & "', ContactNo = N'" & Utility.SQLEscape(txtContactNo.Text) & "' where PropertyID=" & propId & ""

                    DB.ExecDB(roleUpdateStatement)
                    MessageBox.Show("All the property and floor information saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If

                ' Check boxes are joined in as their CheckState number: Unchecked gives 0, Checked
                ' 1 and Indeterminate 2. This matches LoadPropertyDetails, which treats only "1"
                ' as set. ZoneNumber and ConstChange are written unquoted, as numbers.
                Dim simpleUpdateStatement As String = "Update Property_Master Set FormNumber = '" & Utility.SQLEscape(txtFormNo.Text) & "', NewWardNo = '" & Utility.SQLEscape(txtNewWardNo.Text) & "', ZoneNumber = " & cmbZoneNo.SelectedValue & " , NewPropertyNumber = '" & Utility.SQLEscape(txtNewPropertyNo.Text) & "', OldPropertyNumber = '" & Utility.SQLEscape(txtOldPropertyNo.Text) & "', OldTaxableValue = '" & Utility.SQLEscape(txtOldTaxableValue.Text) & "', OldPropertyTax = '" & Utility.SQLEscape(txtOldPropertyTax.Text) & "', OldCarpetArea = '" & Utility.SQLEscape(txtOldCarpetArea.Text) & "', OldUsageType = '" & Utility.SQLEscape(cmbOldUsage.SelectedItem) & "', NewAssessment = '" & CheckBox1.CheckState & "', Area = '" & Utility.SQLEscape(txtConstPlot.Text) & "', TotalCarpetArea = '" & Utility.SQLEscape(txtOpenLandArea.Text) & "', Latitude = '" & Utility.SQLEscape(txtLatitude.Text) & "', Longitide = '" & Utility.SQLEscape(txtLongitude.Text) & "', PropertyType = '" & Utility.SQLEscape(cmbPropertyType.SelectedItem) _
               & "', ShopName = N'" & Utility.SQLEscape(txtShopName.Text) & "', ShopType = N'" & Utility.SQLEscape(txtShopUsage.Text) & "', OwnerName = N'" & Utility.SQLEscape(txtOwnerName.Text) & "', TenantName = N'" & Utility.SQLEscape(txtTenantName.Text) & "', BhadekaruName = N'" & Utility.SQLEscape(txtBhadekaruName.Text) & "', MonthlyRent = '" & Utility.SQLEscape(txtYearlyRent.Text) & "', Address = N'" & Utility.SQLEscape(txtAddress.Text) & "', AdhaarNo = N'" & Utility.SQLEscape(txtAdhaarNo.Text) & "', ContactNo = N'" & Utility.SQLEscape(txtContactNo.Text) _
                                        & "', WaterConnection = '" & chkWaterConnection.CheckState & "', WaterUsage = '" & Utility.SQLEscape(cmbWaterUsage.SelectedItem) & "', PipeSize = '" & Utility.SQLEscape(cmbPipeSize.SelectedItem) & "', NoOfToilets = '" & Utility.SQLEscape(txtToilets.Text) & "', ToiletFacility = '" & chkswalabh.CheckState & "', Legal = '" & chkLegal.CheckState & "', BuildingPermission = '" & chkBuildingPermission.CheckState & "', UsagePermission = '" & chkUsagePerm.CheckState & "', BuildingPermissionDate = '" & Utility.SQLEscape(txtConstYear.Text) & "', UsageChange = '" & chkChangeUsage.CheckState & "',  MainRoadName = N'" & Utility.SQLEscape(txtMainRoad.Text) & "', InterRoadName = N'" & Utility.SQLEscape(txtInternalRoad.Text) & "', ConstChange = " & chkChangeConst.CheckState & " where PropertyID=" & propId

                DB.ExecDB(simpleUpdateStatement)

                Dim dtFloors As New DataTable()
                ' The stored floor rows are fetched only to get their FloorID values. They are
                ' matched to list entries by position, in the order this query returns them.
                dtFloors = DB.ReturnDataTable("select * from Property_Floor Where PropertyID=" & propId & "")

                ' With no floor entries only the master row is updated. The method returns at
                ' once, so no action row is written and the form stays open.
                If lvFloors.Items.Count = 0 Then
                    lvFloors.Items.Clear()
                    MessageBox.Show("All the property and floor information saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return
                End If

                ' Entry k updates the stored floor at dtFloors.Rows(k). If the list holds more
                ' entries than stored rows, Rows(row) throws and the Catch shows the message, but
                ' the earlier updates have already run. Stored rows beyond the list's length are
                ' left as they are.
                For Each itemx As ListViewItem In lvFloors.Items
                    ' The floor value is the picker value, not its label. For example, floor "1"
                    ' is stored as 3.
                    Dim floorNum As String = CStr(CType(itemx, FloorListViewItem).FloorNumber)
                    Dim ConstructionYear As String = CType(itemx, FloorListViewItem).ConstructionYear
                    ' Enum.Parse turns the enum name back into its number, e.g. construction "A"
                    ' becomes 65. That number is then passed to SQLEscape as text, so it is stored
                    ' as the quoted string '65'.
                    Dim constType As Integer = [Enum].Parse(GetType(FloorListViewItem.EConstructionType), CType(itemx, FloorListViewItem).ConstructionType.ToString())
                    Dim usageType As Integer = [Enum].Parse(GetType(FloorListViewItem.EUsageType), CType(itemx, FloorListViewItem).Usage.ToString())
                    Dim OccupantTypes As Integer = [Enum].Parse(GetType(FloorListViewItem.EOccupantType), CType(itemx, FloorListViewItem).OccupantType.ToString())
                    Dim RentAmount As String = CType(itemx, FloorListViewItem).RentAmount
                    Dim OuterArea As String = CType(itemx, FloorListViewItem).OuterArea
                    Dim Wadihv As String = CType(itemx, FloorListViewItem).Wadhiv
                    Dim UpdateQuery As String = "UPDATE Property_Floor SET FloorNumber='" & Utility.SQLEscape(floorNum) &
                    "',ConstructionYear='" & Utility.SQLEscape(ConstructionYear) & "',ConstructionType='"
                    UpdateQuery = UpdateQuery + Utility.SQLEscape(constType) + "',UsageType=" + usageType.ToString() + ",OccupantTypes=" + OccupantTypes.ToString() + ",RentAmount='" + Utility.SQLEscape(RentAmount) +
                                 "', Wadhiv = '" + Utility.SQLEscape(Wadihv) + "' ,OuterArea='" + Utility.SQLEscape(OuterArea) + "' where FloorID=" & dtFloors.Rows(row)("FloorID").ToString()

                    DB.ExecDB(UpdateQuery)
                    row = row + 1
                Next
                ' Clearing the list and property fields only after the loop keeps a half-finished
                ' edit visible if an update throws.
                lvFloors.Items.Clear()
                ClearPropertyInformation()

                ' The date text put into the action row comes from converting editDate with the
                ' current culture's date format; editNow does not feed the statement.
                Dim editDate As Date
                Dim editNow As String
                editDate = DateTime.Now
                editNow = editDate.ToString("dd-MM-yyyy HH:mm")
                Dim action3 As String
                Dim Upt As String
                Upt = "Update"
                action3 = "Insert into PropertyAction (PropertyId, Action, Username, Actiondate) Values (" & propId & ",'" & Upt & "', '" & Utility.SQLEscape(UserName) & "', '" & editDate & "' )"
                DB.ExecDB(action3)

                MessageBox.Show("All the property and floor information saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Only the full edit path closes the form. The insert path leaves it open for
                ' another entry.
                Me.Close()
                Return

            End If

            'Finally enter the values into the table
            Dim simpleInsertStatement As String = "INSERT INTO Property_Master(FormNumber,NewWardNo,ZoneNumber,NewPropertyNumber,OldPropertyNumber,OldTaxableValue,OldPropertyTax,OldCarpetArea,OldUsageType,NewAssessment,Area,TotalCarpetArea,Latitude,Longitide,ShopName," _
                                       & "ShopType,OwnerName,TenantName,BhadekaruName,MonthlyRent,Address,AdhaarNo,ContactNo,WaterConnection,WaterUsage,PipeSize,NoOfToilets,ToiletFacility,Legal,BuildingPermission,UsagePermission,BuildingPermissionDate,UsageChange,ConstChange,MainRoadName,InterRoadName, PropertyType)"
            ' The VALUES order must match the column list above it one to one. Check boxes are
            ' written as quoted CheckState numbers, and ZoneNumber is written unquoted.
            simpleInsertStatement &= "VALUES('" & Utility.SQLEscape(txtFormNo.Text) & "','" & Utility.SQLEscape(txtNewWardNo.Text) & "'," & cmbZoneNo.SelectedValue & ",'" & Utility.SQLEscape(txtNewPropertyNo.Text) & "','" & Utility.SQLEscape(txtOldPropertyNo.Text) _
                                       & "','" & Utility.SQLEscape(txtOldTaxableValue.Text) & "','" & Utility.SQLEscape(txtOldPropertyTax.Text) & "','" & Utility.SQLEscape(txtOldCarpetArea.Text) & "','" & Utility.SQLEscape(cmbOldUsage.SelectedItem) & "','" & CheckBox1.CheckState & "','" & Utility.SQLEscape(txtConstPlot.Text) & "','" & Utility.SQLEscape(txtOpenLandArea.Text) & "','" & Utility.SQLEscape(txtLatitude.Text) & "','" & _
                  Utility.SQLEscape(txtLongitude.Text) & "',N'" & Utility.SQLEscape(txtShopName.Text) & "',N'" & Utility.SQLEscape(txtShopUsage.Text) & "',N'" & Utility.SQLEscape(txtOwnerName.Text) & "',N'" & Utility.SQLEscape(txtTenantName.Text) & "',N'" & Utility.SQLEscape(txtBhadekaruName.Text) & "','" & Utility.SQLEscape(txtYearlyRent.Text) & "',N'" & Utility.SQLEscape(txtAddress.Text) & "',N'" & Utility.SQLEscape(txtAdhaarNo.Text) & "',N'" & Utility.SQLEscape(txtContactNo.Text) & "','" & chkWaterConnection.CheckState & "','" & Utility.SQLEscape(cmbWaterUsage.SelectedItem) & "','" & Utility.SQLEscape(cmbPipeSize.SelectedItem) & "','" & Utility.SQLEscape(txtToilets.Text) & "','" & chkswalabh.CheckState & "','" & chkLegal.CheckState & "','" & chkBuildingPermission.CheckState & "','" & chkUsagePerm.CheckState & "','" & Utility.SQLEscape(txtConstYear.Text) & "','" & chkChangeUsage.CheckState & "','" & chkChangeConst.CheckState & "',N'" & Utility.SQLEscape(txtMainRoad.Text) & "',N'" & Utility.SQLEscape(txtInternalRoad.Text) & "', '" & Utility.SQLEscape(cmbPropertyType.SelectedItem) & "')"
            DB.ExecDB(simpleInsertStatement)

            'Gets the newly saved PropertyId
            Dim newPropertyId As String = DB.ReturnScaler("SELECT MAX(PropertyID) FROM Property_Master")

            ' Unlike the edit path, this block does not return. Execution goes on, so the action
            ' row below is still written for the new property.
            If lvFloors.Items.Count = 0 Then
                lvFloors.Items.Clear()
                ClearPropertyInformation()
                MessageBox.Show("All the property and floor information saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' Every floor entry is inserted under newPropertyId. That value is the highest
            ' PropertyID in the table just after the master insert, and the floors depend on it
            ' being the row just added.
            For Each item As ListViewItem In lvFloors.Items
                Dim floorNum As String = CStr(CType(item, FloorListViewItem).FloorNumber)

                Dim ConstructionYear As String = CType(item, FloorListViewItem).ConstructionYear
                Dim constType As Integer = [Enum].Parse(GetType(FloorListViewItem.EConstructionType), CType(item, FloorListViewItem).ConstructionType.ToString())
                Dim usageType As Integer = [Enum].Parse(GetType(FloorListViewItem.EUsageType), CType(item, FloorListViewItem).Usage.ToString())
                Dim OccupantTypes As Integer = [Enum].Parse(GetType(FloorListViewItem.EOccupantType), CType(item, FloorListViewItem).OccupantType.ToString())
                Dim RentAmount As String = CType(item, FloorListViewItem).RentAmount
                Dim OuterArea As String = CType(item, FloorListViewItem).OuterArea
                Dim Legal As String = CType(item, FloorListViewItem).Legal
                Dim Wadihv As String = CType(item, FloorListViewItem).Wadhiv
                ' This reuses the master statement variable. That is possible only because the
                ' master insert has already been executed above.
                simpleInsertStatement = "INSERT INTO Property_Floor(PropertyID,FloorNumber,ConstructionYear,ConstructionType,UsageType,OccupantTypes,RentAmount,OuterArea,Wadhiv) VALUES("
                ' newPropertyId is joined in unquoted, as a number, while the floor number and
                ' construction code are quoted text, as in the edit branch.
                simpleInsertStatement = simpleInsertStatement + "" + newPropertyId + ",'" & Utility.SQLEscape(floorNum) & "','" & Utility.SQLEscape(ConstructionYear) & "','" & Utility.SQLEscape(constType) & "'," & usageType.ToString() & "," & OccupantTypes.ToString() & ",'" & Utility.SQLEscape(RentAmount) & "','" & Utility.SQLEscape(OuterArea) + "','" + Utility.SQLEscape(Wadihv) + "')"
                DB.ExecDB(simpleInsertStatement)
            Next
            lvFloors.Items.Clear()
            ClearPropertyInformation()

            Dim Sdt As Date
            Dim Now As String
            Sdt = DateTime.Now
            ' The pattern gives day-month-year with 24-hour time. Unlike the edit branch, this
            ' formatted text is what goes into Actiondate.
            Now = Sdt.ToString("dd-MM-yyyy HH:mm")

            Dim actionPM As String
            ' Both cases log against the new property's ID. Partition is logged as "Partition",
            ' and any other caption that reaches here is logged as "Update".
            If Me.Text = "Partition" Then
                action = "Partition"
                actionPM = "Insert into PropertyAction (PropertyId, Action, Username, Actiondate) Values (" & newPropertyId & ",'" & action & "', '" & Utility.SQLEscape(UserName) & "', '" & Now & "' )"
            Else
                action = "Update"
                actionPM = "Insert into PropertyAction (PropertyId, Action, Username, Actiondate) Values (" & newPropertyId & ",'" & action & "', '" & Utility.SQLEscape(UserName) & "', '" & Now & "' )"
            End If

            DB.ExecDB(actionPM)
            MessageBox.Show("All the property and floor information saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' The message covers any failure after the Try began. Statements already sent through
            ' DB.ExecDB before the failure are not undone here.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class

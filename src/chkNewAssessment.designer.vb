Partial Class chkNewAssessment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    'Do not modify the following code.  You may use the Windows Form Designer to modify this code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtFormNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtYearlyRent = New System.Windows.Forms.TextBox()
        Me.txtShopUsage = New System.Windows.Forms.TextBox()
        Me.txtShopName = New System.Windows.Forms.TextBox()
        Me.txtLongitude = New System.Windows.Forms.TextBox()
        Me.txtLatitude = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cmbOldUsage = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtAdhaarNo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtOldCarpetArea = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtConstPlot = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtContactNo = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtBhadekaruName = New System.Windows.Forms.TextBox()
        Me.cmbZoneNo = New System.Windows.Forms.ComboBox()
        Me.txtOpenLandArea = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOldPropertyTax = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtOwnerName = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtTenantName = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtOldTaxableValue = New System.Windows.Forms.TextBox()
        Me.txtNewPropertyNo = New System.Windows.Forms.TextBox()
        Me.txtOldPropertyNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNewWardNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkLegal = New System.Windows.Forms.CheckBox()
        Me.chkBuildingPermission = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbWadhiv = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAddFloor = New System.Windows.Forms.Button()
        Me.txtOuterArea = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtRentAmount = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbFloorOccupantType = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbFloorUsage = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbConstructionType = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtConstructionYear = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmbFloorNo = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lvFloors = New System.Windows.Forms.ListView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog4 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog5 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog6 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog7 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog8 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtInternalRoad = New System.Windows.Forms.TextBox()
        Me.txtMainRoad = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkChangeConst = New System.Windows.Forms.CheckBox()
        Me.chkChangeUsage = New System.Windows.Forms.CheckBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtConstYear = New System.Windows.Forms.TextBox()
        Me.chkUsagePerm = New System.Windows.Forms.CheckBox()
        Me.txtToilets = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.chkswalabh = New System.Windows.Forms.CheckBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cmbPipeSize = New System.Windows.Forms.ComboBox()
        Me.cmbWaterUsage = New System.Windows.Forms.ComboBox()
        Me.chkWaterConnection = New System.Windows.Forms.CheckBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbPropertyType = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFormNo
        '
        Me.txtFormNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFormNo.Location = New System.Drawing.Point(106, 25)
        Me.txtFormNo.Name = "txtFormNo"
        Me.txtFormNo.Size = New System.Drawing.Size(112, 26)
        Me.txtFormNo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(45, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 19)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "फॉर्म क्र."
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label52)
        Me.GroupBox1.Controls.Add(Me.txtYearlyRent)
        Me.GroupBox1.Controls.Add(Me.txtShopUsage)
        Me.GroupBox1.Controls.Add(Me.txtShopName)
        Me.GroupBox1.Controls.Add(Me.txtLongitude)
        Me.GroupBox1.Controls.Add(Me.txtLatitude)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.cmbOldUsage)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.txtAdhaarNo)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtOldCarpetArea)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtConstPlot)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtContactNo)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtBhadekaruName)
        Me.GroupBox1.Controls.Add(Me.cmbZoneNo)
        Me.GroupBox1.Controls.Add(Me.txtOpenLandArea)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtOldPropertyTax)
        Me.GroupBox1.Controls.Add(Me.txtAddress)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtOwnerName)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.txtTenantName)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtOldTaxableValue)
        Me.GroupBox1.Controls.Add(Me.txtNewPropertyNo)
        Me.GroupBox1.Controls.Add(Me.txtOldPropertyNo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtNewWardNo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtFormNo)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(452, 547)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Property Identification Info"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(337, 149)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(44, 20)
        Me.CheckBox1.TabIndex = 10
        Me.CheckBox1.Text = "gks;"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(234, 148)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(95, 19)
        Me.Label52.TabIndex = 67
        Me.Label52.Text = "नवीन असेसमेंट ?"
        '
        'txtYearlyRent
        '
        Me.txtYearlyRent.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYearlyRent.Location = New System.Drawing.Point(353, 403)
        Me.txtYearlyRent.Name = "txtYearlyRent"
        Me.txtYearlyRent.Size = New System.Drawing.Size(91, 26)
        Me.txtYearlyRent.TabIndex = 20
        Me.txtYearlyRent.Text = "0"
        '
        'txtShopUsage
        '
        Me.txtShopUsage.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShopUsage.Location = New System.Drawing.Point(335, 275)
        Me.txtShopUsage.Name = "txtShopUsage"
        Me.txtShopUsage.Size = New System.Drawing.Size(109, 26)
        Me.txtShopUsage.TabIndex = 16
        Me.txtShopUsage.Text = "-"
        '
        'txtShopName
        '
        Me.txtShopName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShopName.Location = New System.Drawing.Point(105, 275)
        Me.txtShopName.Name = "txtShopName"
        Me.txtShopName.Size = New System.Drawing.Size(112, 26)
        Me.txtShopName.TabIndex = 15
        Me.txtShopName.Text = "-"
        '
        'txtLongitude
        '
        Me.txtLongitude.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongitude.Location = New System.Drawing.Point(335, 240)
        Me.txtLongitude.Name = "txtLongitude"
        Me.txtLongitude.Size = New System.Drawing.Size(109, 26)
        Me.txtLongitude.TabIndex = 14
        Me.txtLongitude.Text = "-"
        '
        'txtLatitude
        '
        Me.txtLatitude.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatitude.Location = New System.Drawing.Point(106, 239)
        Me.txtLatitude.Name = "txtLatitude"
        Me.txtLatitude.Size = New System.Drawing.Size(112, 26)
        Me.txtLatitude.TabIndex = 13
        Me.txtLatitude.Text = "-"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(281, 406)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(73, 19)
        Me.Label45.TabIndex = 61
        Me.Label45.Text = "मासिक भाडे"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(15, 476)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 19)
        Me.Label26.TabIndex = 60
        Me.Label26.Text = "आधार क्रमांक"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(240, 276)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(87, 19)
        Me.Label44.TabIndex = 59
        Me.Label44.Text = "व्यापाराचे प्रकार"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(1, 276)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(93, 19)
        Me.Label43.TabIndex = 58
        Me.Label43.Text = "आस्थापनाचे नाव"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(243, 241)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(87, 19)
        Me.Label42.TabIndex = 57
        Me.Label42.Text = "Longitude"
        '
        'cmbOldUsage
        '
        Me.cmbOldUsage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOldUsage.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOldUsage.FormattingEnabled = True
        Me.cmbOldUsage.Items.AddRange(New Object() {"-", "Resi", "Non-Resi", "Mixed"})
        Me.cmbOldUsage.Location = New System.Drawing.Point(106, 146)
        Me.cmbOldUsage.Name = "cmbOldUsage"
        Me.cmbOldUsage.Size = New System.Drawing.Size(112, 28)
        Me.cmbOldUsage.TabIndex = 9
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(40, 147)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 19)
        Me.Label39.TabIndex = 55
        Me.Label39.Text = "जुने वापर"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(26, 241)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(71, 19)
        Me.Label38.TabIndex = 54
        Me.Label38.Text = "Latitude"
        '
        'txtAdhaarNo
        '
        Me.txtAdhaarNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdhaarNo.Location = New System.Drawing.Point(105, 475)
        Me.txtAdhaarNo.Name = "txtAdhaarNo"
        Me.txtAdhaarNo.Size = New System.Drawing.Size(339, 26)
        Me.txtAdhaarNo.TabIndex = 22
        Me.txtAdhaarNo.Text = "-"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(97, 499)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(0, 19)
        Me.Label10.TabIndex = 51
        '
        'txtOldCarpetArea
        '
        Me.txtOldCarpetArea.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldCarpetArea.Location = New System.Drawing.Point(335, 114)
        Me.txtOldCarpetArea.Name = "txtOldCarpetArea"
        Me.txtOldCarpetArea.Size = New System.Drawing.Size(109, 26)
        Me.txtOldCarpetArea.TabIndex = 8
        Me.txtOldCarpetArea.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(258, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 19)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "जुने क्षेत्रफळ"
        '
        'txtConstPlot
        '
        Me.txtConstPlot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstPlot.Location = New System.Drawing.Point(106, 207)
        Me.txtConstPlot.Name = "txtConstPlot"
        Me.txtConstPlot.Size = New System.Drawing.Size(112, 26)
        Me.txtConstPlot.TabIndex = 11
        Me.txtConstPlot.Text = "0"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(9, 206)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(85, 19)
        Me.Label37.TabIndex = 48
        Me.Label37.Text = "प्लॉटचे क्षेत्रफळ"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(219, 88)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 19)
        Me.Label25.TabIndex = 45
        Me.Label25.Text = "जुने करयोग्य मूल्य"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(27, 511)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 19)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "मोबाईल क्र."
        '
        'txtContactNo
        '
        Me.txtContactNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContactNo.Location = New System.Drawing.Point(105, 510)
        Me.txtContactNo.Name = "txtContactNo"
        Me.txtContactNo.Size = New System.Drawing.Size(339, 26)
        Me.txtContactNo.TabIndex = 23
        Me.txtContactNo.Text = "-"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 404)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 19)
        Me.Label23.TabIndex = 41
        Me.Label23.Text = "भाडेकरूचे नाव"
        '
        'txtBhadekaruName
        '
        Me.txtBhadekaruName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBhadekaruName.Location = New System.Drawing.Point(105, 403)
        Me.txtBhadekaruName.Name = "txtBhadekaruName"
        Me.txtBhadekaruName.Size = New System.Drawing.Size(172, 26)
        Me.txtBhadekaruName.TabIndex = 19
        Me.txtBhadekaruName.Text = "-"
        '
        'cmbZoneNo
        '
        Me.cmbZoneNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZoneNo.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZoneNo.FormattingEnabled = True
        Me.cmbZoneNo.Location = New System.Drawing.Point(106, 55)
        Me.cmbZoneNo.Name = "cmbZoneNo"
        Me.cmbZoneNo.Size = New System.Drawing.Size(112, 28)
        Me.cmbZoneNo.TabIndex = 3
        '
        'txtOpenLandArea
        '
        Me.txtOpenLandArea.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOpenLandArea.Location = New System.Drawing.Point(335, 207)
        Me.txtOpenLandArea.Name = "txtOpenLandArea"
        Me.txtOpenLandArea.Size = New System.Drawing.Size(109, 26)
        Me.txtOpenLandArea.TabIndex = 12
        Me.txtOpenLandArea.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(47, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "झोन क्र."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(252, 207)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 19)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "चटई क्षेत्रफळ"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(67, 445)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 19)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "पत्ता"
        '
        'txtOldPropertyTax
        '
        Me.txtOldPropertyTax.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldPropertyTax.Location = New System.Drawing.Point(106, 115)
        Me.txtOldPropertyTax.Name = "txtOldPropertyTax"
        Me.txtOldPropertyTax.Size = New System.Drawing.Size(112, 26)
        Me.txtOldPropertyTax.TabIndex = 7
        Me.txtOldPropertyTax.Text = "0"
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(105, 444)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(339, 26)
        Me.txtAddress.TabIndex = 21
        Me.txtAddress.Text = "-"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(49, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 19)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "जुने कर"
        '
        'txtOwnerName
        '
        Me.txtOwnerName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOwnerName.Location = New System.Drawing.Point(105, 334)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(339, 26)
        Me.txtOwnerName.TabIndex = 17
        Me.txtOwnerName.Text = "-"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(-5, 370)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(100, 19)
        Me.Label31.TabIndex = 18
        Me.Label31.Text = "भोगवटदाराचे नाव"
        '
        'txtTenantName
        '
        Me.txtTenantName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenantName.Location = New System.Drawing.Point(105, 369)
        Me.txtTenantName.Name = "txtTenantName"
        Me.txtTenantName.Size = New System.Drawing.Size(339, 26)
        Me.txtTenantName.TabIndex = 18
        Me.txtTenantName.Text = "-"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(17, 334)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(77, 19)
        Me.Label32.TabIndex = 16
        Me.Label32.Text = "मालकाचे नाव"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(281, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 19)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "वार्ड क्र."
        '
        'txtOldTaxableValue
        '
        Me.txtOldTaxableValue.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldTaxableValue.Location = New System.Drawing.Point(335, 86)
        Me.txtOldTaxableValue.Name = "txtOldTaxableValue"
        Me.txtOldTaxableValue.Size = New System.Drawing.Size(109, 23)
        Me.txtOldTaxableValue.TabIndex = 6
        Me.txtOldTaxableValue.Text = "0"
        '
        'txtNewPropertyNo
        '
        Me.txtNewPropertyNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewPropertyNo.Location = New System.Drawing.Point(335, 56)
        Me.txtNewPropertyNo.Name = "txtNewPropertyNo"
        Me.txtNewPropertyNo.Size = New System.Drawing.Size(109, 26)
        Me.txtNewPropertyNo.TabIndex = 4
        Me.txtNewPropertyNo.Text = "-"
        '
        'txtOldPropertyNo
        '
        Me.txtOldPropertyNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOldPropertyNo.Location = New System.Drawing.Point(106, 86)
        Me.txtOldPropertyNo.Name = "txtOldPropertyNo"
        Me.txtOldPropertyNo.Size = New System.Drawing.Size(112, 26)
        Me.txtOldPropertyNo.TabIndex = 5
        Me.txtOldPropertyNo.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 19)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "जुने मा. क्र."
        '
        'txtNewWardNo
        '
        Me.txtNewWardNo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewWardNo.Location = New System.Drawing.Point(335, 25)
        Me.txtNewWardNo.Name = "txtNewWardNo"
        Me.txtNewWardNo.Size = New System.Drawing.Size(109, 26)
        Me.txtNewWardNo.TabIndex = 2
        Me.txtNewWardNo.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(258, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 19)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "नवीन मा. क्र"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 19)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "अनाधिकृत बांधकाम ? "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(36, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 19)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "वापर परवानगी?"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(301, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 19)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "बांधकाम परवानगी?"
        '
        'chkLegal
        '
        Me.chkLegal.AutoSize = True
        Me.chkLegal.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLegal.Location = New System.Drawing.Point(142, 95)
        Me.chkLegal.Name = "chkLegal"
        Me.chkLegal.Size = New System.Drawing.Size(44, 20)
        Me.chkLegal.TabIndex = 29
        Me.chkLegal.Text = "gks;"
        Me.chkLegal.UseVisualStyleBackColor = True
        '
        'chkBuildingPermission
        '
        Me.chkBuildingPermission.AutoSize = True
        Me.chkBuildingPermission.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBuildingPermission.Location = New System.Drawing.Point(427, 95)
        Me.chkBuildingPermission.Name = "chkBuildingPermission"
        Me.chkBuildingPermission.Size = New System.Drawing.Size(44, 20)
        Me.chkBuildingPermission.TabIndex = 30
        Me.chkBuildingPermission.Text = "gks;"
        Me.chkBuildingPermission.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.cmbWadhiv)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.btnCancel)
        Me.GroupBox2.Controls.Add(Me.btnAddFloor)
        Me.GroupBox2.Controls.Add(Me.txtOuterArea)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtRentAmount)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.cmbFloorOccupantType)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.cmbFloorUsage)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.cmbConstructionType)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtConstructionYear)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cmbFloorNo)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(466, 265)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(579, 156)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Floor Information"
        '
        'cmbWadhiv
        '
        Me.cmbWadhiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWadhiv.FormattingEnabled = True
        Me.cmbWadhiv.Items.AddRange(New Object() {"Normal", "Wadhiv"})
        Me.cmbWadhiv.Location = New System.Drawing.Point(266, 122)
        Me.cmbWadhiv.Name = "cmbWadhiv"
        Me.cmbWadhiv.Size = New System.Drawing.Size(100, 21)
        Me.cmbWadhiv.TabIndex = 44
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(213, 122)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(46, 19)
        Me.Label22.TabIndex = 37
        Me.Label22.Text = "वाढीव?"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(23, 86)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 16)
        Me.Label21.TabIndex = 30
        Me.Label21.Text = "प्रकार"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(479, 116)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 29)
        Me.btnCancel.TabIndex = 46
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnAddFloor
        '
        Me.btnAddFloor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAddFloor.Location = New System.Drawing.Point(372, 116)
        Me.btnAddFloor.Name = "btnAddFloor"
        Me.btnAddFloor.Size = New System.Drawing.Size(101, 30)
        Me.btnAddFloor.TabIndex = 45
        Me.btnAddFloor.Text = "Add Floor"
        Me.btnAddFloor.UseVisualStyleBackColor = False
        '
        'txtOuterArea
        '
        Me.txtOuterArea.Location = New System.Drawing.Point(79, 122)
        Me.txtOuterArea.Name = "txtOuterArea"
        Me.txtOuterArea.Size = New System.Drawing.Size(100, 20)
        Me.txtOuterArea.TabIndex = 43
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(2, 124)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(69, 16)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "चटई क्षेत्रफळ"
        '
        'txtRentAmount
        '
        Me.txtRentAmount.Location = New System.Drawing.Point(472, 74)
        Me.txtRentAmount.Name = "txtRentAmount"
        Me.txtRentAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtRentAmount.TabIndex = 42
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(398, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(64, 16)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "मासिक भाडे"
        '
        'cmbFloorOccupantType
        '
        Me.cmbFloorOccupantType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFloorOccupantType.Font = New System.Drawing.Font("Kruti Dev 031", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFloorOccupantType.FormattingEnabled = True
        Me.cmbFloorOccupantType.Location = New System.Drawing.Point(266, 74)
        Me.cmbFloorOccupantType.Name = "cmbFloorOccupantType"
        Me.cmbFloorOccupantType.Size = New System.Drawing.Size(100, 26)
        Me.cmbFloorOccupantType.TabIndex = 41
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(215, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 16)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "मालकी"
        '
        'cmbFloorUsage
        '
        Me.cmbFloorUsage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFloorUsage.FormattingEnabled = True
        Me.cmbFloorUsage.Location = New System.Drawing.Point(79, 74)
        Me.cmbFloorUsage.Name = "cmbFloorUsage"
        Me.cmbFloorUsage.Size = New System.Drawing.Size(100, 21)
        Me.cmbFloorUsage.TabIndex = 40
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 16)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "उपयोगाचा"
        '
        'cmbConstructionType
        '
        Me.cmbConstructionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConstructionType.FormattingEnabled = True
        Me.cmbConstructionType.Location = New System.Drawing.Point(472, 30)
        Me.cmbConstructionType.Name = "cmbConstructionType"
        Me.cmbConstructionType.Size = New System.Drawing.Size(100, 21)
        Me.cmbConstructionType.TabIndex = 39
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(381, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 16)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "बांधकाम प्रकार"
        '
        'txtConstructionYear
        '
        Me.txtConstructionYear.Location = New System.Drawing.Point(266, 30)
        Me.txtConstructionYear.Name = "txtConstructionYear"
        Me.txtConstructionYear.Size = New System.Drawing.Size(100, 20)
        Me.txtConstructionYear.TabIndex = 38
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(188, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 16)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "बांधकाम वर्ष"
        '
        'cmbFloorNo
        '
        Me.cmbFloorNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFloorNo.FormattingEnabled = True
        Me.cmbFloorNo.Location = New System.Drawing.Point(79, 30)
        Me.cmbFloorNo.Name = "cmbFloorNo"
        Me.cmbFloorNo.Size = New System.Drawing.Size(100, 21)
        Me.cmbFloorNo.TabIndex = 37
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "फ्लोर क्र."
        '
        'lvFloors
        '
        Me.lvFloors.Location = New System.Drawing.Point(466, 428)
        Me.lvFloors.Name = "lvFloors"
        Me.lvFloors.Size = New System.Drawing.Size(579, 109)
        Me.lvFloors.TabIndex = 7
        Me.lvFloors.UseCompatibleStateImageBehavior = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSave.Location = New System.Drawing.Point(466, 541)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(583, 44)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog3"
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.FileName = "OpenFileDialog4"
        '
        'OpenFileDialog5
        '
        Me.OpenFileDialog5.FileName = "OpenFileDialog5"
        '
        'OpenFileDialog6
        '
        Me.OpenFileDialog6.FileName = "OpenFileDialog6"
        '
        'OpenFileDialog7
        '
        Me.OpenFileDialog7.FileName = "OpenFileDialog7"
        '
        'OpenFileDialog8
        '
        Me.OpenFileDialog8.FileName = "OpenFileDialog8"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.txtInternalRoad)
        Me.GroupBox3.Controls.Add(Me.txtMainRoad)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.chkChangeConst)
        Me.GroupBox3.Controls.Add(Me.chkChangeUsage)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.txtConstYear)
        Me.GroupBox3.Controls.Add(Me.chkUsagePerm)
        Me.GroupBox3.Controls.Add(Me.txtToilets)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.chkswalabh)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.cmbPipeSize)
        Me.GroupBox3.Controls.Add(Me.cmbWaterUsage)
        Me.GroupBox3.Controls.Add(Me.chkWaterConnection)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.chkLegal)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.chkBuildingPermission)
        Me.GroupBox3.Location = New System.Drawing.Point(467, 44)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GroupBox3.Size = New System.Drawing.Size(577, 215)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'txtInternalRoad
        '
        Me.txtInternalRoad.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInternalRoad.Location = New System.Drawing.Point(427, 187)
        Me.txtInternalRoad.Name = "txtInternalRoad"
        Me.txtInternalRoad.Size = New System.Drawing.Size(143, 26)
        Me.txtInternalRoad.TabIndex = 36
        Me.txtInternalRoad.Text = "-"
        '
        'txtMainRoad
        '
        Me.txtMainRoad.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMainRoad.Location = New System.Drawing.Point(142, 188)
        Me.txtMainRoad.Name = "txtMainRoad"
        Me.txtMainRoad.Size = New System.Drawing.Size(143, 26)
        Me.txtMainRoad.TabIndex = 35
        Me.txtMainRoad.Text = "-"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(339, 192)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 19)
        Me.Label28.TabIndex = 73
        Me.Label28.Text = "अंतर्गत रस्ता"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(63, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(61, 19)
        Me.Label27.TabIndex = 72
        Me.Label27.Text = "मुख्य रस्ता"
        '
        'chkChangeConst
        '
        Me.chkChangeConst.AutoSize = True
        Me.chkChangeConst.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChangeConst.Location = New System.Drawing.Point(427, 162)
        Me.chkChangeConst.Name = "chkChangeConst"
        Me.chkChangeConst.Size = New System.Drawing.Size(44, 20)
        Me.chkChangeConst.TabIndex = 34
        Me.chkChangeConst.Text = "gks;"
        Me.chkChangeConst.UseVisualStyleBackColor = True
        '
        'chkChangeUsage
        '
        Me.chkChangeUsage.AutoSize = True
        Me.chkChangeUsage.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChangeUsage.Location = New System.Drawing.Point(142, 163)
        Me.chkChangeUsage.Name = "chkChangeUsage"
        Me.chkChangeUsage.Size = New System.Drawing.Size(44, 20)
        Me.chkChangeUsage.TabIndex = 33
        Me.chkChangeUsage.Text = "gks;"
        Me.chkChangeUsage.UseVisualStyleBackColor = True
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(317, 162)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(90, 19)
        Me.Label54.TabIndex = 71
        Me.Label54.Text = "बांधकाम बदल ?"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(43, 162)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(83, 19)
        Me.Label53.TabIndex = 70
        Me.Label53.Text = "वापरात बदल ?"
        '
        'txtConstYear
        '
        Me.txtConstYear.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstYear.Location = New System.Drawing.Point(427, 128)
        Me.txtConstYear.Name = "txtConstYear"
        Me.txtConstYear.Size = New System.Drawing.Size(143, 26)
        Me.txtConstYear.TabIndex = 32
        Me.txtConstYear.Text = "-"
        '
        'chkUsagePerm
        '
        Me.chkUsagePerm.AutoSize = True
        Me.chkUsagePerm.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUsagePerm.Location = New System.Drawing.Point(142, 132)
        Me.chkUsagePerm.Name = "chkUsagePerm"
        Me.chkUsagePerm.Size = New System.Drawing.Size(44, 20)
        Me.chkUsagePerm.TabIndex = 31
        Me.chkUsagePerm.Text = "gks;"
        Me.chkUsagePerm.UseVisualStyleBackColor = True
        '
        'txtToilets
        '
        Me.txtToilets.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToilets.Location = New System.Drawing.Point(142, 56)
        Me.txtToilets.Name = "txtToilets"
        Me.txtToilets.Size = New System.Drawing.Size(55, 26)
        Me.txtToilets.TabIndex = 27
        Me.txtToilets.Text = "0"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(287, 129)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(122, 19)
        Me.Label51.TabIndex = 69
        Me.Label51.Text = "बांधकाम परवानगी वर्ष"
        '
        'chkswalabh
        '
        Me.chkswalabh.AutoSize = True
        Me.chkswalabh.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkswalabh.Location = New System.Drawing.Point(427, 59)
        Me.chkswalabh.Name = "chkswalabh"
        Me.chkswalabh.Size = New System.Drawing.Size(44, 20)
        Me.chkswalabh.TabIndex = 28
        Me.chkswalabh.Text = "gks;"
        Me.chkswalabh.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(241, 59)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(166, 19)
        Me.Label50.TabIndex = 67
        Me.Label50.Text = "स्व. म.अभि.अ.लाभ घेतला आहे?"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(9, 59)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(97, 19)
        Me.Label49.TabIndex = 66
        Me.Label49.Text = "शौचालयची संख्या"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(424, 25)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(74, 16)
        Me.Label48.TabIndex = 65
        Me.Label48.Text = "पाईपची साईज"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(220, 25)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(88, 19)
        Me.Label47.TabIndex = 64
        Me.Label47.Text = "पाण्याचा वापर ?"
        '
        'cmbPipeSize
        '
        Me.cmbPipeSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPipeSize.FormattingEnabled = True
        Me.cmbPipeSize.Items.AddRange(New Object() {"-", "0.5 inch", "0.75 inch", "1 inch", "1.5 inch", "2 inch"})
        Me.cmbPipeSize.Location = New System.Drawing.Point(506, 26)
        Me.cmbPipeSize.Name = "cmbPipeSize"
        Me.cmbPipeSize.Size = New System.Drawing.Size(65, 21)
        Me.cmbPipeSize.TabIndex = 26
        '
        'cmbWaterUsage
        '
        Me.cmbWaterUsage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWaterUsage.FormattingEnabled = True
        Me.cmbWaterUsage.Items.AddRange(New Object() {"-", "Resi", "Non-Resi"})
        Me.cmbWaterUsage.Location = New System.Drawing.Point(308, 25)
        Me.cmbWaterUsage.Name = "cmbWaterUsage"
        Me.cmbWaterUsage.Size = New System.Drawing.Size(100, 21)
        Me.cmbWaterUsage.TabIndex = 25
        '
        'chkWaterConnection
        '
        Me.chkWaterConnection.AutoSize = True
        Me.chkWaterConnection.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWaterConnection.Location = New System.Drawing.Point(142, 25)
        Me.chkWaterConnection.Name = "chkWaterConnection"
        Me.chkWaterConnection.Size = New System.Drawing.Size(44, 20)
        Me.chkWaterConnection.TabIndex = 24
        Me.chkWaterConnection.Text = "gks;"
        Me.chkWaterConnection.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(9, 25)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(117, 19)
        Me.Label46.TabIndex = 38
        Me.Label46.Text = "न.पा. ची नळ जोडणी?"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(19, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 16)
        Me.Label29.TabIndex = 15
        Me.Label29.Text = "PropertyType"
        '
        'cmbPropertyType
        '
        Me.cmbPropertyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPropertyType.FormattingEnabled = True
        Me.cmbPropertyType.Items.AddRange(New Object() {"OpenPlot", "Residential", "Shop", "NagarParishad", "Educational", "Temple", "WeddingHall", "Gotha", "Bank", "Hotel", "BuddhVihar", "Hostel", "GovtInst", "Hospital", "Godown", "MobileTower", "Tower", "Mosque", "OpenTerrace", "Parking", "Industrial", "Toilet", "Gurudwara", "Garage", "Church"})
        Me.cmbPropertyType.Location = New System.Drawing.Point(119, 9)
        Me.cmbPropertyType.Name = "cmbPropertyType"
        Me.cmbPropertyType.Size = New System.Drawing.Size(121, 21)
        Me.cmbPropertyType.TabIndex = 16
        '
        'chkNewAssessment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1066, 622)
        Me.Controls.Add(Me.cmbPropertyType)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lvFloors)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "chkNewAssessment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add New Property"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

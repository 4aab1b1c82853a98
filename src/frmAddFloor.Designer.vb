<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddFloor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label21 = New System.Windows.Forms.Label
        Me.btnAddFloor = New System.Windows.Forms.Button
        Me.txtOuterArea = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtRentAmount = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbFloorOccupantType = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.cmbFloorUsage = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmbConstructionType = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtConstructionYear = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmbFloorNo = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbWadhiv = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(58, 126)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 26)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "izdkj"
        '
        'btnAddFloor
        '
        Me.btnAddFloor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAddFloor.Location = New System.Drawing.Point(259, 280)
        Me.btnAddFloor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAddFloor.Name = "btnAddFloor"
        Me.btnAddFloor.Size = New System.Drawing.Size(296, 46)
        Me.btnAddFloor.TabIndex = 46
        Me.btnAddFloor.Text = "Add Floor"
        Me.btnAddFloor.UseVisualStyleBackColor = False
        '
        'txtOuterArea
        '
        Me.txtOuterArea.Location = New System.Drawing.Point(124, 180)
        Me.txtOuterArea.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtOuterArea.Name = "txtOuterArea"
        Me.txtOuterArea.Size = New System.Drawing.Size(148, 26)
        Me.txtOuterArea.TabIndex = 45
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(27, 185)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 26)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "pVbZ {ks="
        '
        'txtRentAmount
        '
        Me.txtRentAmount.Location = New System.Drawing.Point(732, 108)
        Me.txtRentAmount.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtRentAmount.Name = "txtRentAmount"
        Me.txtRentAmount.Size = New System.Drawing.Size(148, 26)
        Me.txtRentAmount.TabIndex = 44
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(632, 111)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(98, 26)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "ekfld HkkMs"
        '
        'cmbFloorOccupantType
        '
        Me.cmbFloorOccupantType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFloorOccupantType.Font = New System.Drawing.Font("Kruti Dev 031", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFloorOccupantType.FormattingEnabled = True
        Me.cmbFloorOccupantType.Location = New System.Drawing.Point(423, 108)
        Me.cmbFloorOccupantType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbFloorOccupantType.Name = "cmbFloorOccupantType"
        Me.cmbFloorOccupantType.Size = New System.Drawing.Size(148, 34)
        Me.cmbFloorOccupantType.TabIndex = 43
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(356, 112)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 26)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "ekydh"
        '
        'cmbFloorUsage
        '
        Me.cmbFloorUsage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFloorUsage.FormattingEnabled = True
        Me.cmbFloorUsage.Location = New System.Drawing.Point(124, 108)
        Me.cmbFloorUsage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbFloorUsage.Name = "cmbFloorUsage"
        Me.cmbFloorUsage.Size = New System.Drawing.Size(148, 28)
        Me.cmbFloorUsage.TabIndex = 42
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(28, 103)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 26)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "mi;ksxkpk"
        '
        'cmbConstructionType
        '
        Me.cmbConstructionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConstructionType.FormattingEnabled = True
        Me.cmbConstructionType.Location = New System.Drawing.Point(732, 40)
        Me.cmbConstructionType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbConstructionType.Name = "cmbConstructionType"
        Me.cmbConstructionType.Size = New System.Drawing.Size(148, 28)
        Me.cmbConstructionType.TabIndex = 41
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(579, 43)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(151, 26)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "cka/kdkekpk izdkj "
        '
        'txtConstructionYear
        '
        Me.txtConstructionYear.Location = New System.Drawing.Point(423, 40)
        Me.txtConstructionYear.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtConstructionYear.Name = "txtConstructionYear"
        Me.txtConstructionYear.Size = New System.Drawing.Size(148, 26)
        Me.txtConstructionYear.TabIndex = 39
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(302, 45)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 26)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "cka/kdke o""kZ "
        '
        'cmbFloorNo
        '
        Me.cmbFloorNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFloorNo.FormattingEnabled = True
        Me.cmbFloorNo.Location = New System.Drawing.Point(124, 40)
        Me.cmbFloorNo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbFloorNo.Name = "cmbFloorNo"
        Me.cmbFloorNo.Size = New System.Drawing.Size(148, 28)
        Me.cmbFloorNo.TabIndex = 38
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Kruti Dev 031", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(39, 45)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 26)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "¶y®j dz"
        '
        'cmbWadhiv
        '
        Me.cmbWadhiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWadhiv.FormattingEnabled = True
        Me.cmbWadhiv.Items.AddRange(New Object() {"Normal", "Wadhiv"})
        Me.cmbWadhiv.Location = New System.Drawing.Point(423, 180)
        Me.cmbWadhiv.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbWadhiv.Name = "cmbWadhiv"
        Me.cmbWadhiv.Size = New System.Drawing.Size(148, 28)
        Me.cmbWadhiv.TabIndex = 49
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(343, 179)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 25)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "वाढीव?"
        '
        'frmAddFloor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(907, 412)
        Me.Controls.Add(Me.cmbWadhiv)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btnAddFloor)
        Me.Controls.Add(Me.txtOuterArea)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtRentAmount)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.cmbFloorOccupantType)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbFloorUsage)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmbConstructionType)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtConstructionYear)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbFloorNo)
        Me.Controls.Add(Me.Label13)
        Me.Name = "frmAddFloor"
        Me.Text = "frmAddFloor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnAddFloor As System.Windows.Forms.Button
    Friend WithEvents txtOuterArea As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRentAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbFloorOccupantType As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbFloorUsage As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbConstructionType As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtConstructionYear As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbFloorNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbWadhiv As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class

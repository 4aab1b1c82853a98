<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRevaluationForm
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPropertyNo = New System.Windows.Forms.TextBox()
        Me.cmbWardNo = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDataPropNo = New System.Windows.Forms.TextBox()
        Me.txtOldOwnerName = New System.Windows.Forms.TextBox()
        Me.txtOldOccupierName = New System.Windows.Forms.TextBox()
        Me.txtOldPropertyAddress = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtPropertyAddress = New System.Windows.Forms.TextBox()
        Me.txtOccupierName = New System.Windows.Forms.TextBox()
        Me.txtOwnerName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dgvPropertyList = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvPropertyList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.cmbWardNo)
        Me.GroupBox1.Controls.Add(Me.txtPropertyNo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 22)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1088, 122)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtOldPropertyAddress)
        Me.GroupBox2.Controls.Add(Me.txtOldOccupierName)
        Me.GroupBox2.Controls.Add(Me.txtOldOwnerName)
        Me.GroupBox2.Controls.Add(Me.txtDataPropNo)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 163)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(529, 319)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Current Data"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ward No. "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(293, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Property No."
        '
        'txtPropertyNo
        '
        Me.txtPropertyNo.Location = New System.Drawing.Point(414, 45)
        Me.txtPropertyNo.Name = "txtPropertyNo"
        Me.txtPropertyNo.Size = New System.Drawing.Size(221, 22)
        Me.txtPropertyNo.TabIndex = 3
        '
        'cmbWardNo
        '
        Me.cmbWardNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWardNo.FormattingEnabled = True
        Me.cmbWardNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16"})
        Me.cmbWardNo.Location = New System.Drawing.Point(124, 45)
        Me.cmbWardNo.Name = "cmbWardNo"
        Me.cmbWardNo.Size = New System.Drawing.Size(121, 24)
        Me.cmbWardNo.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(704, 38)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(163, 37)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Search"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(51, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Owner Name"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(35, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Occupier Name"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 227)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Property Address"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(53, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Property No."
        '
        'txtDataPropNo
        '
        Me.txtDataPropNo.Location = New System.Drawing.Point(160, 68)
        Me.txtDataPropNo.Name = "txtDataPropNo"
        Me.txtDataPropNo.ReadOnly = True
        Me.txtDataPropNo.Size = New System.Drawing.Size(145, 22)
        Me.txtDataPropNo.TabIndex = 6
        '
        'txtOldOwnerName
        '
        Me.txtOldOwnerName.Location = New System.Drawing.Point(160, 122)
        Me.txtOldOwnerName.Name = "txtOldOwnerName"
        Me.txtOldOwnerName.ReadOnly = True
        Me.txtOldOwnerName.Size = New System.Drawing.Size(281, 22)
        Me.txtOldOwnerName.TabIndex = 10
        '
        'txtOldOccupierName
        '
        Me.txtOldOccupierName.Location = New System.Drawing.Point(160, 171)
        Me.txtOldOccupierName.Name = "txtOldOccupierName"
        Me.txtOldOccupierName.ReadOnly = True
        Me.txtOldOccupierName.Size = New System.Drawing.Size(281, 22)
        Me.txtOldOccupierName.TabIndex = 11
        '
        'txtOldPropertyAddress
        '
        Me.txtOldPropertyAddress.Location = New System.Drawing.Point(160, 222)
        Me.txtOldPropertyAddress.Name = "txtOldPropertyAddress"
        Me.txtOldPropertyAddress.ReadOnly = True
        Me.txtOldPropertyAddress.Size = New System.Drawing.Size(363, 22)
        Me.txtOldPropertyAddress.TabIndex = 12
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtPropertyAddress)
        Me.GroupBox3.Controls.Add(Me.txtOccupierName)
        Me.GroupBox3.Controls.Add(Me.txtOwnerName)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(580, 163)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(529, 319)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "New Data"
        '
        'txtPropertyAddress
        '
        Me.txtPropertyAddress.Location = New System.Drawing.Point(160, 222)
        Me.txtPropertyAddress.Name = "txtPropertyAddress"
        Me.txtPropertyAddress.Size = New System.Drawing.Size(363, 22)
        Me.txtPropertyAddress.TabIndex = 12
        '
        'txtOccupierName
        '
        Me.txtOccupierName.Location = New System.Drawing.Point(160, 171)
        Me.txtOccupierName.Name = "txtOccupierName"
        Me.txtOccupierName.Size = New System.Drawing.Size(281, 22)
        Me.txtOccupierName.TabIndex = 11
        '
        'txtOwnerName
        '
        Me.txtOwnerName.Location = New System.Drawing.Point(160, 122)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(281, 22)
        Me.txtOwnerName.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 227)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 17)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Property Address"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(35, 176)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 17)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Occupier Name"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(51, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 17)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Owner Name"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dgvPropertyList)
        Me.GroupBox4.Location = New System.Drawing.Point(21, 489)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(1088, 219)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Floor List"
        '
        'dgvPropertyList
        '
        Me.dgvPropertyList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPropertyList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPropertyList.Location = New System.Drawing.Point(4, 19)
        Me.dgvPropertyList.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvPropertyList.Name = "dgvPropertyList"
        Me.dgvPropertyList.Size = New System.Drawing.Size(1080, 196)
        Me.dgvPropertyList.TabIndex = 0
        '
        'frmRevaluationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1136, 739)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmRevaluationForm"
        Me.Text = "frmRevaluationForm"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgvPropertyList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPropertyNo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbWardNo As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtOldPropertyAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtOldOccupierName As System.Windows.Forms.TextBox
    Friend WithEvents txtOldOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents txtDataPropNo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPropertyAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtOccupierName As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvPropertyList As System.Windows.Forms.DataGridView
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.OthersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddNewPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListPropertyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RevaluationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GenerateTaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualBillGenerationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstObjectionListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondObjectionListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BillCollectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CollectBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListCollectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateTaxesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial Narrow", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OthersToolStripMenuItem, Me.AddNewPropertyToolStripMenuItem, Me.BillToolStripMenuItem, Me.PrintToolStripMenuItem, Me.BillCollectionToolStripMenuItem1, Me.ReportToolStripMenuItem, Me.UpdateTaxesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1079, 31)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OthersToolStripMenuItem
        '
        Me.OthersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsersToolStripMenuItem, Me.SettingToolStripMenuItem, Me.LogoutToolStripMenuItem})
        Me.OthersToolStripMenuItem.Name = "OthersToolStripMenuItem"
        Me.OthersToolStripMenuItem.Size = New System.Drawing.Size(69, 27)
        Me.OthersToolStripMenuItem.Text = "Master"
        '
        'UsersToolStripMenuItem
        '
        Me.UsersToolStripMenuItem.Name = "UsersToolStripMenuItem"
        Me.UsersToolStripMenuItem.Size = New System.Drawing.Size(128, 28)
        Me.UsersToolStripMenuItem.Text = "Users"
        '
        'SettingToolStripMenuItem
        '
        Me.SettingToolStripMenuItem.Name = "SettingToolStripMenuItem"
        Me.SettingToolStripMenuItem.Size = New System.Drawing.Size(128, 28)
        Me.SettingToolStripMenuItem.Text = "Setting"
        '
        'LogoutToolStripMenuItem
        '
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Size = New System.Drawing.Size(128, 28)
        Me.LogoutToolStripMenuItem.Text = "Logout"
        '
        'AddNewPropertyToolStripMenuItem
        '
        Me.AddNewPropertyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PropertyToolStripMenuItem, Me.ListPropertyToolStripMenuItem, Me.RevaluationToolStripMenuItem})
        Me.AddNewPropertyToolStripMenuItem.Name = "AddNewPropertyToolStripMenuItem"
        Me.AddNewPropertyToolStripMenuItem.Size = New System.Drawing.Size(146, 27)
        Me.AddNewPropertyToolStripMenuItem.Text = "Property Manager"
        '
        'PropertyToolStripMenuItem
        '
        Me.PropertyToolStripMenuItem.Name = "PropertyToolStripMenuItem"
        Me.PropertyToolStripMenuItem.Size = New System.Drawing.Size(204, 28)
        Me.PropertyToolStripMenuItem.Text = "Add New Property"
        '
        'ListPropertyToolStripMenuItem
        '
        Me.ListPropertyToolStripMenuItem.Name = "ListPropertyToolStripMenuItem"
        Me.ListPropertyToolStripMenuItem.Size = New System.Drawing.Size(204, 28)
        Me.ListPropertyToolStripMenuItem.Text = "List Property"
        '
        'RevaluationToolStripMenuItem
        '
        Me.RevaluationToolStripMenuItem.Name = "RevaluationToolStripMenuItem"
        Me.RevaluationToolStripMenuItem.Size = New System.Drawing.Size(204, 28)
        Me.RevaluationToolStripMenuItem.Text = "Revaluation"
        '
        'BillToolStripMenuItem
        '
        Me.BillToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BillListToolStripMenuItem, Me.GenerateTaxToolStripMenuItem, Me.ManualBillGenerationToolStripMenuItem})
        Me.BillToolStripMenuItem.Name = "BillToolStripMenuItem"
        Me.BillToolStripMenuItem.Size = New System.Drawing.Size(122, 27)
        Me.BillToolStripMenuItem.Text = "Bill Generation"
        '
        'BillListToolStripMenuItem
        '
        Me.BillListToolStripMenuItem.Name = "BillListToolStripMenuItem"
        Me.BillListToolStripMenuItem.Size = New System.Drawing.Size(236, 28)
        Me.BillListToolStripMenuItem.Text = "Bill List"
        '
        'GenerateTaxToolStripMenuItem
        '
        Me.GenerateTaxToolStripMenuItem.Name = "GenerateTaxToolStripMenuItem"
        Me.GenerateTaxToolStripMenuItem.Size = New System.Drawing.Size(236, 28)
        Me.GenerateTaxToolStripMenuItem.Text = "Generate Bill"
        '
        'ManualBillGenerationToolStripMenuItem
        '
        Me.ManualBillGenerationToolStripMenuItem.Name = "ManualBillGenerationToolStripMenuItem"
        Me.ManualBillGenerationToolStripMenuItem.Size = New System.Drawing.Size(236, 28)
        Me.ManualBillGenerationToolStripMenuItem.Text = "Manual Bill Generation"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstObjectionListToolStripMenuItem, Me.SecondObjectionListToolStripMenuItem})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(181, 27)
        Me.PrintToolStripMenuItem.Text = "Suggestion & Objections"
        '
        'FirstObjectionListToolStripMenuItem
        '
        Me.FirstObjectionListToolStripMenuItem.Name = "FirstObjectionListToolStripMenuItem"
        Me.FirstObjectionListToolStripMenuItem.Size = New System.Drawing.Size(230, 28)
        Me.FirstObjectionListToolStripMenuItem.Text = "First Objection List"
        '
        'SecondObjectionListToolStripMenuItem
        '
        Me.SecondObjectionListToolStripMenuItem.Name = "SecondObjectionListToolStripMenuItem"
        Me.SecondObjectionListToolStripMenuItem.Size = New System.Drawing.Size(230, 28)
        Me.SecondObjectionListToolStripMenuItem.Text = "Second Objection List"
        '
        'BillCollectionToolStripMenuItem1
        '
        Me.BillCollectionToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CollectBillToolStripMenuItem, Me.ListCollectionToolStripMenuItem})
        Me.BillCollectionToolStripMenuItem1.Name = "BillCollectionToolStripMenuItem1"
        Me.BillCollectionToolStripMenuItem1.Size = New System.Drawing.Size(112, 27)
        Me.BillCollectionToolStripMenuItem1.Text = "Bill Collection"
        '
        'CollectBillToolStripMenuItem
        '
        Me.CollectBillToolStripMenuItem.Name = "CollectBillToolStripMenuItem"
        Me.CollectBillToolStripMenuItem.Size = New System.Drawing.Size(174, 28)
        Me.CollectBillToolStripMenuItem.Text = "Collect Bill"
        '
        'ListCollectionToolStripMenuItem
        '
        Me.ListCollectionToolStripMenuItem.Name = "ListCollectionToolStripMenuItem"
        Me.ListCollectionToolStripMenuItem.Size = New System.Drawing.Size(174, 28)
        Me.ListCollectionToolStripMenuItem.Text = "List Collection"
        '
        'ReportToolStripMenuItem
        '
        Me.ReportToolStripMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReportsToolStripMenuItem})
        Me.ReportToolStripMenuItem.Name = "ReportToolStripMenuItem"
        Me.ReportToolStripMenuItem.Size = New System.Drawing.Size(68, 27)
        Me.ReportToolStripMenuItem.Text = "Report"
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(134, 28)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'UpdateTaxesToolStripMenuItem
        '
        Me.UpdateTaxesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageToolStripMenuItem})
        Me.UpdateTaxesToolStripMenuItem.Name = "UpdateTaxesToolStripMenuItem"
        Me.UpdateTaxesToolStripMenuItem.Size = New System.Drawing.Size(119, 27)
        Me.UpdateTaxesToolStripMenuItem.Text = "Update Taxes"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(348, 96)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 31)
        Me.Label1.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(1012, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(933, 9)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Welcome"
        '
        'ImageToolStripMenuItem
        '
        Me.ImageToolStripMenuItem.Name = "ImageToolStripMenuItem"
        Me.ImageToolStripMenuItem.Size = New System.Drawing.Size(152, 28)
        Me.ImageToolStripMenuItem.Text = "Image"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.logo
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1079, 479)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmMain"
        Me.Text = "Aldenor Municipal Council"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AddNewPropertyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListPropertyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OthersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateTaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstObjectionListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondObjectionListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BillCollectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollectBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListCollectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualBillGenerationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateTaxesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevaluationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class

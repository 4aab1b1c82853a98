<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TotalSummary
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
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.txtPropertyTax = New System.Windows.Forms.TextBox()
        Me.txtServiceTax = New System.Windows.Forms.TextBox()
        Me.txtEducCess = New System.Windows.Forms.TextBox()
        Me.txtTreeTax = New System.Windows.Forms.TextBox()
        Me.txtFireTax = New System.Windows.Forms.TextBox()
        Me.txtGrandTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtComSer = New System.Windows.Forms.TextBox()
        Me.txtComEdu = New System.Windows.Forms.TextBox()
        Me.txtComTree = New System.Windows.Forms.TextBox()
        Me.txtComFire = New System.Windows.Forms.TextBox()
        Me.txtComGross = New System.Windows.Forms.TextBox()
        Me.txtComProp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.CrystalReportViewer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(1688, 788)
        Me.CrystalReportViewer1.TabIndex = 0
        Me.CrystalReportViewer1.ToolPanelWidth = 300
        '
        'txtPropertyTax
        '
        Me.txtPropertyTax.Location = New System.Drawing.Point(764, 0)
        Me.txtPropertyTax.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtPropertyTax.Name = "txtPropertyTax"
        Me.txtPropertyTax.Size = New System.Drawing.Size(124, 26)
        Me.txtPropertyTax.TabIndex = 1
        '
        'txtServiceTax
        '
        Me.txtServiceTax.Location = New System.Drawing.Point(927, 0)
        Me.txtServiceTax.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtServiceTax.Name = "txtServiceTax"
        Me.txtServiceTax.Size = New System.Drawing.Size(124, 26)
        Me.txtServiceTax.TabIndex = 2
        '
        'txtEducCess
        '
        Me.txtEducCess.Location = New System.Drawing.Point(1082, 0)
        Me.txtEducCess.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtEducCess.Name = "txtEducCess"
        Me.txtEducCess.Size = New System.Drawing.Size(124, 26)
        Me.txtEducCess.TabIndex = 3
        '
        'txtTreeTax
        '
        Me.txtTreeTax.Location = New System.Drawing.Point(1252, 0)
        Me.txtTreeTax.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtTreeTax.Name = "txtTreeTax"
        Me.txtTreeTax.Size = New System.Drawing.Size(124, 26)
        Me.txtTreeTax.TabIndex = 4
        '
        'txtFireTax
        '
        Me.txtFireTax.Location = New System.Drawing.Point(1412, 0)
        Me.txtFireTax.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtFireTax.Name = "txtFireTax"
        Me.txtFireTax.Size = New System.Drawing.Size(124, 26)
        Me.txtFireTax.TabIndex = 5
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.Location = New System.Drawing.Point(1576, 0)
        Me.txtGrandTotal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.Size = New System.Drawing.Size(124, 26)
        Me.txtGrandTotal.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(723, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "PT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(898, 5)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 20)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "ST"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1048, 5)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "ET"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1216, 5)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "TT"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1388, 5)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 20)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "FT"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1546, 11)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "GK"
        '
        'txtComSer
        '
        Me.txtComSer.Location = New System.Drawing.Point(927, 55)
        Me.txtComSer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtComSer.Name = "txtComSer"
        Me.txtComSer.Size = New System.Drawing.Size(124, 26)
        Me.txtComSer.TabIndex = 13
        '
        'txtComEdu
        '
        Me.txtComEdu.Location = New System.Drawing.Point(1082, 55)
        Me.txtComEdu.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtComEdu.Name = "txtComEdu"
        Me.txtComEdu.Size = New System.Drawing.Size(124, 26)
        Me.txtComEdu.TabIndex = 14
        '
        'txtComTree
        '
        Me.txtComTree.Location = New System.Drawing.Point(1252, 55)
        Me.txtComTree.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtComTree.Name = "txtComTree"
        Me.txtComTree.Size = New System.Drawing.Size(124, 26)
        Me.txtComTree.TabIndex = 15
        '
        'txtComFire
        '
        Me.txtComFire.Location = New System.Drawing.Point(1412, 55)
        Me.txtComFire.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtComFire.Name = "txtComFire"
        Me.txtComFire.Size = New System.Drawing.Size(124, 26)
        Me.txtComFire.TabIndex = 16
        '
        'txtComGross
        '
        Me.txtComGross.Location = New System.Drawing.Point(1576, 55)
        Me.txtComGross.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtComGross.Name = "txtComGross"
        Me.txtComGross.Size = New System.Drawing.Size(124, 26)
        Me.txtComGross.TabIndex = 17
        '
        'txtComProp
        '
        Me.txtComProp.Location = New System.Drawing.Point(764, 55)
        Me.txtComProp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtComProp.Name = "txtComProp"
        Me.txtComProp.Size = New System.Drawing.Size(124, 26)
        Me.txtComProp.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(723, 58)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 20)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "MN"
        '
        'TotalSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1688, 788)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtComProp)
        Me.Controls.Add(Me.txtComGross)
        Me.Controls.Add(Me.txtComFire)
        Me.Controls.Add(Me.txtComTree)
        Me.Controls.Add(Me.txtComEdu)
        Me.Controls.Add(Me.txtComSer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtGrandTotal)
        Me.Controls.Add(Me.txtFireTax)
        Me.Controls.Add(Me.txtTreeTax)
        Me.Controls.Add(Me.txtEducCess)
        Me.Controls.Add(Me.txtServiceTax)
        Me.Controls.Add(Me.txtPropertyTax)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "TotalSummary"
        Me.Text = "Prarup Yadi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents txtPropertyTax As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceTax As System.Windows.Forms.TextBox
    Friend WithEvents txtEducCess As System.Windows.Forms.TextBox
    Friend WithEvents txtTreeTax As System.Windows.Forms.TextBox
    Friend WithEvents txtFireTax As System.Windows.Forms.TextBox
    Friend WithEvents txtGrandTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtComSer As System.Windows.Forms.TextBox
    Friend WithEvents txtComEdu As System.Windows.Forms.TextBox
    Friend WithEvents txtComTree As System.Windows.Forms.TextBox
    Friend WithEvents txtComFire As System.Windows.Forms.TextBox
    Friend WithEvents txtComGross As System.Windows.Forms.TextBox
    Friend WithEvents txtComProp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class

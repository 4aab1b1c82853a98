<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportFilter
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
        Me.txtFormNo = New System.Windows.Forms.TextBox()
        Me.btnViewReportByWard = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtWardNo = New System.Windows.Forms.TextBox()
        Me.btnViewReportByFormNo = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtForm2 = New System.Windows.Forms.TextBox()
        Me.cmbReportType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtImagePath = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtFormNo
        '
        Me.txtFormNo.Location = New System.Drawing.Point(167, 150)
        Me.txtFormNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFormNo.Name = "txtFormNo"
        Me.txtFormNo.Size = New System.Drawing.Size(72, 22)
        Me.txtFormNo.TabIndex = 6
        '
        'btnViewReportByWard
        '
        Me.btnViewReportByWard.Location = New System.Drawing.Point(364, 110)
        Me.btnViewReportByWard.Margin = New System.Windows.Forms.Padding(4)
        Me.btnViewReportByWard.Name = "btnViewReportByWard"
        Me.btnViewReportByWard.Size = New System.Drawing.Size(107, 30)
        Me.btnViewReportByWard.TabIndex = 4
        Me.btnViewReportByWard.Text = "Print"
        Me.btnViewReportByWard.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 110)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Prabhag Number"
        '
        'txtWardNo
        '
        Me.txtWardNo.Location = New System.Drawing.Point(167, 110)
        Me.txtWardNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtWardNo.Name = "txtWardNo"
        Me.txtWardNo.Size = New System.Drawing.Size(171, 22)
        Me.txtWardNo.TabIndex = 3
        '
        'btnViewReportByFormNo
        '
        Me.btnViewReportByFormNo.Location = New System.Drawing.Point(364, 147)
        Me.btnViewReportByFormNo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnViewReportByFormNo.Name = "btnViewReportByFormNo"
        Me.btnViewReportByFormNo.Size = New System.Drawing.Size(107, 30)
        Me.btnViewReportByFormNo.TabIndex = 8
        Me.btnViewReportByFormNo.Text = "Print"
        Me.btnViewReportByFormNo.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Calculation Sheet", "Prarup Yadi", "119 Notice", "150 Notice / Bill", "TotalSummary", "120 Notice", "Notice-44", "YadiBackPage", "CollectionRegister", "SecondObjectioNotice", "AssessmentNakal", "DemandRegister", "DemandRegisterPage2"})
        Me.ComboBox1.Location = New System.Drawing.Point(167, 16)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(303, 24)
        Me.ComboBox1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Report Type"
        '
        'txtForm2
        '
        Me.txtForm2.Location = New System.Drawing.Point(260, 150)
        Me.txtForm2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtForm2.Name = "txtForm2"
        Me.txtForm2.Size = New System.Drawing.Size(78, 22)
        Me.txtForm2.TabIndex = 7
        '
        'cmbReportType
        '
        Me.cmbReportType.FormattingEnabled = True
        Me.cmbReportType.Items.AddRange(New Object() {"PropertyId", "FormNumber", "ObjectionId"})
        Me.cmbReportType.Location = New System.Drawing.Point(37, 150)
        Me.cmbReportType.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbReportType.Name = "cmbReportType"
        Me.cmbReportType.Size = New System.Drawing.Size(108, 24)
        Me.cmbReportType.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(60, 65)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 17)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Image Path"
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(167, 62)
        Me.txtImagePath.Margin = New System.Windows.Forms.Padding(4)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(303, 22)
        Me.txtImagePath.TabIndex = 2
        '
        'frmReportFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 254)
        Me.Controls.Add(Me.txtImagePath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbReportType)
        Me.Controls.Add(Me.txtForm2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.btnViewReportByFormNo)
        Me.Controls.Add(Me.txtWardNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnViewReportByWard)
        Me.Controls.Add(Me.txtFormNo)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReportFilter"
        Me.Text = "Reports"
        Me.TransparencyKey = System.Drawing.Color.Transparent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFormNo As System.Windows.Forms.TextBox
    Friend WithEvents btnViewReportByWard As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWardNo As System.Windows.Forms.TextBox
    Friend WithEvents btnViewReportByFormNo As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtForm2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbReportType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtImagePath As System.Windows.Forms.TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddSecondObjection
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtApplicationDate = New System.Windows.Forms.TextBox()
        Me.txtApplicationBy = New System.Windows.Forms.TextBox()
        Me.txtRemark = New System.Windows.Forms.TextBox()
        Me.txtHearingDate = New System.Windows.Forms.TextBox()
        Me.txtHearingTime = New System.Windows.Forms.TextBox()
        Me.btnAddObjection = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOutWardNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(146, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "अर्ज दिनांक"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(115, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 25)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "अतिरिक्त माहिती"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(123, 406)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 25)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "सुनावणी तारीख"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(138, 487)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 25)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "सुनावणी वेळ"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(129, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 25)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "अर्जदाराचे नाव"
        '
        'txtApplicationDate
        '
        Me.txtApplicationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationDate.Location = New System.Drawing.Point(238, 69)
        Me.txtApplicationDate.Name = "txtApplicationDate"
        Me.txtApplicationDate.Size = New System.Drawing.Size(367, 35)
        Me.txtApplicationDate.TabIndex = 6
        '
        'txtApplicationBy
        '
        Me.txtApplicationBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationBy.Location = New System.Drawing.Point(238, 165)
        Me.txtApplicationBy.Name = "txtApplicationBy"
        Me.txtApplicationBy.ReadOnly = True
        Me.txtApplicationBy.Size = New System.Drawing.Size(367, 35)
        Me.txtApplicationBy.TabIndex = 7
        '
        'txtRemark
        '
        Me.txtRemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemark.Location = New System.Drawing.Point(238, 327)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(367, 35)
        Me.txtRemark.TabIndex = 10
        Me.txtRemark.Text = "-"
        '
        'txtHearingDate
        '
        Me.txtHearingDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHearingDate.Location = New System.Drawing.Point(238, 400)
        Me.txtHearingDate.Name = "txtHearingDate"
        Me.txtHearingDate.Size = New System.Drawing.Size(367, 35)
        Me.txtHearingDate.TabIndex = 11
        Me.txtHearingDate.Text = "-"
        '
        'txtHearingTime
        '
        Me.txtHearingTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHearingTime.Location = New System.Drawing.Point(238, 481)
        Me.txtHearingTime.Name = "txtHearingTime"
        Me.txtHearingTime.Size = New System.Drawing.Size(367, 35)
        Me.txtHearingTime.TabIndex = 12
        Me.txtHearingTime.Text = "-"
        '
        'btnAddObjection
        '
        Me.btnAddObjection.Location = New System.Drawing.Point(228, 572)
        Me.btnAddObjection.Name = "btnAddObjection"
        Me.btnAddObjection.Size = New System.Drawing.Size(150, 53)
        Me.btnAddObjection.TabIndex = 13
        Me.btnAddObjection.Text = "Add Objection"
        Me.btnAddObjection.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(234, 441)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(229, 20)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Date-Month-Year (24-12-2017)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(237, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(229, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Date-Month-Year (24-12-2017)"
        '
        'txtOutWardNo
        '
        Me.txtOutWardNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutWardNo.Location = New System.Drawing.Point(238, 248)
        Me.txtOutWardNo.Name = "txtOutWardNo"
        Me.txtOutWardNo.Size = New System.Drawing.Size(367, 35)
        Me.txtOutWardNo.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(149, 253)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 25)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "जावक क्र."
        '
        'frmAddSecondObjection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 658)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtOutWardNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnAddObjection)
        Me.Controls.Add(Me.txtHearingTime)
        Me.Controls.Add(Me.txtHearingDate)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.txtApplicationBy)
        Me.Controls.Add(Me.txtApplicationDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmAddSecondObjection"
        Me.Text = "Add Objection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtApplicationDate As System.Windows.Forms.TextBox
    Friend WithEvents txtApplicationBy As System.Windows.Forms.TextBox
    Friend WithEvents txtRemark As System.Windows.Forms.TextBox
    Friend WithEvents txtHearingDate As System.Windows.Forms.TextBox
    Friend WithEvents txtHearingTime As System.Windows.Forms.TextBox
    Friend WithEvents btnAddObjection As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOutWardNo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class

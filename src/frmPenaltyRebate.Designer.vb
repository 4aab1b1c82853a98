<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPenaltyRebate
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
        Me.txtBillId = New System.Windows.Forms.TextBox()
        Me.txtPenalty = New System.Windows.Forms.TextBox()
        Me.txtSamayojanAmount = New System.Windows.Forms.TextBox()
        Me.txtAfterSamayojanAmount = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPropertyId = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtBillId
        '
        Me.txtBillId.Location = New System.Drawing.Point(290, 144)
        Me.txtBillId.Name = "txtBillId"
        Me.txtBillId.ReadOnly = True
        Me.txtBillId.Size = New System.Drawing.Size(100, 22)
        Me.txtBillId.TabIndex = 0
        '
        'txtPenalty
        '
        Me.txtPenalty.Location = New System.Drawing.Point(290, 198)
        Me.txtPenalty.Name = "txtPenalty"
        Me.txtPenalty.ReadOnly = True
        Me.txtPenalty.Size = New System.Drawing.Size(100, 22)
        Me.txtPenalty.TabIndex = 1
        '
        'txtSamayojanAmount
        '
        Me.txtSamayojanAmount.Location = New System.Drawing.Point(290, 257)
        Me.txtSamayojanAmount.Name = "txtSamayojanAmount"
        Me.txtSamayojanAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtSamayojanAmount.TabIndex = 2
        '
        'txtAfterSamayojanAmount
        '
        Me.txtAfterSamayojanAmount.Location = New System.Drawing.Point(290, 311)
        Me.txtAfterSamayojanAmount.Name = "txtAfterSamayojanAmount"
        Me.txtAfterSamayojanAmount.Size = New System.Drawing.Size(100, 22)
        Me.txtAfterSamayojanAmount.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(184, 398)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(203, 45)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(229, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 25)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "बिल क्र"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(198, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 25)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "व्याज रक्कम"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(170, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 25)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "समायोजन रक्कम"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(182, 309)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 25)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "शिल्लक रक्कम"
        '
        'txtPropertyId
        '
        Me.txtPropertyId.Location = New System.Drawing.Point(290, 87)
        Me.txtPropertyId.Name = "txtPropertyId"
        Me.txtPropertyId.ReadOnly = True
        Me.txtPropertyId.Size = New System.Drawing.Size(100, 22)
        Me.txtPropertyId.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(177, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 25)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "मिळकत आयडी"
        '
        'frmPenaltyRebate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 657)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPropertyId)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtAfterSamayojanAmount)
        Me.Controls.Add(Me.txtSamayojanAmount)
        Me.Controls.Add(Me.txtPenalty)
        Me.Controls.Add(Me.txtBillId)
        Me.Name = "frmPenaltyRebate"
        Me.Text = "frmPenaltyRebate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBillId As System.Windows.Forms.TextBox
    Friend WithEvents txtPenalty As System.Windows.Forms.TextBox
    Friend WithEvents txtSamayojanAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtAfterSamayojanAmount As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPropertyId As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class

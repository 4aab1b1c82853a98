<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRebate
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtRebPropertyTax = New System.Windows.Forms.TextBox
        Me.txtRebEducationCess = New System.Windows.Forms.TextBox
        Me.txtRebVEducationCess = New System.Windows.Forms.TextBox
        Me.txtRebServiceTax = New System.Windows.Forms.TextBox
        Me.txtRebSwachhtaTax = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(97, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "मालमत्ता कर"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(112, 177)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "शिक्षण कर"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(87, 271)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "वि. शिक्षण कर"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(72, 377)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "रोजगार हमी कर"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(103, 489)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 29)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "स्वच्छता कर"
        '
        'txtRebPropertyTax
        '
        Me.txtRebPropertyTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRebPropertyTax.Location = New System.Drawing.Point(237, 88)
        Me.txtRebPropertyTax.Name = "txtRebPropertyTax"
        Me.txtRebPropertyTax.Size = New System.Drawing.Size(90, 30)
        Me.txtRebPropertyTax.TabIndex = 5
        '
        'txtRebEducationCess
        '
        Me.txtRebEducationCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRebEducationCess.Location = New System.Drawing.Point(237, 176)
        Me.txtRebEducationCess.Name = "txtRebEducationCess"
        Me.txtRebEducationCess.Size = New System.Drawing.Size(90, 30)
        Me.txtRebEducationCess.TabIndex = 6
        '
        'txtRebVEducationCess
        '
        Me.txtRebVEducationCess.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRebVEducationCess.Location = New System.Drawing.Point(237, 273)
        Me.txtRebVEducationCess.Name = "txtRebVEducationCess"
        Me.txtRebVEducationCess.Size = New System.Drawing.Size(90, 30)
        Me.txtRebVEducationCess.TabIndex = 7
        '
        'txtRebServiceTax
        '
        Me.txtRebServiceTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRebServiceTax.Location = New System.Drawing.Point(237, 378)
        Me.txtRebServiceTax.Name = "txtRebServiceTax"
        Me.txtRebServiceTax.Size = New System.Drawing.Size(90, 30)
        Me.txtRebServiceTax.TabIndex = 8
        '
        'txtRebSwachhtaTax
        '
        Me.txtRebSwachhtaTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRebSwachhtaTax.Location = New System.Drawing.Point(237, 490)
        Me.txtRebSwachhtaTax.Name = "txtRebSwachhtaTax"
        Me.txtRebSwachhtaTax.Size = New System.Drawing.Size(90, 30)
        Me.txtRebSwachhtaTax.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(333, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 29)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "%"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(332, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 29)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(333, 274)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 29)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "%"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(332, 378)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 29)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(332, 491)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 29)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "%"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(137, 571)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(230, 47)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmRebate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 675)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtRebSwachhtaTax)
        Me.Controls.Add(Me.txtRebServiceTax)
        Me.Controls.Add(Me.txtRebVEducationCess)
        Me.Controls.Add(Me.txtRebEducationCess)
        Me.Controls.Add(Me.txtRebPropertyTax)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmRebate"
        Me.Text = "frmRebate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRebPropertyTax As System.Windows.Forms.TextBox
    Friend WithEvents txtRebEducationCess As System.Windows.Forms.TextBox
    Friend WithEvents txtRebVEducationCess As System.Windows.Forms.TextBox
    Friend WithEvents txtRebServiceTax As System.Windows.Forms.TextBox
    Friend WithEvents txtRebSwachhtaTax As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class

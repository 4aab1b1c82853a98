<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillGeneration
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbPrabhagNo = New System.Windows.Forms.ComboBox()
        Me.txtPropNo = New System.Windows.Forms.TextBox()
        Me.btnTaxGen = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbSession = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 121)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Property No."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(50, 30)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Prabhag No."
        '
        'cmbPrabhagNo
        '
        Me.cmbPrabhagNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrabhagNo.FormattingEnabled = True
        Me.cmbPrabhagNo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.cmbPrabhagNo.Location = New System.Drawing.Point(192, 30)
        Me.cmbPrabhagNo.Name = "cmbPrabhagNo"
        Me.cmbPrabhagNo.Size = New System.Drawing.Size(146, 21)
        Me.cmbPrabhagNo.TabIndex = 2
        '
        'txtPropNo
        '
        Me.txtPropNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPropNo.Location = New System.Drawing.Point(190, 122)
        Me.txtPropNo.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtPropNo.Name = "txtPropNo"
        Me.txtPropNo.Size = New System.Drawing.Size(149, 24)
        Me.txtPropNo.TabIndex = 3
        '
        'btnTaxGen
        '
        Me.btnTaxGen.Location = New System.Drawing.Point(106, 198)
        Me.btnTaxGen.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btnTaxGen.Name = "btnTaxGen"
        Me.btnTaxGen.Size = New System.Drawing.Size(186, 37)
        Me.btnTaxGen.TabIndex = 10
        Me.btnTaxGen.Text = "GenerateTax"
        Me.btnTaxGen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(76, 76)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Session"
        '
        'cmbSession
        '
        Me.cmbSession.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSession.FormattingEnabled = True
        Me.cmbSession.Items.AddRange(New Object() {"2020-2021", "2021-2022"})
        Me.cmbSession.Location = New System.Drawing.Point(190, 76)
        Me.cmbSession.Name = "cmbSession"
        Me.cmbSession.Size = New System.Drawing.Size(146, 21)
        Me.cmbSession.TabIndex = 12
        '
        'BillGeneration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 310)
        Me.Controls.Add(Me.cmbSession)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnTaxGen)
        Me.Controls.Add(Me.txtPropNo)
        Me.Controls.Add(Me.cmbPrabhagNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "BillGeneration"
        Me.Text = "BillGeneration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbPrabhagNo As System.Windows.Forms.ComboBox
    Friend WithEvents txtPropNo As System.Windows.Forms.TextBox
    Friend WithEvents btnTaxGen As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSession As System.Windows.Forms.ComboBox
End Class

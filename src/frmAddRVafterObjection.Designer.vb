<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddRVafterObjection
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblRateableValue = New System.Windows.Forms.Label
        Me.txtRateableValue = New System.Windows.Forms.TextBox
        Me.lblPropertyTax = New System.Windows.Forms.Label
        Me.txtPropertyTax = New System.Windows.Forms.TextBox
        Me.lblEducationCess = New System.Windows.Forms.Label
        Me.txtEducationCess = New System.Windows.Forms.TextBox
        Me.lblVEducationCess = New System.Windows.Forms.Label
        Me.txtVEducationCess = New System.Windows.Forms.TextBox
        Me.lblServiceTax = New System.Windows.Forms.Label
        Me.txtServiceTax = New System.Windows.Forms.TextBox
        Me.lblFireTax = New System.Windows.Forms.Label
        Me.txtFireTax = New System.Windows.Forms.TextBox
        Me.lblTreeTax = New System.Windows.Forms.Label
        Me.txtTreeTax = New System.Windows.Forms.TextBox
        Me.lblSwachtaTax = New System.Windows.Forms.Label
        Me.txtSwachtaTax = New System.Windows.Forms.TextBox
        Me.lblGrossTax = New System.Windows.Forms.Label
        Me.txtGrossTax = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblRateableValue
        '
        Me.lblRateableValue.AutoSize = True
        Me.lblRateableValue.Location = New System.Drawing.Point(20, 23)
        Me.lblRateableValue.Name = "lblRateableValue"
        Me.lblRateableValue.Text = "Rateable Value"
        '
        'txtRateableValue
        '
        Me.txtRateableValue.Location = New System.Drawing.Point(170, 20)
        Me.txtRateableValue.Name = "txtRateableValue"
        Me.txtRateableValue.Size = New System.Drawing.Size(200, 20)
        Me.txtRateableValue.TabIndex = 0
        '
        'lblPropertyTax
        '
        Me.lblPropertyTax.AutoSize = True
        Me.lblPropertyTax.Location = New System.Drawing.Point(20, 55)
        Me.lblPropertyTax.Name = "lblPropertyTax"
        Me.lblPropertyTax.Text = "Property Tax"
        '
        'txtPropertyTax
        '
        Me.txtPropertyTax.Location = New System.Drawing.Point(170, 52)
        Me.txtPropertyTax.Name = "txtPropertyTax"
        Me.txtPropertyTax.Size = New System.Drawing.Size(200, 20)
        Me.txtPropertyTax.TabIndex = 1
        '
        'lblEducationCess
        '
        Me.lblEducationCess.AutoSize = True
        Me.lblEducationCess.Location = New System.Drawing.Point(20, 87)
        Me.lblEducationCess.Name = "lblEducationCess"
        Me.lblEducationCess.Text = "Education Cess"
        '
        'txtEducationCess
        '
        Me.txtEducationCess.Location = New System.Drawing.Point(170, 84)
        Me.txtEducationCess.Name = "txtEducationCess"
        Me.txtEducationCess.Size = New System.Drawing.Size(200, 20)
        Me.txtEducationCess.TabIndex = 2
        '
        'lblVEducationCess
        '
        Me.lblVEducationCess.AutoSize = True
        Me.lblVEducationCess.Location = New System.Drawing.Point(20, 119)
        Me.lblVEducationCess.Name = "lblVEducationCess"
        Me.lblVEducationCess.Text = "V Education Cess"
        '
        'txtVEducationCess
        '
        Me.txtVEducationCess.Location = New System.Drawing.Point(170, 116)
        Me.txtVEducationCess.Name = "txtVEducationCess"
        Me.txtVEducationCess.Size = New System.Drawing.Size(200, 20)
        Me.txtVEducationCess.TabIndex = 3
        '
        'lblServiceTax
        '
        Me.lblServiceTax.AutoSize = True
        Me.lblServiceTax.Location = New System.Drawing.Point(20, 151)
        Me.lblServiceTax.Name = "lblServiceTax"
        Me.lblServiceTax.Text = "Service Tax"
        '
        'txtServiceTax
        '
        Me.txtServiceTax.Location = New System.Drawing.Point(170, 148)
        Me.txtServiceTax.Name = "txtServiceTax"
        Me.txtServiceTax.Size = New System.Drawing.Size(200, 20)
        Me.txtServiceTax.TabIndex = 4
        '
        'lblFireTax
        '
        Me.lblFireTax.AutoSize = True
        Me.lblFireTax.Location = New System.Drawing.Point(20, 183)
        Me.lblFireTax.Name = "lblFireTax"
        Me.lblFireTax.Text = "Fire Tax"
        '
        'txtFireTax
        '
        Me.txtFireTax.Location = New System.Drawing.Point(170, 180)
        Me.txtFireTax.Name = "txtFireTax"
        Me.txtFireTax.Size = New System.Drawing.Size(200, 20)
        Me.txtFireTax.TabIndex = 5
        '
        'lblTreeTax
        '
        Me.lblTreeTax.AutoSize = True
        Me.lblTreeTax.Location = New System.Drawing.Point(20, 215)
        Me.lblTreeTax.Name = "lblTreeTax"
        Me.lblTreeTax.Text = "Tree Tax"
        '
        'txtTreeTax
        '
        Me.txtTreeTax.Location = New System.Drawing.Point(170, 212)
        Me.txtTreeTax.Name = "txtTreeTax"
        Me.txtTreeTax.Size = New System.Drawing.Size(200, 20)
        Me.txtTreeTax.TabIndex = 6
        '
        'lblSwachtaTax
        '
        Me.lblSwachtaTax.AutoSize = True
        Me.lblSwachtaTax.Location = New System.Drawing.Point(20, 247)
        Me.lblSwachtaTax.Name = "lblSwachtaTax"
        Me.lblSwachtaTax.Text = "Swachta Tax"
        '
        'txtSwachtaTax
        '
        Me.txtSwachtaTax.Location = New System.Drawing.Point(170, 244)
        Me.txtSwachtaTax.Name = "txtSwachtaTax"
        Me.txtSwachtaTax.Size = New System.Drawing.Size(200, 20)
        Me.txtSwachtaTax.TabIndex = 7
        '
        'lblGrossTax
        '
        Me.lblGrossTax.AutoSize = True
        Me.lblGrossTax.Location = New System.Drawing.Point(20, 279)
        Me.lblGrossTax.Name = "lblGrossTax"
        Me.lblGrossTax.Text = "Gross Tax"
        '
        'txtGrossTax
        '
        Me.txtGrossTax.Location = New System.Drawing.Point(170, 276)
        Me.txtGrossTax.Name = "txtGrossTax"
        Me.txtGrossTax.Size = New System.Drawing.Size(200, 20)
        Me.txtGrossTax.TabIndex = 8
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(170, 315)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        '
        'frmAddRVafterObjection
        '
        Me.ClientSize = New System.Drawing.Size(400, 360)
        Me.Controls.Add(Me.lblRateableValue)
        Me.Controls.Add(Me.txtRateableValue)
        Me.Controls.Add(Me.lblPropertyTax)
        Me.Controls.Add(Me.txtPropertyTax)
        Me.Controls.Add(Me.lblEducationCess)
        Me.Controls.Add(Me.txtEducationCess)
        Me.Controls.Add(Me.lblVEducationCess)
        Me.Controls.Add(Me.txtVEducationCess)
        Me.Controls.Add(Me.lblServiceTax)
        Me.Controls.Add(Me.txtServiceTax)
        Me.Controls.Add(Me.lblFireTax)
        Me.Controls.Add(Me.txtFireTax)
        Me.Controls.Add(Me.lblTreeTax)
        Me.Controls.Add(Me.txtTreeTax)
        Me.Controls.Add(Me.lblSwachtaTax)
        Me.Controls.Add(Me.txtSwachtaTax)
        Me.Controls.Add(Me.lblGrossTax)
        Me.Controls.Add(Me.txtGrossTax)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmAddRVafterObjection"
        Me.Text = "Add RV after objection"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRateableValue As System.Windows.Forms.Label
    Friend WithEvents txtRateableValue As System.Windows.Forms.TextBox
    Friend WithEvents lblPropertyTax As System.Windows.Forms.Label
    Friend WithEvents txtPropertyTax As System.Windows.Forms.TextBox
    Friend WithEvents lblEducationCess As System.Windows.Forms.Label
    Friend WithEvents txtEducationCess As System.Windows.Forms.TextBox
    Friend WithEvents lblVEducationCess As System.Windows.Forms.Label
    Friend WithEvents txtVEducationCess As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceTax As System.Windows.Forms.Label
    Friend WithEvents txtServiceTax As System.Windows.Forms.TextBox
    Friend WithEvents lblFireTax As System.Windows.Forms.Label
    Friend WithEvents txtFireTax As System.Windows.Forms.TextBox
    Friend WithEvents lblTreeTax As System.Windows.Forms.Label
    Friend WithEvents txtTreeTax As System.Windows.Forms.TextBox
    Friend WithEvents lblSwachtaTax As System.Windows.Forms.Label
    Friend WithEvents txtSwachtaTax As System.Windows.Forms.TextBox
    Friend WithEvents lblGrossTax As System.Windows.Forms.Label
    Friend WithEvents txtGrossTax As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class

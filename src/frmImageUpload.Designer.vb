<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageUpload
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
        Me.lblWardNo = New System.Windows.Forms.Label
        Me.txtWardNo = New System.Windows.Forms.TextBox
        Me.lblPropertyNo = New System.Windows.Forms.Label
        Me.txtPropertyNo = New System.Windows.Forms.TextBox
        Me.lblImageFile = New System.Windows.Forms.Label
        Me.txtImageFile = New System.Windows.Forms.TextBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnUpload = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblWardNo
        '
        Me.lblWardNo.AutoSize = True
        Me.lblWardNo.Location = New System.Drawing.Point(20, 23)
        Me.lblWardNo.Name = "lblWardNo"
        Me.lblWardNo.Text = "Ward No"
        '
        'txtWardNo
        '
        Me.txtWardNo.Location = New System.Drawing.Point(170, 20)
        Me.txtWardNo.Name = "txtWardNo"
        Me.txtWardNo.Size = New System.Drawing.Size(220, 20)
        Me.txtWardNo.TabIndex = 0
        '
        'lblPropertyNo
        '
        Me.lblPropertyNo.AutoSize = True
        Me.lblPropertyNo.Location = New System.Drawing.Point(20, 55)
        Me.lblPropertyNo.Name = "lblPropertyNo"
        Me.lblPropertyNo.Text = "Property No"
        '
        'txtPropertyNo
        '
        Me.txtPropertyNo.Location = New System.Drawing.Point(170, 52)
        Me.txtPropertyNo.Name = "txtPropertyNo"
        Me.txtPropertyNo.Size = New System.Drawing.Size(220, 20)
        Me.txtPropertyNo.TabIndex = 1
        '
        'lblImageFile
        '
        Me.lblImageFile.AutoSize = True
        Me.lblImageFile.Location = New System.Drawing.Point(20, 87)
        Me.lblImageFile.Name = "lblImageFile"
        Me.lblImageFile.Text = "Picture"
        '
        'txtImageFile
        '
        Me.txtImageFile.Location = New System.Drawing.Point(170, 84)
        Me.txtImageFile.Name = "txtImageFile"
        Me.txtImageFile.Size = New System.Drawing.Size(220, 20)
        Me.txtImageFile.TabIndex = 2
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(395, 83)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "Browse"
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(170, 125)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(85, 27)
        Me.btnUpload.TabIndex = 4
        Me.btnUpload.Text = "Upload"
        '
        'frmImageUpload
        '
        Me.ClientSize = New System.Drawing.Size(490, 175)
        Me.Controls.Add(Me.lblWardNo)
        Me.Controls.Add(Me.txtWardNo)
        Me.Controls.Add(Me.lblPropertyNo)
        Me.Controls.Add(Me.txtPropertyNo)
        Me.Controls.Add(Me.lblImageFile)
        Me.Controls.Add(Me.txtImageFile)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnUpload)
        Me.Name = "frmImageUpload"
        Me.Text = "Image"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWardNo As System.Windows.Forms.Label
    Friend WithEvents txtWardNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPropertyNo As System.Windows.Forms.Label
    Friend WithEvents txtPropertyNo As System.Windows.Forms.TextBox
    Friend WithEvents lblImageFile As System.Windows.Forms.Label
    Friend WithEvents txtImageFile As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetting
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
        Me.lblCouncilName = New System.Windows.Forms.Label
        Me.txtCouncilName = New System.Windows.Forms.TextBox
        Me.lblDistrictName = New System.Windows.Forms.Label
        Me.txtDistrictName = New System.Windows.Forms.TextBox
        Me.lblSession = New System.Windows.Forms.Label
        Me.txtSession = New System.Windows.Forms.TextBox
        Me.lblBillPeriod = New System.Windows.Forms.Label
        Me.txtBillPeriod = New System.Windows.Forms.TextBox
        Me.lblNoticeDate = New System.Windows.Forms.Label
        Me.txtNoticeDate = New System.Windows.Forms.TextBox
        Me.lblNoticeDate2 = New System.Windows.Forms.Label
        Me.txtNoticeDate2 = New System.Windows.Forms.TextBox
        Me.lblImagePath = New System.Windows.Forms.Label
        Me.txtImagePath = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCouncilName
        '
        Me.lblCouncilName.AutoSize = True
        Me.lblCouncilName.Location = New System.Drawing.Point(20, 23)
        Me.lblCouncilName.Name = "lblCouncilName"
        Me.lblCouncilName.Text = "Council Name"
        '
        'txtCouncilName
        '
        Me.txtCouncilName.Location = New System.Drawing.Point(170, 20)
        Me.txtCouncilName.Name = "txtCouncilName"
        Me.txtCouncilName.Size = New System.Drawing.Size(260, 20)
        Me.txtCouncilName.TabIndex = 0
        '
        'lblDistrictName
        '
        Me.lblDistrictName.AutoSize = True
        Me.lblDistrictName.Location = New System.Drawing.Point(20, 55)
        Me.lblDistrictName.Name = "lblDistrictName"
        Me.lblDistrictName.Text = "District Name"
        '
        'txtDistrictName
        '
        Me.txtDistrictName.Location = New System.Drawing.Point(170, 52)
        Me.txtDistrictName.Name = "txtDistrictName"
        Me.txtDistrictName.Size = New System.Drawing.Size(260, 20)
        Me.txtDistrictName.TabIndex = 1
        '
        'lblSession
        '
        Me.lblSession.AutoSize = True
        Me.lblSession.Location = New System.Drawing.Point(20, 87)
        Me.lblSession.Name = "lblSession"
        Me.lblSession.Text = "Session"
        '
        'txtSession
        '
        Me.txtSession.Location = New System.Drawing.Point(170, 84)
        Me.txtSession.Name = "txtSession"
        Me.txtSession.Size = New System.Drawing.Size(260, 20)
        Me.txtSession.TabIndex = 2
        '
        'lblBillPeriod
        '
        Me.lblBillPeriod.AutoSize = True
        Me.lblBillPeriod.Location = New System.Drawing.Point(20, 119)
        Me.lblBillPeriod.Name = "lblBillPeriod"
        Me.lblBillPeriod.Text = "Bill Period"
        '
        'txtBillPeriod
        '
        Me.txtBillPeriod.Location = New System.Drawing.Point(170, 116)
        Me.txtBillPeriod.Name = "txtBillPeriod"
        Me.txtBillPeriod.Size = New System.Drawing.Size(260, 20)
        Me.txtBillPeriod.TabIndex = 3
        '
        'lblNoticeDate
        '
        Me.lblNoticeDate.AutoSize = True
        Me.lblNoticeDate.Location = New System.Drawing.Point(20, 151)
        Me.lblNoticeDate.Name = "lblNoticeDate"
        Me.lblNoticeDate.Text = "Notice Date"
        '
        'txtNoticeDate
        '
        Me.txtNoticeDate.Location = New System.Drawing.Point(170, 148)
        Me.txtNoticeDate.Name = "txtNoticeDate"
        Me.txtNoticeDate.Size = New System.Drawing.Size(260, 20)
        Me.txtNoticeDate.TabIndex = 4
        '
        'lblNoticeDate2
        '
        Me.lblNoticeDate2.AutoSize = True
        Me.lblNoticeDate2.Location = New System.Drawing.Point(20, 183)
        Me.lblNoticeDate2.Name = "lblNoticeDate2"
        Me.lblNoticeDate2.Text = "Notice Date 2"
        '
        'txtNoticeDate2
        '
        Me.txtNoticeDate2.Location = New System.Drawing.Point(170, 180)
        Me.txtNoticeDate2.Name = "txtNoticeDate2"
        Me.txtNoticeDate2.Size = New System.Drawing.Size(260, 20)
        Me.txtNoticeDate2.TabIndex = 5
        '
        'lblImagePath
        '
        Me.lblImagePath.AutoSize = True
        Me.lblImagePath.Location = New System.Drawing.Point(20, 215)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Text = "Image Path"
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(170, 212)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(260, 20)
        Me.txtImagePath.TabIndex = 6
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(170, 250)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        '
        'frmSetting
        '
        Me.ClientSize = New System.Drawing.Size(460, 300)
        Me.Controls.Add(Me.lblCouncilName)
        Me.Controls.Add(Me.txtCouncilName)
        Me.Controls.Add(Me.lblDistrictName)
        Me.Controls.Add(Me.txtDistrictName)
        Me.Controls.Add(Me.lblSession)
        Me.Controls.Add(Me.txtSession)
        Me.Controls.Add(Me.lblBillPeriod)
        Me.Controls.Add(Me.txtBillPeriod)
        Me.Controls.Add(Me.lblNoticeDate)
        Me.Controls.Add(Me.txtNoticeDate)
        Me.Controls.Add(Me.lblNoticeDate2)
        Me.Controls.Add(Me.txtNoticeDate2)
        Me.Controls.Add(Me.lblImagePath)
        Me.Controls.Add(Me.txtImagePath)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmSetting"
        Me.Text = "Setting"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCouncilName As System.Windows.Forms.Label
    Friend WithEvents txtCouncilName As System.Windows.Forms.TextBox
    Friend WithEvents lblDistrictName As System.Windows.Forms.Label
    Friend WithEvents txtDistrictName As System.Windows.Forms.TextBox
    Friend WithEvents lblSession As System.Windows.Forms.Label
    Friend WithEvents txtSession As System.Windows.Forms.TextBox
    Friend WithEvents lblBillPeriod As System.Windows.Forms.Label
    Friend WithEvents txtBillPeriod As System.Windows.Forms.TextBox
    Friend WithEvents lblNoticeDate As System.Windows.Forms.Label
    Friend WithEvents txtNoticeDate As System.Windows.Forms.TextBox
    Friend WithEvents lblNoticeDate2 As System.Windows.Forms.Label
    Friend WithEvents txtNoticeDate2 As System.Windows.Forms.TextBox
    Friend WithEvents lblImagePath As System.Windows.Forms.Label
    Friend WithEvents txtImagePath As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class

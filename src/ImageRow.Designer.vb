<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageRow
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.pbPropertyImage = New System.Windows.Forms.PictureBox()
        CType(Me.pbPropertyImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbPropertyImage
        '
        Me.pbPropertyImage.Location = New System.Drawing.Point(7, 9)
        Me.pbPropertyImage.Name = "pbPropertyImage"
        Me.pbPropertyImage.Size = New System.Drawing.Size(246, 167)
        Me.pbPropertyImage.TabIndex = 0
        Me.pbPropertyImage.TabStop = False
        '
        'ImageRow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pbPropertyImage)
        Me.Name = "ImageRow"
        Me.Size = New System.Drawing.Size(256, 187)
        CType(Me.pbPropertyImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbPropertyImage As System.Windows.Forms.PictureBox

End Class

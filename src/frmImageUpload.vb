Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Copies a chosen picture into the image folder named in Settings, as a JPEG named after a
''' property that exists in Property_Master. Browse only fills the file box. Upload checks the three
''' inputs, looks up the ward and property number, reads ImagePath from the first Settings row and
''' re-encodes the picture there.
''' </summary>
Public Class frmImageUpload
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlgOpen As New OpenFileDialog
        dlgOpen.Filter = "Pictures|*.jpg;*.jpeg;*.png;*.bmp;*.gif"
        If dlgOpen.ShowDialog() = DialogResult.OK Then
            txtImageFile.Text = dlgOpen.FileName
        End If
    End Sub

    ''' <summary>
    ''' Stores the picture where the calculation sheet reads a property's photo:
    ''' ImagePath\Images\ward\property.jpg, with slashes in the property number made hyphens.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        ' Or evaluates all three tests. File.Exists gives False for an empty or missing path, so a
        ' missing picture also stops here.
        If txtWardNo.Text.Trim = "" Or txtPropertyNo.Text.Trim = "" Or Not File.Exists(txtImageFile.Text) Then
            MessageBox.Show("Please enter the ward, the property number and a picture!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim sql As String = "Select PropertyId From Property_Master Where NewWardNo = @WardNo And NewPropertyNumber = @PropertyNo"
        Dim dt As DataTable = DB.ReturnDataTable(sql, New SqlParameter() {New SqlParameter("@WardNo", txtWardNo.Text.Trim), New SqlParameter("@PropertyNo", txtPropertyNo.Text.Trim)})
        If dt.Rows.Count = 0 Then
            MessageBox.Show("No such property in Property Master!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' This needs a Settings row, because Rows(0) throws on an empty table.
        Dim strImagePath As String = DB.ReturnDataTable("Select * From Settings").Rows(0)("ImagePath").ToString
        Dim strFolder As String = strImagePath & "\Images\" & txtWardNo.Text.Trim
        ' CreateDirectory does nothing when the folder already exists.
        Directory.CreateDirectory(strFolder)
        ' FileMode.Create overwrites an earlier picture of the same property. For example, ward 5
        ' with property 12/3 is written to ImagePath\Images\5\12-3.jpg.
        Using img As Image = Image.FromFile(txtImageFile.Text), fs As New FileStream(strFolder & "\" & txtPropertyNo.Text.Trim.Replace("/", "-") & ".jpg", FileMode.Create)
            img.Save(fs, Imaging.ImageFormat.Jpeg)
        End Using
        MessageBox.Show("Image uploaded successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class

' Fills the ward combo box with the distinct ward numbers in the database when the form loads. The
' View button clears two panels and stacks one ImageRow per .jpg file found under the startup
' folder in Images\<ward>\<property number>\PropertyImages and \PropertyMaps. The path uses the
' selected ward's ToString, which is its numeric value, together with the typed property number. A
' missing folder is reported as an information message.
Imports System.IO
Public Class frmViewProperty

    Private Sub FillWardNo()
        Try
            Dim _WardNoItems As ListItem
            Dim _getWarNoQuery As String
            Dim _getWardNoTb As New DataTable
            _getWarNoQuery = "SELECT DISTINCT WardNumber from Property_Master Order by WardNumber ASC"
            _getWardNoTb = DB.ReturnDataTable(_getWarNoQuery)
            For Each _WardNo As DataRow In _getWardNoTb.Rows
                ' Each WardNumber becomes both the text and the value. A value that can't convert
                ' to Integer throws, which ends the loop but keeps the items already added.
                _WardNoItems = New ListItem(CType(_WardNo("WardNumber"), String), CType(_WardNo("WardNumber"), Integer))
                Me.cmbWardNo.Items.Add(_WardNoItems)
            Next
        Catch ex As Exception
            MessageBox.Show("Something went wrong.Please contact support" & vbCrLf & ex.Message.ToString, "Property Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub frmViewProperty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillWardNo()
    End Sub
    Private Sub LoadPropertyImages(ByVal folderName As String)
        ' For example, ward 3 and property 12 give <startup>\Images\3\12\PropertyImages. A missing
        ' folder makes GetFiles throw DirectoryNotFoundException, which btnView_Click catches.
        Dim allfiles() As String = Directory.GetFiles(Application.StartupPath & "\Images\" + Me.cmbWardNo.SelectedItem.ToString + "\" + folderName + "\PropertyImages", "*.jpg")
       
        ' Displaying the files one by one in a loop
        Dim i As Integer
        For i = 0 To allfiles.Length - 1
            Dim img As New ImageRow
            img.LoadImage = allfiles(i)
            img.Left = 0

            ' Using the current control count as the row index stacks the images vertically. With
            ' a height of 100, the third image (count 2) lands at 200. This relies on ClearPanel
            ' having emptied the panel first.
            img.Top = pnlPropertyImages.Controls.Count * img.Height
            pnlPropertyImages.AutoScroll = True
            ' Resetting the scroll to the origin before adding keeps the computed Top measured
            ' from the start of the panel's content.
            pnlPropertyImages.AutoScrollPosition = New Point(0, 0)
            pnlPropertyImages.Controls.Add(img)
        Next
       
    End Sub
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        ' Both inputs are required because both form the folder path.
        If txtPropertyNo.Text IsNot String.Empty AndAlso cmbWardNo.SelectedItem IsNot Nothing Then
            ' Clearing first removes the previous property's images and makes the stacking offset
            ' start again at zero.
            ClearPanel(pnlPropertyImages)
            ClearPanel(pnlPropertyMaps)
            Try
                LoadPropertyImages(txtPropertyNo.Text)
            Catch ex As DirectoryNotFoundException
                MessageBox.Show("No property images folder was found for this property", "INFORMATION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
            ' Each load has its own Try, so a missing images folder still lets the maps load.
            Try
                LoadPropertyMaps(txtPropertyNo.Text)
            Catch ex As DirectoryNotFoundException
                MessageBox.Show("No property maps folder was found for this property", "INFORMATION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        Else
            MessageBox.Show("Please put valid property no", "INFORMATION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
    Private Sub ClearPanel(ByVal pnl As Control)
        ' Disposing a control removes it from its parent's Controls collection. The count
        ' therefore drops on each pass, and index 0 is always the next control.
        While pnl.Controls.Count > 0
            pnl.Controls(0).Dispose()
        End While
    End Sub
    Private Sub LoadPropertyMaps(ByVal folderName As String)
        ' Works the same way as LoadPropertyImages, but reads the PropertyMaps subfolder into the
        ' maps panel.
        Dim allfiles() As String = Directory.GetFiles(Application.StartupPath & "\Images\" + Me.cmbWardNo.SelectedItem.ToString + "\" + folderName + "\PropertyMaps", "*.jpg")
       
        ' Displaying the files one by one in a loop
        Dim i As Integer
        For i = 0 To allfiles.Length - 1
            Dim img As New ImageRow
            img.LoadImage = allfiles(i)
            img.Left = 0
            img.Top = pnlPropertyMaps.Controls.Count * img.Height
            pnlPropertyMaps.AutoScroll = True
            pnlPropertyMaps.AutoScrollPosition = New Point(0, 0)
            pnlPropertyMaps.Controls.Add(img)
        Next
    End Sub
End Class

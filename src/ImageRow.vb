' Assigning LoadImage sets the picture box's image path and stretches the image to fill the box.
Imports System.Windows.Forms

Public Class ImageRow
    Public WriteOnly Property LoadImage() As String
        Set(value As String)
            pbPropertyImage.ImageLocation = value
            pbPropertyImage.SizeMode = PictureBoxSizeMode.StretchImage
        End Set
    End Property
End Class

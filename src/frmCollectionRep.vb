''' <summary>
''' Opens the collection report for the date chosen in DateTimePicker1 each time Print is clicked.
''' </summary>
Public Class frmCollectionRep
    Private Sub frmCollectionRep_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim frm As New frmCollectionReport
        frm.FromDate = DateTimePicker1.Value
        frm.Show()
    End Sub
End Class

''' <summary>
''' When the button is clicked, checks that a ward and a property number are given, then queries
''' Property_Master for rows matching both values.
''' </summary>
Public Class frmRevaluationForm

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' If either input is empty, the user sees one message and no query runs.
        If cmbWardNo.SelectedItem = "" Or txtPropertyNo.Text = "" Then
            MessageBox.Show("Field cannot be left blank")
            Exit Sub
        End If

        Dim SqlQry As String
        ' Doubling each single quote keeps the typed value inside its SQL string literal, so
        ' property number 12'A is sent as '12''A'.
        SqlQry = "Select * From Property_Master Where NewWardNo = '" & Replace(CStr(cmbWardNo.SelectedItem), "'", "''") & "' And NewPropertyNumber = '" & Replace(txtPropertyNo.Text, "'", "''") & "'"
        Dim dt As New DataTable
        dt = DB.ReturnDataTable(SqlQry)

        If dt.Rows.Count > 0 Then

        End If
    End Sub
End Class

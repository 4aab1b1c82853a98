' Resets the form's input groups by blanking text boxes and selecting each combo box's first item;
' cancelling a floor edit clears the floor inputs and restores the add state.
Imports System.Data.OleDb
Partial Public Class chkNewAssessment
    Inherits System.Windows.Forms.Form

    Private Sub ClearPropertyInformation()
        For Each ctrl As Control In GroupBox1.Controls
            ' Exact type match, so derived control types and controls inside nested containers are
            ' skipped.
            If ctrl.GetType().Equals(GetType(TextBox)) Then
                DirectCast(ctrl, TextBox).Text = ""
            ElseIf ctrl.GetType().Equals(GetType(ComboBox)) Then
                ' Each combo box needs at least one item, or this throws.
                DirectCast(ctrl, ComboBox).SelectedIndex = 0
            End If
        Next
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ClearFloorInformation()
        btnAddFloor.Text = "Add Floor"
        btnCancel.Enabled = False
        SelectedIndex = 0
    End Sub

    Private Sub ClearFloorInformation()
        For Each ctrl As Control In GroupBox2.Controls
            If ctrl.GetType().Equals(GetType(TextBox)) Then
                DirectCast(ctrl, TextBox).Text = ""
            ElseIf ctrl.GetType().Equals(GetType(ComboBox)) Then
                DirectCast(ctrl, ComboBox).SelectedIndex = 0
            End If
        Next
    End Sub

End Class

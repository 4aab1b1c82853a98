''' <summary>
''' Opens one of several report forms for the records matched either by a ward number or by a
''' form-number-style value, with ComboBox1's index choosing which report form to open. Each click
''' handler first checks that its text box is not empty, then runs a lookup query through
''' DB.ReturnDataTable and opens the report only if at least one row comes back. The report is held
''' as Object, so properties such as PrabhagNo are set by late binding at run time. The two handlers
''' map unmatched indexes differently.
''' </summary>
Public Class frmReportFilter

    Private Sub btnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewReportByWard.Click

        If txtWardNo.Text = "" Then
            MessageBox.Show("Fill the box to print the report", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim strSql As String
        ' Single quotes are doubled so the text stays inside the SQL literal. For example, 12'A
        ' becomes '12''A'.
        strSql = "SELECT * FROM Property_Master WHERE NewWardNo=  '" + txtWardNo.Text.Replace("'", "''") + "'"
        Dim dt As DataTable
        dt = DB.ReturnDataTable(strSql)


        ' The row count only proves that the ward exists. Only row 0 is read afterwards.
        If dt.Rows.Count > 0 Then
            Dim objReport As Object
            ' Any index not listed, including -1 when nothing is selected and 12, falls to the
            ' final Else and opens frmDemandRegisterBackPage.
            If ComboBox1.SelectedIndex = 0 Then
                objReport = New PropertyViewer
            ElseIf ComboBox1.SelectedIndex = 1 Then
                objReport = New frmDemandNotice
            ElseIf ComboBox1.SelectedIndex = 2 Then
                objReport = New frmSuchnaNotice
            ElseIf ComboBox1.SelectedIndex = 3 Then
                objReport = New frmBill
            ElseIf ComboBox1.SelectedIndex = 4 Then
                objReport = New TotalSummary
            ElseIf ComboBox1.SelectedIndex = 5 Then
                objReport = New frm120Notice
            ElseIf ComboBox1.SelectedIndex = 6 Then
                objReport = New frmRule44
            ElseIf ComboBox1.SelectedIndex = 7 Then
                objReport = New frmBackPage
            ElseIf ComboBox1.SelectedIndex = 8 Then
                objReport = New frmCollectionRegister
            ElseIf ComboBox1.SelectedIndex = 9 Then
                objReport = New frmSecondObjectionNotice
            ElseIf ComboBox1.SelectedIndex = 10 Then
                objReport = New frmAssessmentNakal
                ' Only this branch hides the ward button, and nothing on this form shows it again.
                btnViewReportByWard.Visible = False
            ElseIf ComboBox1.SelectedIndex = 11 Then
                objReport = New frmDemandRegister
            Else
                objReport = New frmDemandRegisterBackPage
            End If

            ' The ward is taken from the database row rather than from the text box.
            objReport.PrabhagNo = dt.Rows(0)("NewWardNo")

            objReport.Show()
        Else
            MessageBox.Show("No such zone is found against the property", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub btnViewReportByFormNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewReportByFormNo.Click
        If txtFormNo.Text = "" Then
            MessageBox.Show("Fill the box to print the report", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim strSql As String
        ' The selected item text is used as the column name of Property_Master, but for ObjectionId,
        ' which is looked up among the objections (the second-objection notice's in SecondObjection).
        Dim strTable As String = "Property_Master WHERE " + cmbReportType.SelectedItem
        ' For example, choosing ObjectionId with index 9 and the value 5 gives SELECT * FROM
        ' SecondObjection WHERE SObjectionId='5'.
        If cmbReportType.SelectedItem = "ObjectionId" Then strTable = If(ComboBox1.SelectedIndex = 9, "SecondObjection WHERE SObjectionId", "Objection WHERE ObjectionId")
        strSql = "SELECT * FROM " + strTable + "='" + txtFormNo.Text.Replace("'", "''") + "'"
        Dim dt As DataTable
        dt = DB.ReturnDataTable(strSql)

        If dt.Rows.Count > 0 Then
            Dim objReport As Object
            ' Index 10 and no selection (-1) open frmAssessmentNakal.
            If ComboBox1.SelectedIndex = 0 Then
                objReport = New PropertyViewer
            ElseIf ComboBox1.SelectedIndex = 1 Then
                objReport = New frmDemandNotice
            ElseIf ComboBox1.SelectedIndex = 2 Then
                objReport = New frmSuchnaNotice
            ElseIf ComboBox1.SelectedIndex = 3 Then
                objReport = New frmBill
            ElseIf ComboBox1.SelectedIndex = 4 Then
                objReport = New TotalSummary
            ElseIf ComboBox1.SelectedIndex = 5 Then
                objReport = New frm120Notice
            ElseIf ComboBox1.SelectedIndex = 6 Then
                objReport = New frmRule44
            ElseIf ComboBox1.SelectedIndex = 7 Then
                objReport = New frmBackPage
            ElseIf ComboBox1.SelectedIndex = 8 Then
                objReport = New frmCollectionRegister
            ElseIf ComboBox1.SelectedIndex = 9 Then
                objReport = New frmSecondObjectionNotice
            ElseIf ComboBox1.SelectedIndex = 11 Then
                objReport = New frmDemandRegister
            ElseIf ComboBox1.SelectedIndex = 12 Then
                objReport = New frmDemandRegisterBackPage
            Else
                objReport = New frmAssessmentNakal
            End If

            ' These values are passed as typed. Only txtFormNo is checked for emptiness, so
            ' txtForm2 and txtWardNo may be blank.
            objReport.FormNumber = txtFormNo.Text
            objReport.FormNumberFrom = txtForm2.Text
            objReport.PrabhagNo = txtWardNo.Text
            ' Late binding means a report form without any one of these four properties fails at
            ' run time when it is assigned.
            objReport.ReportType = cmbReportType.SelectedItem
            objReport.Show()
        Else
            MessageBox.Show("No such form number is found against the property", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub frmReportFilter_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Preselecting the first report type means the form-number query has a column name even
        ' before the user touches the list.
        cmbReportType.SelectedIndex = 0
    End Sub
End Class

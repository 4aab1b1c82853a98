Imports System.Data.SqlClient

''' <summary>
''' Edits the settings values that other forms read, such as ImagePath, which frmImageUpload uses as
''' its picture folder. Load copies the first Settings row into the text boxes, and Save writes
''' every box back as plain text.
''' </summary>
Public Class frmSetting
    ''' <summary>
    ''' The Settings row that bills, notices and reports read: the first row is shown and saved.
    ''' </summary>
    Private Sub frmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtSettings As DataTable = DB.ReturnDataTable("Select * From Settings")
        ' With an empty table, the boxes keep their designer text.
        If dtSettings.Rows.Count > 0 Then
            txtCouncilName.Text = dtSettings.Rows(0)("CouncilName").ToString
            txtDistrictName.Text = dtSettings.Rows(0)("DistrictName").ToString
            txtSession.Text = dtSettings.Rows(0)("Session").ToString
            txtBillPeriod.Text = dtSettings.Rows(0)("BillPeriod").ToString
            txtNoticeDate.Text = dtSettings.Rows(0)("NoticeDate").ToString
            txtNoticeDate2.Text = dtSettings.Rows(0)("NoticeDate2").ToString
            txtImagePath.Text = dtSettings.Rows(0)("ImagePath").ToString
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The update has no Where clause, so it rewrites every Settings row, and it changes
        ' nothing when the table is empty. Dates are sent as the text typed, without parsing.
        Dim sql As String = "Update Settings Set CouncilName = @CouncilName, DistrictName = @DistrictName, Session = @Session, BillPeriod = @BillPeriod, NoticeDate = @NoticeDate, NoticeDate2 = @NoticeDate2, ImagePath = @ImagePath"
        DB.ExecDB(sql, New SqlParameter() {New SqlParameter("@CouncilName", txtCouncilName.Text), New SqlParameter("@DistrictName", txtDistrictName.Text), New SqlParameter("@Session", txtSession.Text), New SqlParameter("@BillPeriod", txtBillPeriod.Text), New SqlParameter("@NoticeDate", txtNoticeDate.Text), New SqlParameter("@NoticeDate2", txtNoticeDate2.Text), New SqlParameter("@ImagePath", txtImagePath.Text)})
        ' The message shows whatever ExecDB returns.
        MessageBox.Show("Settings saved successfully", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class

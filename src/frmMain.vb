''' <summary>
''' Acts as the MDI container for the application's modules and gates which child forms a logged-in
''' user may open. The caller sets UserId first. Load then uses it to read that user's Login row,
''' shows the top menus and puts the username in a label. Nearly every menu handler queries the same
''' Login row again, reads its role code, and either opens a new child form parented to this window
''' or shows an information box. Because the role is fetched on each click, a change to the stored
''' role takes effect on the next menu click without reopening this form.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Identifies the logged-in user in every Login query here and is handed on to several child
    ''' forms. It must be set before the form is shown, because Load reads it at once; left at its
    ''' default of 0, the queries look for UserId 0.
    ''' </summary>
    Public UserId As Integer
    ''' <summary>
    ''' Opens the assessment form for role codes "0" and "2" only. For example, with UserId 5 the
    ''' query becomes "Select * From Login Where UserId = 5"; a stored role of "1" fails both tests,
    ''' so the message box appears instead.
    ''' </summary>
    Private Sub PropertyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertyToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        ' The integer is concatenated straight into the SQL text, so the query depends on UserId
        ' matching exactly one Login row.
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        ' Rows(0) assumes the query returned a row; with an empty result the DataRowCollection
        ' indexer throws. The Object value is converted implicitly to String for the comparisons
        ' below.
        role = dtTabLogin.Rows(0).Item("role")
        ' VB's Or evaluates both comparisons, which is harmless here because both only read the
        ' same string.
        If role = "0" Or role = "2" Then
            Dim frmDirect As New chkNewAssessment
            ' Setting MdiParent works only because this form is an MDI container, as the MdiClient
            ' check in Load shows. Each click creates a new instance, so repeated clicks open
            ' several copies.
            frmDirect.MdiParent = Me
            ' The child receives the user id before Show, so its own Load can already use it.
            frmDirect.UserId = UserId
            frmDirect.StartPosition = FormStartPosition.CenterScreen
            frmDirect.Show()
        Else
            MessageBox.Show("Only Master Admin can see Property Master list!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same role gate as the property menu ("0" or "2") but opens the property list form
    ''' instead.
    ''' </summary>
    Private Sub ListPropertyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListPropertyToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Or role = "2" Then
            Dim frmListProp As New frmListProperty

            frmListProp.MdiParent = Me
            frmListProp.StartPosition = FormStartPosition.CenterScreen
            frmListProp.UserId = UserId
            frmListProp.Show()
        Else
            MessageBox.Show("Only Master Admin can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is wired up elsewhere. Unlike most handlers, it
    ''' opens its form without a role check.
    ''' </summary>
    Private Sub ViewPropertyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmView As New frmViewProperty
        frmView.MdiParent = Me
        frmView.StartPosition = FormStartPosition.CenterScreen
        frmView.Show()
    End Sub

    ''' <summary>
    ''' Prepares the container's appearance and the menus for the current user. This runs once when
    ''' the form first loads, so UserId must already be set.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The MDI client area is a separate control that draws its own background; copying the
        ' form's BackColor to it makes the child-window area match the form.
        For Each Ctl As Control In Me.Controls
            If TypeOf Ctl Is MdiClient Then
                Ctl.BackColor = Me.BackColor
            End If

        Next


        Dim dtTabLogin As New DataTable
        Dim strSelect As String
        ' Reads the same Login row the menu handlers use; the row must exist, or the Rows(0)
        ' lookups below throw.
        strSelect = "Select * from Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        ' The role is compared late-bound, as an Object against a string. Each of the codes "0" to
        ' "3" makes the same four menus visible; any other code leaves them as the designer set
        ' them, and the per-item role checks still apply in each handler.
        If dtTabLogin.Rows(0).Item("role") = "0" Then
            OthersToolStripMenuItem.Visible = True
            PropertyToolStripMenuItem.Visible = True
            ReportToolStripMenuItem.Visible = True
            BillToolStripMenuItem.Visible = True


        ElseIf dtTabLogin.Rows(0).Item("role") = "1" Then
            OthersToolStripMenuItem.Visible = True
            PropertyToolStripMenuItem.Visible = True
            ReportToolStripMenuItem.Visible = True

            BillToolStripMenuItem.Visible = True
        ElseIf dtTabLogin.Rows(0).Item("role") = "2" Then
            OthersToolStripMenuItem.Visible = True
            PropertyToolStripMenuItem.Visible = True
            ReportToolStripMenuItem.Visible = True

            BillToolStripMenuItem.Visible = True

        ElseIf dtTabLogin.Rows(0).Item("role") = "3" Then
            OthersToolStripMenuItem.Visible = True
            PropertyToolStripMenuItem.Visible = True
            ReportToolStripMenuItem.Visible = True

            BillToolStripMenuItem.Visible = True


        End If


        ' ToString turns a DBNull username into an empty label instead of throwing.
        Me.Label2.Text = dtTabLogin.Rows(0).Item("username").ToString()
    End Sub

    ''' <summary>
    ''' The settings form is limited to role "0". Unlike other forms here, it is not given the user
    ''' id.
    ''' </summary>
    Private Sub SettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmSettings As New frmSetting
            frmSettings.MdiParent = Me
            frmSettings.StartPosition = FormStartPosition.CenterScreen
            frmSettings.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The bill list is limited to role "0" and receives the user id.
    ''' </summary>
    Private Sub BillListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillListToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmBillData As New frmListBillData
            frmBillData.MdiParent = Me
            frmBillData.UserId = UserId
            frmBillData.StartPosition = FormStartPosition.CenterScreen
            frmBillData.Show()
        Else
            MessageBox.Show("Only Master Admin can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Bill generation is limited to role "0" and, like settings, is opened without a user id.
    ''' </summary>
    Private Sub GenerateTaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateTaxToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmBillGeneration As New BillGeneration
            frmBillGeneration.MdiParent = Me
            frmBillGeneration.StartPosition = FormStartPosition.CenterScreen
            frmBillGeneration.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Empty and without a Handles clause, so nothing happens when it is called.
    ''' </summary>
    Private Sub BillCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The report filter form is limited to role "0".
    ''' </summary>
    Private Sub ReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportsToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmRptFilter As New frmReportFilter
            frmRptFilter.MdiParent = Me
            frmRptFilter.StartPosition = FormStartPosition.CenterScreen
            frmRptFilter.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The user list form is limited to role "0".
    ''' </summary>
    Private Sub UsersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmUsers As New frmListUser
            frmUsers.MdiParent = Me
            frmUsers.StartPosition = FormStartPosition.CenterScreen
            frmUsers.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Empty link-click handler with no Handles clause.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub ListObjectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BillCollectionListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ListSecondObjectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Has no Handles clause and no role check; when called, it opens the collection report form.
    ''' </summary>
    Private Sub BillReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmView As New frmCollectionRep
        frmView.MdiParent = Me
        frmView.StartPosition = FormStartPosition.CenterScreen
        frmView.Show()

    End Sub

    ''' <summary>
    ''' The first-objection list is limited to role "0" and gets the user id.
    ''' </summary>
    Private Sub FirstObjectionListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstObjectionListToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmObjection As New frmListObjection
            frmObjection.MdiParent = Me
            frmObjection.StartPosition = FormStartPosition.CenterScreen
            frmObjection.UserId = UserId
            frmObjection.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The second-objection list follows the same role "0" gate and passes the user id.
    ''' </summary>
    Private Sub SecondObjectionListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondObjectionListToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmListSecObjection As New frmListSecondObjection
            frmListSecObjection.MdiParent = Me
            frmListSecObjection.StartPosition = FormStartPosition.CenterScreen
            frmListSecObjection.UserId = UserId
            frmListSecObjection.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Bill collection is open to role codes "0" and "1". With role "2", for example, both
    ''' comparisons are false and the message box is shown.
    ''' </summary>
    Private Sub CollectBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CollectBillToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Or role = "1" Then
            Dim frmBillColl As New frmBillCollection

            frmBillColl.MdiParent = Me
            frmBillColl.UserId = UserId
            frmBillColl.StartPosition = FormStartPosition.CenterScreen
            frmBillColl.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' The collection list uses the same "0" or "1" gate as bill collection and passes the user id
    ''' before Show.
    ''' </summary>
    Private Sub ListCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListCollectionToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Or role = "1" Then
            Dim frmBillCollList As New frmListBillDataCollection

            frmBillCollList.MdiParent = Me
            frmBillCollList.UserId = UserId

            frmBillCollList.StartPosition = FormStartPosition.CenterScreen
            frmBillCollList.Show()

        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' Logging out ends the whole application rather than returning to a login screen.
    ''' </summary>
    Private Sub LogoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoutToolStripMenuItem.Click
        ' Application.Exit asks every open form to close and returns. The End statement that
        ' follows then stops the process at once, so nothing after it runs.
        Application.Exit()
        End
    End Sub

    ''' <summary>
    ''' Empty handler for the parent Bill menu; its sub-items have their own handlers.
    ''' </summary>
    Private Sub BillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BillToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Manual bill generation is limited to role "0".
    ''' </summary>
    Private Sub ManualBillGenerationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualBillGenerationToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmBillGenerationManual As New BillGenerationManual
            frmBillGenerationManual.MdiParent = Me
            frmBillGenerationManual.StartPosition = FormStartPosition.CenterScreen
            frmBillGenerationManual.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. When called, it applies the "0" or "1" gate and opens the manual
    ''' collection form with the user id.
    ''' </summary>
    Private Sub ManualBillCollectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Or role = "1" Then
            Dim frmBillCollM As New frmBillCollectionManual

            frmBillCollM.MdiParent = Me
            frmBillCollM.UserId = UserId
            frmBillCollM.StartPosition = FormStartPosition.CenterScreen
            frmBillCollM.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The tax update form is limited to role "0".
    ''' </summary>
    Private Sub UpdateTaxesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateTaxesToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Then
            Dim frmUpdateTax As New frmUpdateTaxes
            frmUpdateTax.MdiParent = Me
            frmUpdateTax.StartPosition = FormStartPosition.CenterScreen
            frmUpdateTax.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. When called, it gates on "0" or "1" and opens the back-dated
    ''' collection form with the user id.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Or role = "1" Then
            Dim frmBillCollBack As New frmBillCollectionBackDate

            frmBillCollBack.MdiParent = Me
            frmBillCollBack.UserId = UserId
            frmBillCollBack.StartPosition = FormStartPosition.CenterScreen
            frmBillCollBack.Show()
        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Revaluation is open to role codes "0" and "1". It is the only child given both the user id
    ''' and the username.
    ''' </summary>
    Private Sub RevaluationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevaluationToolStripMenuItem.Click
        Dim strSelect As String
        Dim dtTabLogin As DataTable
        Dim role As String
        strSelect = "Select * From Login Where UserId = " & UserId
        dtTabLogin = DB.ReturnDataTable(strSelect)
        role = dtTabLogin.Rows(0).Item("role")
        If role = "0" Or role = "1" Then
            Dim frmRevalu As New frmRevaluation

            frmRevalu.MdiParent = Me
            frmRevalu.UserId = UserId
            ' Reuses the Login row already fetched for the role check instead of querying again;
            ' the Object value is converted implicitly for the Username member.
            frmRevalu.Username = dtTabLogin.Rows(0).Item("username")
            frmRevalu.StartPosition = FormStartPosition.CenterScreen
            frmRevalu.Show()

        Else
            MessageBox.Show("Only Master Admin can can use this module!", "INFO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the image upload form with no role check and without passing the user id.
    ''' </summary>
    Private Sub ImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageToolStripMenuItem.Click
        Dim frmUploadImage As New frmImageUpload
        frmUploadImage.MdiParent = Me
        frmUploadImage.StartPosition = FormStartPosition.CenterScreen
        frmUploadImage.Show()
    End Sub
End Class

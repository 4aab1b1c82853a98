Imports System.IO

<Collection("Database")>
Public Class ScreensTests
    Implements IDisposable

    ''' <summary>
    ''' The main form is built directly with UserId 1, the id the seeded admin gets at login, so
    ''' admin-only menus open without the login screen.
    ''' </summary>
    Private ReadOnly main As New frmMain With {.UserId = 1}

    Public Sub New()
        ' The form must be shown before its menu items are clicked; each test gets its own
        ' instance.
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.CloseAll()
    End Sub

    <Fact>
    Public Sub UsersListsAddsAndDeletesAUserAndRefusesAnEmptyPassword()
        Ui.Run(Sub() main.UsersToolStripMenuItem.PerformClick())
        Dim users As frmListUser = Ui.OpenForm(Of frmListUser)()
        users.txtUserName.Text = "operator7"
        Ui.Run(Sub() users.btnAdd.PerformClick())
        Assert.Equal({"Please enter the user name and the password!"}, Ui.Messages)
        ' A missing password is refused before any Login row is written.
        Assert.False(DB.RecordExists("Select * From Login Where UserName = 'operator7'"))
        users.txtPassword.Text = "pw7"
        ' With index 3 picked, the Role column is stored as "3".
        users.cmbRole.SelectedIndex = 3
        Ui.Run(Sub() users.btnAdd.PerformClick())
        Dim added = DB.ReturnDataTable("Select * From Login Where UserName = 'operator7'")
        Assert.Equal({"pw7", "3"}, {added.Rows(0)("Password").ToString, added.Rows(0)("Role").ToString})
        Dim row = users.dgvUsers.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells("UserName").Value = "operator7")
        ' Making the row's cell current is what points Delete at operator7.
        users.dgvUsers.CurrentCell = row.Cells(0)
        Ui.Run(Sub() users.btnDelete.PerformClick())
        Assert.False(DB.RecordExists("Select * From Login Where UserName = 'operator7'"))
        Assert.DoesNotContain(users.dgvUsers.Rows.Cast(Of DataGridViewRow)(), Function(r) r.Cells("UserName").Value = "operator7")
    End Sub

    <Fact>
    Public Sub SettingShowsAndSavesTheSettingsRowThatTheNextReportPrints()
        Ui.Run(Sub() main.SettingToolStripMenuItem.PerformClick())
        Dim setting As frmSetting = Ui.OpenForm(Of frmSetting)()
        Assert.Equal("Municipal Council", setting.txtCouncilName.Text)
        setting.txtCouncilName.Text = "Nagar Parishad"
        setting.txtNoticeDate.Text = "15-12-2026"
        Ui.Run(Sub() setting.btnSave.PerformClick())
        Try
            ' NoticeDate is stored as the text typed, in dd-MM-yyyy form.
            Assert.Equal("15-12-2026", DB.ReturnScaler("Select NoticeDate From Settings"))
            ' Saving rewrites the single Settings row rather than adding another.
            Assert.Equal(1, DB.ReturnDataTable("Select * From Settings").Rows.Count)
            ' The next report prints what was saved.
            TestData.AddProperty(main, "72", "72/1")
            Dim sheet As PropertyViewer = TestData.OpenReport(Of PropertyViewer)(main, "Calculation Sheet", "72")
            ' The council name is read from the data behind the report viewer, not from the
            ' rendered page.
            Assert.Equal("Nagar Parishad", Ui.ReportTable(sheet.CrystalReportViewer1, "PropertyMaster").Rows(0)("CouncilName"))
        Finally
            ' The name is put back even when an assert fails, since other tests expect "Municipal
            ' Council" in the Settings row.
            DB.ExecDB("Update Settings Set CouncilName = 'Municipal Council'")
        End Try
    End Sub

    <Fact>
    Public Sub ImageStoresThePictureWhereTheCalculationSheetReadsItAndRefusesAnUnknownProperty()
        ' A fresh folder per run keeps images of earlier runs from satisfying the file check
        ' below.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "pm-images-" & Guid.NewGuid().ToString("N"))
        Dim picture As String = Path.Combine(Path.GetTempPath(), "pm-picture.png")
        Using bmp As New Bitmap(8, 8), fs As New FileStream(picture, FileMode.Create)
            bmp.Save(fs, Imaging.ImageFormat.Png)
        End Using
        ' The property is inserted straight into the table with only a ward and a number.
        DB.ExecDB("Insert Into Property_Master (NewWardNo, NewPropertyNumber) Values ('71', '12/3')")
        ' ImagePath points uploads at the temporary folder and is reset to '.' in Finally.
        DB.ExecDB("Update Settings Set ImagePath = '" & folder & "'")
        Try
            Ui.Run(Sub() main.ImageToolStripMenuItem.PerformClick())
            Dim upload As frmImageUpload = Ui.OpenForm(Of frmImageUpload)()
            upload.txtWardNo.Text = "71"
            ' Property 99 does not exist in ward 71, so the upload is refused with a message.
            upload.txtPropertyNo.Text = "99"
            upload.txtImageFile.Text = picture
            Ui.Run(Sub() upload.btnUpload.PerformClick())
            Assert.Equal({"No such property in Property Master!"}, Ui.Messages)
            upload.txtPropertyNo.Text = "12/3"
            Ui.Run(Sub() upload.btnUpload.PerformClick())
            ' The picture is saved under Images\<ward>\<number>.jpg with '/' of the number turned
            ' into '-'; the bytes are read first so the stream Image.FromStream keeps is not the
            ' file, and the PNG given must come back encoded as JPEG.
            Using img As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Path.Combine(folder, "Images", "71", "12-3.jpg"))))
                Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
            End Using
        Finally
            DB.ExecDB("Update Settings Set ImagePath = '.'")
        End Try
    End Sub
End Class

Imports System.IO

<Collection("Database")>
Public Class DownloadImageTests
    <Fact>
    Public Sub DownloadImageLandsThePhotoFromTheImageStoreWhereTheCodeSavesIt()
        Dim url As String = System.Configuration.ConfigurationManager.AppSettings("IMAGE_STORE_URL")
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim store As String = Path.Combine(root, "stubs", "ImageStore")
        Dim work As String = Path.Combine(Path.GetTempPath(), "pm-download-" & Guid.NewGuid().ToString("N"))
        ' The drive-style path is not rooted on this Unix platform, so Path.Combine puts it under
        ' the temp folder, and the download lands there once the temp folder is the current
        ' directory.
        Directory.CreateDirectory(Path.Combine(work, "D:/.Net version/SampleProject/bin/Debug/Images"))
        Dim server As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m http.server " & New Uri(url).Port & " --bind 127.0.0.1 --directory """ & store & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        Dim before As String = Environment.CurrentDirectory
        Dim main As New frmMain With {.UserId = 1}
        Try
            ' Gives the server time to start listening before anything requests an image.
            Threading.Thread.Sleep(1500)
            main.Show()
            Ui.Run(Sub() main.ListPropertyToolStripMenuItem.PerformClick())
            Environment.CurrentDirectory = work
            Ui.Run(Sub() Ui.OpenForm(Of frmListProperty)().Button6.PerformClick())
            ' A second click downloads it again over the first file.
            Ui.Run(Sub() Ui.OpenForm(Of frmListProperty)().Button6.PerformClick())
            ' The saved file must match the served file byte for byte.
            Assert.Equal(File.ReadAllBytes(Path.Combine(store, "v0/b/sample-bucket.appspot.com/o/uploads/2_5766_1_2_1.jpg")), File.ReadAllBytes(Path.Combine(work, "D:/.Net version/SampleProject/bin/Debug/Images/1.jpg")))
        Finally
            ' These steps run in Finally, so a failed assertion still restores the directory,
            ' stops the server and closes the forms before later tests run.
            Environment.CurrentDirectory = before
            server.Kill()
            Ui.CloseAll()
        End Try
    End Sub
End Class

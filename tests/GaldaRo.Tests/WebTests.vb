Imports System.Linq

''' <summary>
''' Web pages and web files, fetched from a server on this machine's loopback.
''' </summary>
Public Class WebTests

    <Fact>
    Public Sub DownloadSavesThePageAndTheLinkedPageWithTheLinkRewritten()
        NewDevice()
        Dim server = Serve(New Dictionary(Of String, String) From {
            {"/", "<html><body><a href=""page2.htm"">Two</a></body></html>"},
            {"/page2.htm", "<html><body>second page</body></html>"}})
        Try
            StartMainWindow().MenuItem17.PerformClick()
            Dim web As frmDLoadFromWeb = Application.OpenForms.OfType(Of frmDLoadFromWeb).Last()
            web.UrlTextBox.Text = "http://localhost"
            web.btnSaveURL.PerformClick()
            web.btnSaveUrls.PerformClick()
            web.Close()
        Finally
            server.Stop()
        End Try

        Assert.Contains("localhost_page2.htm.htm", ProgramFile("localhost.htm"))
        Assert.Contains("second page", ProgramFile("localhost_page2.htm.htm"))
        Assert.Equal("http://localhost", ProgramFile("WWW.txt").Trim())
    End Sub

    <Fact>
    Public Sub SyncFetchesTheWebFilesAndSyncsThemToTheDevice()
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        Dim webFolder As String = TempFolder()
        Directory.CreateDirectory(Path.Combine(device, "Docs"))
        Directory.CreateDirectory(Path.Combine(device, "Web"))
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", "\Docs")
        KeepFolder("SPDir5.txt", "\Program Files")
        Dim main As Form1 = StartMainWindow()
        main.MenuItem18.PerformClick()
        Dim files As frmDloadFilesFromWeb = Application.OpenForms.OfType(Of frmDloadFilesFromWeb).Last()
        For Each address As String In {"http://localhost/file.txt", "http://localhost/missing.txt"}
            files.UrlTextBox.Text = address
            files.btnSaveURL.PerformClick()
        Next
        files.txtLocationOnHD.Text = webFolder
        WithModal(Sub() files.btnBrowseDevice.PerformClick(),
                  Sub(window)
                      Dim dialog As frmSphoneDir8 = window
                      dialog.cmdBrowseSphone.PerformClick()
                      dialog.lstFiles.FocusedItem = dialog.lstFiles.Items.Cast(Of ListViewItem).First(Function(item) item.Text = "\Web")
                      DoubleClick(dialog.lstFiles)
                      dialog.Command1.PerformClick()
                  End Sub)
        files.btnSaveAndClose.PerformClick()
        main.chkWebDload.Checked = True

        Dim server = Serve(New Dictionary(Of String, String) From {{"/file.txt", "served"}})
        Try
            main.Sync.PerformClick()
        Finally
            server.Stop()
        End Try

        Assert.Contains("File Saved: http://localhost/file.txt", LogOf(main))
        Assert.Contains("File Not Saved: http://localhost/missing.txt", LogOf(main))
        Assert.Equal("served", File.ReadAllText(Path.Combine(device, "Web/file.txt")))
        Assert.Equal("""\Program Files""", ProgramFile("SPDir5.txt").Trim())
    End Sub

    <Fact>
    Public Sub WebPagesDeviceFolderIsKeptInItsOwnFile()
        Directory.CreateDirectory(Path.Combine(NewDevice(), "Pages"))
        KeepFolder("SPDir5.txt", "\Program Files")
        StartMainWindow().MenuItem17.PerformClick()
        Dim web As frmDLoadFromWeb = Application.OpenForms.OfType(Of frmDLoadFromWeb).Last()
        WithModal(Sub() web.btnBrowseDevice.PerformClick(),
                  Sub(window)
                      Dim dialog As frmSphoneDir7 = window
                      dialog.cmdBrowseSphone.PerformClick()
                      dialog.lstFiles.SelectedItem = "\Pages"
                      DoubleClick(dialog.lstFiles)
                      dialog.Command1.PerformClick()
                  End Sub)
        web.Close()

        Assert.Equal("\Pages", ProgramFile("WWWDevicePath.txt").Trim())
        Assert.Equal("""\Program Files""", ProgramFile("SPDir5.txt").Trim())
    End Sub

End Class

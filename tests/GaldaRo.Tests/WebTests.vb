Imports System.Linq

''' <summary>
''' Web pages and web files, fetched from a server on this machine's loopback.
''' </summary>
Public Class WebTests

    <Fact>
    Public Sub DownloadSavesThePageAndTheLinkedPageWithTheLinkRewritten()
        NewDevice()
        ' Only these paths are served, so "/missing" below gets a 404.
        Dim server = Serve(New Dictionary(Of String, String) From {
            {"/", "<html><body><a href=""page2.htm"">page2.htm</a> <a href=""sub/page2.htm"">Sub</a></body></html>"},
            {"/page2.htm", "<html><body>second page</body></html>"},
            {"/sub/page2.htm", "<html><body>sub page</body></html>"},
            {"/docs", "<html><body><a href=""page3.htm"">Three</a></body></html>"},
            {"/docs/page3.htm", "<html><body>third page</body></html>"}})
        Try
            ' The web page form is found as the last open form of its type.
            StartMainWindow().MenuItem17.PerformClick()
            Dim web As frmDLoadFromWeb = Application.OpenForms.OfType(Of frmDLoadFromWeb).Last()
            ' An address that is not served, and one with a path.
            For Each address As String In {"http://localhost", "http://localhost/missing", "http://localhost/docs"}
                web.UrlTextBox.Text = address
                web.btnSaveURL.PerformClick()
            Next
            ' The pages are fetched only here, while the server is still running. Finally stops
            ' the server even if the fetch throws.
            web.btnSaveUrls.PerformClick()
            web.Close()
        Finally
            server.Stop()
        End Try

        ' Each link's own target is rewritten, and nothing else of the page.
        Assert.Contains("href=""localhost_page2.htm.htm"">page2.htm</a>", ProgramFile("localhost.htm"))
        ' The saved name joins the host and the path segments with underscores and then adds
        ' ".htm". Example: /sub/page2.htm gives localhost_sub_page2.htm.htm.
        Assert.Contains("href=""localhost_sub_page2.htm.htm""", ProgramFile("localhost.htm"))
        Assert.Contains("second page", ProgramFile("localhost_page2.htm.htm"))
        Assert.Contains("sub page", ProgramFile("localhost_sub_page2.htm.htm"))
        ' The link on the page at /docs is resolved under /docs, since the page is fetched from
        ' /docs/page3.htm and saved as localhost_docs_page3.htm.htm.
        Assert.Contains("href=""localhost_docs_page3.htm.htm""", ProgramFile("localhost_docs.htm"))
        Assert.Contains("third page", ProgramFile("localhost_docs_page3.htm.htm"))
        Assert.Equal("http://localhost" & vbCrLf & "http://localhost/missing" & vbCrLf & "http://localhost/docs", ProgramFile("WWW.txt").Trim())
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
        ' SPDir5.txt is preset so the final assert can show that choosing the web files' device
        ' folder leaves it unchanged.
        KeepFolder("SPDir5.txt", "\Program Files")
        Dim main As Form1 = StartMainWindow()
        main.MenuItem18.PerformClick()
        Dim files As frmDloadFilesFromWeb = Application.OpenForms.OfType(Of frmDloadFilesFromWeb).Last()
        ' No server is running yet, so saving these addresses fetches nothing.
        For Each address As String In {"http://localhost/file.txt", "http://localhost/missing.txt"}
            files.UrlTextBox.Text = address
            files.btnSaveURL.PerformClick()
        Next
        files.txtLocationOnHD.Text = webFolder
        ' The browse button opens frmSphoneDir8 as a modal window. The drive step lists the
        ' device, enters "\Web" and confirms with Command1, which also closes it.
        WithModal(Sub() files.btnBrowseDevice.PerformClick(),
                  Sub(window)
                      Dim dialog As frmSphoneDir8 = window
                      dialog.cmdBrowseSphone.PerformClick()
                      dialog.lstFiles.FocusedItem = dialog.lstFiles.Items.Cast(Of ListViewItem).First(Function(item) item.Text = "\Web")
                      DoubleClick(dialog.lstFiles)
                      dialog.Command1.PerformClick()
                  End Sub)
        files.btnSaveAndClose.PerformClick()
        ' With this box checked, Sync fetches the saved web files.
        main.chkWebDload.Checked = True

        ' The server starts only now, so the files are fetched during the sync.
        Dim server = Serve(New Dictionary(Of String, String) From {{"/file.txt", "served"}})
        Try
            main.Sync.PerformClick()
        Finally
            server.Stop()
        End Try

        Assert.Contains("File Saved: http://localhost/file.txt", LogOf(main))
        Assert.Contains("File Not Saved: http://localhost/missing.txt", LogOf(main))
        ' The fetched file ends up in the device's Web folder that was chosen above.
        Assert.Equal("served", File.ReadAllText(Path.Combine(device, "Web/file.txt")))
        Assert.Equal("""\Program Files""", ProgramFile("SPDir5.txt").Trim())
    End Sub

    <Fact>
    Public Sub WebPagesDeviceFolderIsKeptInItsOwnFile()
        Directory.CreateDirectory(Path.Combine(NewDevice(), "Pages/Old"))
        KeepFolder("SPDir5.txt", "\Program Files")
        StartMainWindow().MenuItem17.PerformClick()
        Dim web As frmDLoadFromWeb = Application.OpenForms.OfType(Of frmDLoadFromWeb).Last()
        ' Each walk opens the device browser, lists the device, steps into "\Pages" and then
        ' "\Pages\Old", and hands the dialog to finish.
        Dim walk = Sub(finish As Action(Of frmSphoneDir7))
                       WithModal(Sub() web.btnBrowseDevice.PerformClick(),
                                 Sub(window)
                                     Dim dialog As frmSphoneDir7 = window
                                     dialog.cmdBrowseSphone.PerformClick()
                                     For Each folder As String In {"\Pages", "\Pages\Old"}
                                         ' This dialog's list is chosen by its string item, unlike
                                         ' frmSphoneDir8's ListViewItem.
                                         dialog.lstFiles.SelectedItem = folder
                                         DoubleClick(dialog.lstFiles)
                                     Next
                                     finish(dialog)
                                 End Sub)
                   End Sub
        walk(Sub(dialog) dialog.Command1.PerformClick())
        ' Command1 hands the chosen device folder back to the form.
        Assert.Equal("\Pages\Old", web.txtBrowseDevice.Text)
        ' Up, then the dialog closed without its button.
        walk(Sub(dialog)
                 ' Up goes from "\Pages\Old" back to "\Pages", and the dialog is then closed
                 ' without confirming.
                 dialog.cmdUp.PerformClick()
                 dialog.Close()
             End Sub)
        ' The kept files are read only after the form is closed.
        web.Close()

        ' The assert expects the folder from the Up step, not "\Pages\Old", and it is stored
        ' without the quotes that KeepFolder writes.
        Assert.Equal("\Pages", ProgramFile("WWWDevicePath.txt").Trim())
        Assert.Equal("""\Program Files""", ProgramFile("SPDir5.txt").Trim())
    End Sub

End Class

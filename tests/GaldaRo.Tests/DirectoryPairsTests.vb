Imports System.Linq

''' <summary>
''' Directory pairs 2-6 in frmDirectories: pair 2 picked and synced, then skipped by its box.
''' </summary>
Public Class DirectoryPairsTests

    <Fact>
    Public Sub PairTwoSyncsBothWaysUntilItsBoxSkipsIt()
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        Dim pcTwo As String = TempFolder()
        Directory.CreateDirectory(Path.Combine(device, "Docs"))
        WriteFile(pcTwo, "two.txt", "2")
        WriteFile(device, "Pair2/device.txt", "d")
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", "\Docs")
        Dim main As Form1 = StartMainWindow()
        main.MenuItem15.PerformClick()
        Dim pairs As frmDirectories = frmDirectories.DefInstance
        pairs.txtpcdir1.Text = pcTwo
        pairs.cmdBrowseDevice1.PerformClick()
        Dim dialog As frmSphonedir2 = frmSphonedir2.DefInstance
        Assert.False(pairs.Enabled)
        dialog.cmdBrowseSphone.PerformClick()
        dialog.lstFiles.FocusedItem = dialog.lstFiles.Items.Cast(Of ListViewItem).First(Function(item) item.Text = "\Pair2")
        DoubleClick(dialog.lstFiles)
        dialog.Command1.PerformClick()
        Assert.True(pairs.Enabled)
        Assert.Equal("\Pair2", pairs.txtSPVpath1.Text)
        Assert.Equal("""\Pair2""", ProgramFile("SPDir1.txt").Trim())

        main.Sync.PerformClick()

        Assert.Equal("2", File.ReadAllText(Path.Combine(device, "Pair2/two.txt")))
        Assert.Equal("d", File.ReadAllText(Path.Combine(pcTwo, "device.txt")))
        Assert.DoesNotContain(PcPrompt, LogOf(main))

        ' Checking CheckBox1 is saved as "1" under RSSYNC Settings, and later.txt, written after
        ' that, is not copied on the next sync.
        pairs.CheckBox1.Checked = True
        WriteFile(pcTwo, "later.txt", "3")
        main.Sync.PerformClick()

        Assert.Equal("1", GetSetting("RSSYNC", "Settings", "CheckBox1"))
        Assert.False(File.Exists(Path.Combine(device, "Pair2/later.txt")))
    End Sub

End Class

''' <summary>
''' The options, kept across a restart, and continuous sync.
''' </summary>
Public Class OptionsTests

    <Fact>
    Public Sub OptionsAreKeptAcrossARestart()
        NewDevice()
        Dim first As Form1 = StartMainWindow()
        ' These menu clicks and the checkbox are changed in the first window only, and the second
        ' window started below must read them all back.
        first.MenuItem5.PerformClick()
        first.MenuItem10.PerformClick()
        first.chkWebDload.Checked = True
        first.MenuItem6.PerformClick()
        first.Hide()

        Dim second As Form1 = StartMainWindow()
        Assert.True(second.MenuItem5.Checked)
        ' ChkLogSync and StartSmart are never set here directly, so they are expected to follow
        ' the menu items clicked in the first window.
        Assert.True(second.ChkLogSync.Checked)
        Assert.True(second.MenuItem10.Checked)
        Assert.True(second.chkWebDload.Checked)
        Assert.True(second.StartSmart.Checked)
        Assert.True(second.MenuItem6.Checked)

        ' Clearing these two in the second window must clear MenuItem6 and MenuItem10 in the
        ' third.
        second.StartSmart.Checked = False
        second.ChkLogSync.Checked = False
        second.Hide()
        Dim third As Form1 = StartMainWindow()
        Assert.False(third.MenuItem6.Checked)
        Assert.False(third.MenuItem10.Checked)
    End Sub

    <Fact>
    Public Sub ContinuousSyncRunsTheSyncAgainByItself()
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        Directory.CreateDirectory(Path.Combine(device, "Docs"))
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", "\Docs")
        ' Continuous sync is switched on and given a 500 interval through the saved settings
        ' before the window starts, so nothing here clicks it on.
        SaveSetting("RSSYNC", "Settings", "cont", "1")
        SaveSetting("RSSYNC", "Settings", "conttime", "500")
        Dim main As Form1 = StartMainWindow()
        Try
            WriteFile(pc, "first.txt", "1")
            WaitFor(Function() File.Exists(Path.Combine(device, "Docs/first.txt")))
            WriteFile(pc, "second.txt", "2")
            WaitFor(Function() File.Exists(Path.Combine(device, "Docs/second.txt")))

            main.ChkLogSync.Checked = True
            main.Sync.PerformClick()
            main.Sync.PerformClick()
            main.Sync.PerformClick()
            ' The log is emptied after the three manual syncs, so the count covers only the runs
            ' made by themselves during the next 2.1 seconds. Each run writes one "Comparing
            ' Directory Status For" line, and the split length minus one counts them. With a 500
            ' interval that is about 4, and the range 1 to 5 leaves room for timing.
            File.WriteAllText(Path.Combine(ProgramFolder, "sync.log"), "")
            Dim start As Date = Now
            WaitFor(Function() Now > start.AddSeconds(2.1))
            Dim syncs As Integer = ProgramFile("sync.log").Split({"Comparing Directory Status For"}, StringSplitOptions.None).Length - 1
            Assert.InRange(syncs, 1, 5)
        Finally
            ' This runs even when an assertion fails, so continuous sync is switched off and
            ' "cont" is saved back as "0".
            If main.MenuItem21.Checked Then main.MenuItem21.PerformClick()
        End Try
        Assert.Equal("0", GetSetting("RSSYNC", "Settings", "cont"))
    End Sub

End Class

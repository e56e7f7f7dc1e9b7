''' <summary>
''' The sync of pair 1 through the device stand-in.
''' </summary>
Public Class SyncTests

    <Fact>
    Public Sub SyncCopiesNewAndNewerFilesBothWays()
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        WriteFile(pc, "a.txt", "a")
        WriteFile(pc, "sub/b.txt", "b")
        ' SPDir.txt holds "\Docs", and the asserts read that as the Docs folder under the folder
        ' NewDevice returned.
        WriteFile(device, "Docs/c.txt", "c")
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", "\Docs")
        Dim main As Form1 = StartMainWindow()

        ' A single click copies both ways: c.txt to the PC, and a.txt and sub/b.txt to the device,
        ' subfolder included.
        main.Sync.PerformClick()

        Assert.Equal("c", File.ReadAllText(Path.Combine(pc, "c.txt")))
        Assert.Equal("a", File.ReadAllText(Path.Combine(device, "Docs/a.txt")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(device, "Docs/sub/b.txt")))
        Assert.Contains("File Sync From Device Completed Successfully.", LogOf(main))
        Assert.Contains("File Sync To Device Completed Successfully.", LogOf(main))

        WriteFile(pc, "c.txt", "changed")
        ' The PC's c.txt is dated a minute ahead, so it counts as newer than the device copy the
        ' first sync wrote. A write in the same second might not.
        File.SetLastWriteTime(Path.Combine(pc, "c.txt"), Now.AddMinutes(1))
        main.Sync.PerformClick()

        Assert.Equal("changed", File.ReadAllText(Path.Combine(device, "Docs/c.txt")))
        ' LogOf joins every entry of List1, and the log builds up across clicks, so this proves
        ' only that the message appeared during one of the two syncs.
        Assert.Contains("Source File is not newer than destination file.", LogOf(main))

        ' Nothing changed since the last sync, so neither direction has work.
        main.Sync.PerformClick()

        Assert.Contains("No files To Copy From The Device", LogOf(main))
        Assert.Contains("No Files To Copy To The Device", LogOf(main))
    End Sub

    <Fact>
    Public Sub DeletionsAreCarriedAcrossOnlyWhenSynchronizeDeletionsIsOn()
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        WriteFile(pc, "a.txt", "a")
        WriteFile(pc, "d.txt", "d")
        WriteFile(pc, "old/e.txt", "e")
        Directory.CreateDirectory(Path.Combine(device, "Docs"))
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", "\Docs")
        Dim main As Form1 = StartMainWindow()
        main.Sync.PerformClick()

        ' NewDevice removed the RSSYNC settings, so deletion sync starts off. The file deleted on
        ' the device is copied back from the PC.
        File.Delete(Path.Combine(device, "Docs/a.txt"))
        main.Sync.PerformClick()
        Assert.True(File.Exists(Path.Combine(device, "Docs/a.txt")))

        ' From here deletions carry across, as the asserts below show.
        main.MenuItem5.PerformClick()
        File.Delete(Path.Combine(device, "Docs/a.txt"))
        File.Delete(Path.Combine(pc, "d.txt"))
        ' The deletions run both ways. A deletion on the device removes the PC item, and one on
        ' the PC removes the device item, whole folders included.
        Directory.Delete(Path.Combine(device, "Docs/old"), True)
        main.Sync.PerformClick()

        Assert.False(File.Exists(Path.Combine(pc, "a.txt")))
        Assert.False(File.Exists(Path.Combine(device, "Docs/d.txt")))
        Assert.False(Directory.Exists(Path.Combine(pc, "old")))
        Assert.Contains("File Deletion Synchronized For: ", LogOf(main))
    End Sub

    <Theory>
    <InlineData("\")>
    <InlineData("\Data")>
    Public Sub DeletionsUnderTheDeviceFolderReachTheSameItemsOnThePC(ByVal deviceFolder As String)
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        ' TrimStart stops Path.Combine from taking the folder as rooted. "\Data" gives
        ' device/Data, and "\" gives "", which leaves the device folder itself.
        Dim local As String = Path.Combine(device, deviceFolder.TrimStart("\"c))
        ' The device folder's name again below it.
        WriteFile(local, "Old/Data/a.txt", "a")
        ' The sibling Old/a.txt must survive, though its name matches the deleted Old/Data/a.txt.
        WriteFile(local, "Old/a.txt", "a")
        WriteFile(local, "Old/Data/Gone/g.txt", "g")
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", deviceFolder)
        Dim main As Form1 = StartMainWindow()
        ' Deletion sync is on before the first sync, which copies the whole tree to the PC.
        main.MenuItem5.PerformClick()
        main.Sync.PerformClick()

        File.Delete(Path.Combine(local, "Old/Data/a.txt"))
        Directory.Delete(Path.Combine(local, "Old/Data/Gone"), True)
        ' A new PC file in the same folder must still reach the device, so the deletions must not
        ' be taken as clearing Old/Data.
        WriteFile(pc, "Old/Data/new.txt", "n")
        main.Sync.PerformClick()

        Assert.False(File.Exists(Path.Combine(pc, "Old/Data/a.txt")))
        Assert.False(Directory.Exists(Path.Combine(pc, "Old/Data/Gone")))
        Assert.Equal("a", File.ReadAllText(Path.Combine(pc, "Old/a.txt")))
        Assert.Equal("n", File.ReadAllText(Path.Combine(local, "Old/Data/new.txt")))
    End Sub

    <Fact>
    Public Sub DeviceLostDuringTheSyncIsLoggedAndTheWindowIsGivenBack()
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        WriteFile(device, "Docs/c.txt", "c")
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", "\Docs")
        Dim main As Form1 = StartMainWindow()
        ' When PullInfo is raised during the sync, the device folder is pointed at a "gone" path
        ' that nothing creates, so the device vanishes mid-sync.
        AddHandler main.TalleraCETPx1.PullInfo, Sub() Environment.SetEnvironmentVariable("GALDARO_DEVICE_DIR", Path.Combine(device, "gone"))

        main.Sync.PerformClick()

        Assert.Contains("Synchronization Failed: ", LogOf(main))
        ' Command1 is enabled again and Timer1 is stopped, so the window is usable after the
        ' failure.
        Assert.True(main.Command1.Enabled)
        Assert.False(main.Timer1.Enabled)
    End Sub

    <Theory>
    <InlineData(False, "\Docs", "Please Ensure The Mobile Device Is Connected")>
    <InlineData(True, PcPrompt, "You must select a directory to synchronize to for both the Device as well as the PC")>
    <InlineData(True, "\Temp", "Synchronizing any of the directories to the \Temp directory may result in data loss.  Please select another destination on the Device")>
    Public Sub SyncRefusesAndChangesNothing(ByVal deviceThere As Boolean, ByVal deviceFolder As String, ByVal message As String)
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        WriteFile(pc, "a.txt", "a")
        WriteFile(device, "Docs/c.txt", "c")
        ' This is set before the window starts, so the device is missing from the outset.
        If Not deviceThere Then Environment.SetEnvironmentVariable("GALDARO_DEVICE_DIR", Path.Combine(device, "gone"))
        ' For the PcPrompt case the PC folder is left at the prompt and the device folder is a
        ' valid "\Docs". Otherwise the real PC folder is paired with the given device folder.
        KeepFolder("PCDir.txt", IIf(deviceFolder = PcPrompt, PcPrompt, pc))
        KeepFolder("SPDir.txt", IIf(deviceFolder = PcPrompt, "\Docs", deviceFolder))
        Dim main As Form1 = StartMainWindow()

        ' MessageShownBy reads the message box's text and closes it, so the click returns.
        Assert.Equal(message, MessageShownBy(Sub() main.Sync.PerformClick()))

        ' Each side still holds only its one original file, so nothing was copied either way.
        Assert.Equal({Path.Combine(pc, "a.txt")}, Directory.GetFiles(pc))
        Assert.Equal({Path.Combine(device, "Docs", "c.txt")}, Directory.GetFiles(Path.Combine(device, "Docs")))
    End Sub

End Class

''' <summary>
''' The start: the main window with the kept folders, and the start with RSSYNCME.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' NewDevice has just set every numbered pair file to the prompts, so only the files written
    ''' below differ from a fresh start.
    ''' </summary>
    <Fact>
    Public Sub MainWindowShowsTheKeptFolders()
        NewDevice()
        KeepFolder("PCDir.txt", "/home/user/Notes")
        KeepFolder("SPDir.txt", "\My Documents")
        KeepFolder("PCDir1.txt", "/home/user/Music")

        Dim main As Form1 = StartMainWindow()

        Assert.Equal("/home/user/Notes", main.txtPCDir.Text)
        Assert.Equal("\My Documents", main.txtSPVpath.Text)
        Assert.Equal("/home/user/Music", frmDirectories.DefInstance.txtpcdir1.Text)
        ' SPDir1.txt still holds the prompt written by NewDevice, so this field shows it.
        Assert.Equal(DevicePrompt, frmDirectories.DefInstance.txtSPVpath1.Text)
    End Sub

    <Fact>
    Public Sub StartedWithRSSYNCMEItSyncsAtOnce()
        Dim device As String = NewDevice()
        Dim pc As String = TempFolder()
        WriteFile(pc, "a.txt", "a")
        Directory.CreateDirectory(Path.Combine(device, "Docs"))
        KeepFolder("PCDir.txt", pc)
        KeepFolder("SPDir.txt", "\Docs")

        ' The path is quoted so a program folder with spaces stays one argument. The started
        ' process takes this process's environment, including the device folder set by NewDevice.
        Dim start As New ProcessStartInfo("mono", Chr(34) & Path.Combine(ProgramFolder, "GaldaRo.exe") & Chr(34) & " RSSYNCME") With {.UseShellExecute = False}
        Using program As Process = Process.Start(start)
            Try
                ' No button is pressed, so the file appearing on the device within 60 seconds is
                ' the only sign that the sync ran.
                WaitFor(Function() File.Exists(Path.Combine(device, "Docs/a.txt")), 60)
            Finally
                ' Kill runs in Finally, so the program is stopped even when the wait times out.
                program.Kill()
            End Try
        End Using
    End Sub

End Class

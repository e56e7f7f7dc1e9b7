Imports System.Linq

''' <summary>
''' Pair 1's device folder, picked in frmSphoneDir over the device stand-in.
''' </summary>
Public Class DeviceFolderTests

    Private Shared Function Listed(ByVal dialog As frmSphoneDir) As String()
        Return dialog.List1.Items.Cast(Of ListViewItem).Select(Function(item) item.Text).ToArray()
    End Function

    ''' <summary>
    ''' First throws when no listed item has the given text, so a missing folder fails the test here
    ''' rather than at a later assertion. Setting FocusedItem before the double-click picks which
    ''' entry is entered.
    ''' </summary>
    Private Shared Sub Enter(ByVal dialog As frmSphoneDir, ByVal folder As String)
        dialog.List1.FocusedItem = dialog.List1.Items.Cast(Of ListViewItem).First(Function(item) item.Text = folder)
        DoubleClick(dialog.List1)
    End Sub

    <Fact>
    Public Sub DialogWalksTheDeviceAndKeepsTheChosenFolder()
        Dim device As String = NewDevice()
        WriteFile(device, "My Documents/Notes/a.txt", "a")
        Directory.CreateDirectory(Path.Combine(device, "Program Files"))
        Dim main As Form1 = StartMainWindow()

        WithModal(Sub() main.Command2.PerformClick(),
                  Sub(window)
                      Dim dialog As frmSphoneDir = window
                      Assert.Same(main, dialog.Owner)
                      dialog.cmdBrowseSphone.PerformClick()
                      ' At the root only the two top-level folders are listed, each as a full
                      ' device path with a leading backslash and in this order.
                      Assert.Equal({"\My Documents", "\Program Files"}, Listed(dialog))
                      Enter(dialog, "\My Documents")
                      Assert.Equal({"\My Documents\Notes"}, Listed(dialog))
                      ' Up from \My Documents goes back to the root, so the root listing appears
                      ' again.
                      dialog.cmdUp.PerformClick()
                      Assert.Equal({"\My Documents", "\Program Files"}, Listed(dialog))
                      Enter(dialog, "\Program Files")
                      dialog.Command1.PerformClick()
                  End Sub)

        ' Pressing Command1 closes the dialog and hands the chosen folder to the owning main
        ' window.
        Assert.Equal("\Program Files", main.txtSPVpath.Text)
        ' The folder is also kept in SPDir.txt in the program's folder, wrapped in quotes, and
        ' Trim removes the line ending.
        Assert.Equal("""\Program Files""", ProgramFile("SPDir.txt").Trim())
    End Sub

    <Fact>
    Public Sub DialogSaysWhenTheDeviceIsNotThere()
        Dim device As String = NewDevice()
        ' The device folder variable is pointed at a path under the new device folder that this
        ' test never creates, so the listing cannot succeed.
        Environment.SetEnvironmentVariable("GALDARO_DEVICE_DIR", Path.Combine(device, "gone"))
        Dim dialog As New frmSphoneDir
        dialog.Show()

        dialog.cmdBrowseSphone.PerformClick()

        Assert.Contains("Unable to Get File List.", Listed(dialog))
        dialog.Close()
    End Sub

End Class

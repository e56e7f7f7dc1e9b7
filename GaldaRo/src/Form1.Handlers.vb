Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RecordLayout's layout table: rows 0-6 hold name, left, top, width, height, font size and style, one
    ''' column a control from column 1 on.
    ''' </summary>
    Dim s_Pos(6, 0) As Object

    Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
        lvw.Columns.Clear()
        ' Triples of text, width and alignment.
        For j As Integer = 0 To UBound(header_info) Step 3
            lvw.Columns.Add(header_info(j), header_info(j + 1), header_info(j + 2))
        Next
    End Sub

    Private Sub SetProgressBackColor(ByVal bar As ProgressBar, ByVal color As Color)
        SendMessage(bar.Handle, PBM_SETBKCOLOR, 0, ColorTranslator.ToWin32(color))
    End Sub

    Private Sub SetProgressForeColor(ByVal bar As ProgressBar, ByVal color As Color)
        SendMessage(bar.Handle, PBM_SETBARCOLOR, 0, ColorTranslator.ToWin32(color))
    End Sub

    ''' <summary>
    ''' Empties the file of that name beside the program, making it if needed.
    ''' </summary>
    Public Sub ClearFile(ByVal FileName As String)
        Dim sw As New StreamWriter(GetPath() & "\" & FileName, False)
        sw.Close()
    End Sub

    ''' <summary>
    ''' Appends one line to the file of that name beside the program.
    ''' </summary>
    Public Sub Writeme(ByVal FileName As String, ByVal Line As String)
        Dim sw As New StreamWriter(GetPath() & "\" & FileName, True)
        sw.Write(Line & vbCrLf)
        sw.Close()
    End Sub

    Public Function FileToArray(ByVal filePath As String) As String()
        Return NewWebDload.FileToArray(filePath)
    End Function

    ''' <summary>
    ''' Adds the full path of each file in folder that fits pattern, with recurse its subfolders too.
    ''' </summary>
    Public Sub FindFiles(ByVal list As ArrayList, ByVal folder As String, ByVal pattern As String, ByVal recurse As Boolean)
        list.AddRange(Directory.GetFiles(folder, pattern, IIf(recurse, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)))
    End Sub

    ''' <summary>
    ''' Adds the full path of each folder in folder that fits pattern to list and listBox, and writes
    ''' each one a line into the file of that name beside the program.
    ''' </summary>
    Public Sub FindDirs(ByVal list As ArrayList, ByVal folder As String, ByVal pattern As String, ByVal recurse As Boolean, ByVal listBox As ListBox, ByVal fileName As String)
        list.AddRange(Directory.GetDirectories(folder, pattern, IIf(recurse, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)))
        For Each found As String In list
            listBox.Items.Add(found)
            Writeme(fileName, found)
        Next
    End Sub

    ''' <summary>
    ''' t3.Elapsed comes on a pool thread: the sync runs on the UI thread, and a tick that comes
    ''' while one runs is passed over.
    ''' </summary>
    Private Sub TimerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        If mesynching Then Exit Sub
        mesynching = True
        Try
            Me.Invoke(New EventHandler(AddressOf Sync_Click), New Object() {Nothing, Nothing})
        Finally
            mesynching = False
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the file at url into the PC folder kept in WWWINDPCPath.txt; throws when it cannot.
    ''' </summary>
    Public Sub DownloadAFile(ByVal url As String)
        Dim folder As String = FileToArray(GetPath() & "\WWWINDPCPath.txt")(0)
        Using client As New System.Net.WebClient
            client.DownloadFile(url, folder & "\" & Path.GetFileName(New Uri(url).LocalPath))
        End Using
    End Sub

    Private Sub txtPCDir_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPCDir.TextChanged
        frmDirectories.SaveDir(txtPCDir, "PCDir.txt", frmDirectories.PCPrompt)
    End Sub

    Private Sub txtSPVpath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSPVpath.TextChanged
        frmDirectories.SaveDir(txtSPVpath, "SPDir.txt", frmDirectories.DevicePrompt)
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command1.Click, MenuItem19.Click
        Dim dialog As New FolderBrowserDialog
        If dialog.ShowDialog() = DialogResult.OK Then
            txtPCDir.Text = dialog.SelectedPath
        End If
    End Sub

    Private Sub Command2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command2.Click, MenuItem20.Click
        frmSphoneDir.DefInstance.ShowDialog(Me)
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem12.Click, MenuItem25.Click, PictureBox2.Click
        Sync_Click(sender, e)
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        frmDirectories.DefInstance.Show()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        If NewWebDload.IsDisposed Then NewWebDload = New frmDLoadFromWeb
        NewWebDload.Show()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim webFiles As New frmDloadFilesFromWeb
        webFiles.Show(Me)
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Exit may come while a sync runs (its DoEvents lets the tray menu through), where closing
    ''' alone leaves Mono's message loop running: End ends the program once the forms are closed.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Me.Close()
        End
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        MenuItem5.Checked = Not MenuItem5.Checked
        SaveSetting("RSSYNC", "Settings", "Deletion", IIf(MenuItem5.Checked, "1", "0"))
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ChkLogSync.Checked = Not MenuItem10.Checked
    End Sub

    Private Sub ChkLogSync_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkLogSync.CheckedChanged
        MenuItem10.Checked = ChkLogSync.Checked
        SaveSetting("RSSYNC", "Settings", "logfile", IIf(ChkLogSync.Checked, "1", "0"))
    End Sub

    Private Sub chkWebDload_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWebDload.CheckedChanged
        SaveSetting("RSSYNC", "Settings", "webdload", IIf(chkWebDload.Checked, "1", "0"))
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        StartSmart.Checked = Not MenuItem6.Checked
    End Sub

    ''' <summary>
    ''' Keeps the program's command line, ending in RSSYNCME, as the value GaldaRo under
    ''' HKLM\SOFTWARE\Microsoft\Windows CE Services\AutoStartOnConnect, which Form1_Load reads back.
    ''' </summary>
    Private Sub StartSmart_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartSmart.CheckedChanged
        MenuItem6.Checked = StartSmart.Checked
        Dim hkey1 As Integer
        Dim hkey2 As Integer
        Call RegOpenKey(LOCALMACHINE, "SOFTWARE\Microsoft\Windows CE Services", hkey1)
        Call RegOpenKey(hkey1, "AutoStartOnConnect", hkey2)
        If StartSmart.Checked Then
            Dim commandLine As String = Chr(34) & Application.ExecutablePath & Chr(34) & " RSSYNCME"
            Call RegSetValueEx(hkey2, "GaldaRo", 0, REG_SZ, commandLine, Len(commandLine) + 1)
        Else
            Call RegDeleteValue(hkey2, "GaldaRo")
        End If
    End Sub

    ''' <summary>
    ''' Continuous sync: on, it asks for the interval in milliseconds and t3 runs the sync at each;
    ''' off, t3 stops. Both are kept in the settings cont and conttime.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        If MenuItem21.Checked Then
            MenuItem21.Checked = False
            t3.Stop()
            SaveSetting("RSSYNC", "Settings", "cont", "0")
        Else
            Dim conttime As String = InputBox("Synchronize every how many milliseconds?", "Continuous Synchronization", GetSetting("RSSYNC", "Settings", "conttime", "60000"))
            If Not IsNumeric(conttime) Then Exit Sub
            SaveSetting("RSSYNC", "Settings", "conttime", conttime)
            SaveSetting("RSSYNC", "Settings", "cont", "1")
            MenuItem21.Checked = True
            RemoveHandler t3.Elapsed, AddressOf TimerFired
            AddHandler t3.Elapsed, AddressOf TimerFired
            t3.Interval = CDbl(conttime)
            t3.Start()
        End If
    End Sub

End Class

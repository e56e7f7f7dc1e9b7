' The partial form class restores the main window's saved state at load, switches its controls off
' and on around a sync, rescales controls on resize and ends the application when the window
' closes or is disposed. Load closes any earlier instance of the program and fills six pairs of PC
' and device directories from text files beside the program. The first pair goes to this form and
' the other five to frmDirectories. It then applies registry settings for deletion, the repeating
' timer, web download, logging and start on connect, and runs Sync_Click when the command line
' asks for it. Resize scales each control against the client size saved at load.
Option Strict Off
Option Explicit On

Imports System.Web
Imports System.Web.Services
Imports System.EnterpriseServices
Imports Microsoft.Win32
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a new Form1 only when none is cached or the cached one has been disposed, so a closed
    ''' main form is replaced on next access instead of being reused. m_InitializingDefInstance is
    ''' True only while that constructor runs. The setter replaces the cached form; setting Nothing
    ''' makes the next Get build a fresh one.
    ''' </summary>
    Public Shared Property DefInstance() As Form1
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Form1()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Form1)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' True shows PictureBox1, disables every input control and menu item listed and empties List1,
    ''' the 24 DirListBox and the 24 ListBox controls; False hides the picture, zeroes
    ''' FileProgressBar and re-enables the same controls. Both branches name the same set of
    ''' controls, so a control added to one branch must be added to the other or it stays locked or
    ''' unlocked after a sync.
    ''' </summary>
    Private Function DoDisableFormControls(ByVal DisableFormControls As Boolean)

        If DisableFormControls = True Then
            ' DoEvents between batches of Clear calls lets the window repaint and handle pending
            ' messages while dozens of lists are emptied.
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Clear()
            Me.PictureBox1.Visible = True
            Me.Sync.Enabled = False
            Me.Command1.Enabled = False
            Me.Command2.Enabled = False
            Me.txtPCDir.Enabled = False
            Me.txtSPVpath.Enabled = False
            Me.MenuItem1.Enabled = False
            Me.MenuItem2.Enabled = False
            Me.MenuItem7.Enabled = False
            Me.MenuItem3.Enabled = False
            Me.MenuItem4.Enabled = False
            Me.MenuItem8.Enabled = False
            Me.MenuItem9.Enabled = False
            Me.MenuItem10.Enabled = False
            Me.MenuItem12.Enabled = False
            Me.MenuItem14.Enabled = False
            Me.MenuItem15.Enabled = False
            Me.MenuItem17.Enabled = False
            Me.MenuItem18.Enabled = False
            Me.MenuItem19.Enabled = False
            Me.MenuItem20.Enabled = False
            Me.MenuItem24.Enabled = False
            Me.chkWebDload.Enabled = False
            Me.ChkLogSync.Enabled = False
            Me.StartSmart.Enabled = False
            System.Windows.Forms.Application.DoEvents()
            DirListBox1.Items.Clear()
            DirListBox2.Items.Clear()
            DirListBox3.Items.Clear()
            DirListBox4.Items.Clear()
            DirListBox5.Items.Clear()
            System.Windows.Forms.Application.DoEvents()
            DirListBox6.Items.Clear()
            DirListBox7.Items.Clear()
            DirListBox8.Items.Clear()
            DirListBox9.Items.Clear()
            DirListBox10.Items.Clear()
            System.Windows.Forms.Application.DoEvents()
            DirListBox11.Items.Clear()
            DirListBox12.Items.Clear()
            DirListBox13.Items.Clear()
            DirListBox14.Items.Clear()
            DirListBox15.Items.Clear()
            DirListBox16.Items.Clear()
            System.Windows.Forms.Application.DoEvents()
            DirListBox17.Items.Clear()
            DirListBox18.Items.Clear()
            DirListBox19.Items.Clear()
            DirListBox20.Items.Clear()
            DirListBox21.Items.Clear()
            DirListBox22.Items.Clear()
            DirListBox23.Items.Clear()
            DirListBox24.Items.Clear()
            System.Windows.Forms.Application.DoEvents()
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ListBox3.Items.Clear()
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            System.Windows.Forms.Application.DoEvents()
            ListBox7.Items.Clear()
            ListBox8.Items.Clear()
            ListBox9.Items.Clear()
            ListBox10.Items.Clear()
            ListBox11.Items.Clear()
            ListBox12.Items.Clear()
            ListBox13.Items.Clear()
            System.Windows.Forms.Application.DoEvents()
            ListBox14.Items.Clear()
            ListBox15.Items.Clear()
            ListBox16.Items.Clear()
            ListBox17.Items.Clear()
            ListBox18.Items.Clear()
            System.Windows.Forms.Application.DoEvents()
            ListBox19.Items.Clear()
            ListBox20.Items.Clear()
            ListBox21.Items.Clear()
            ListBox22.Items.Clear()
            ListBox23.Items.Clear()
            ListBox24.Items.Clear()
        Else

            ' This branch leaves the list contents in place, so the results of the last sync stay
            ' visible after the controls come back.
            Me.PictureBox1.Visible = False
            FileProgressBar.Value = 0
            Me.ChkLogSync.Enabled = True
            Me.StartSmart.Enabled = True
            MenuItem7.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem8.Enabled = True
            MenuItem9.Enabled = True
            MenuItem10.Enabled = True
            MenuItem12.Enabled = True
            MenuItem14.Enabled = True
            MenuItem15.Enabled = True
            MenuItem17.Enabled = True
            MenuItem18.Enabled = True
            MenuItem19.Enabled = True
            MenuItem20.Enabled = True
            MenuItem24.Enabled = True
            chkWebDload.Enabled = True
            MenuItem2.Enabled = True
            MenuItem1.Enabled = True
            txtPCDir.Enabled = True
            txtSPVpath.Enabled = True
            Command1.Enabled = True
            Command2.Enabled = True
            Sync.Enabled = True

        End If

    End Function



    ''' <summary>
    ''' The tray icon is hidden first so it does not stay in the notification area after the process
    ''' ends; Exit then closes any other open forms, such as frmDirectories.
    ''' </summary>
    Private Sub Form1_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        NotifyIcon1.Visible = False
        System.Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>
    ''' Load runs in a fixed order: window setup, closing an earlier instance, layout capture, the
    ''' six directory pairs, then the registry settings, and last a sync when the program was
    ''' started with RSSYNCME.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        MenuItem22.Visible = False
        Call DisableCloseButton(Me.Handle)
        ' Initialize the listview
        Me.ListViewMakeColumnHeaders(Me.List1, "Sync Data", 510, System.Windows.Forms.HorizontalAlignment.Left)
        Me.PictureBox1.Visible = False
        NotifyIcon1.Visible = True

        SetProgressBackColor(Me.ProgressBar, System.Drawing.Color.WhiteSmoke)
        SetProgressForeColor(Me.ProgressBar, System.Drawing.Color.Blue)
        SetProgressBackColor(Me.FileProgressBar, System.Drawing.Color.WhiteSmoke)
        SetProgressForeColor(Me.FileProgressBar, System.Drawing.Color.Blue)
        System.Windows.Forms.Application.DoEvents()
        System.Windows.Forms.Application.DoEvents()
        ' GetProcessesByName includes this process, so UBound above 0 means at least two processes
        ' share the name. For example, one running copy gives an array of length 1 and UBound 0,
        ' which skips the block, while a second copy gives UBound 1.
        If UBound(System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess().ProcessName)) > 0 Then

            ' The "*" prefix changes this window's own title so that FindWindow, which matches the
            ' exact title "GaldaRo", finds only the other instance's window and sends WM_CLOSE
            ' there; Mid(Me.Text, 2) then removes the prefix again.
            Me.Text = "*" & Me.Text

            Dim h1 As Integer
            h1 = FindWindow(vbNullString, "GaldaRo")
            If h1 <> 0 Then SendMessage(h1, WM_CLOSE, 0, 0)
            Me.Text = Mid(Me.Text, 2)
        End If


        HelpProvider1.SetShowHelp(Me, True)

        ' The client size at load is the base for scaling. For example, if Resize finds a width of
        ' 800 where baseWidth is 400, it passes a factor of 2.0 to ScaleControl.
        baseWidth = Me.ClientSize.Width
        baseHeight = Me.ClientSize.Height
        ' Resize divides the current client size by baseWidth and baseHeight and scales each entry
        ' of s_Pos, so both bases are set here before the layout is recorded against them.
        RecordLayout(Me, baseWidth, baseHeight)
        Dim browsePrompt As String
        browsePrompt = "Please Click On The Browse Button To Select A Directory On The PC"
' Each block opens one settings file under GetPath() as file number 1 and loops to EOF, which
' keeps only the last line. It strips double quotes with Chr(34) and shows browsePrompt when the
' result is empty. An empty file leaves the variable Nothing and the text box empty, so the prompt
' is shown.
Readpcfile:
        Dim PCDir_Data As Object
        ' Closing file number 1 before FileOpen lets the block run even when an earlier step left
        ' that number open, since FileOpen fails on a number already in use.
        FileClose(1)
        FileOpen(1, GetPath() & "\PCDir.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDir_Data = LineInput(1)
        Loop
        txtPCDir.Text = Replace(PCDir_Data, Chr(34), "")
        FileClose(1)
        If txtPCDir.Text = "" Then
            txtPCDir.Text = browsePrompt
        End If

        ' The prompt wording alternates between the PC and the device, matching the PCDir and
        ' SPDir file of each pair.
        browsePrompt = "Please Click On The Browse Button To Select A Directory On The Device"
Readpcdevsplitfile:
        Dim PCDevSplit_Data As Object
        ' No FileClose comes first here because the block above has just closed file number 1.
        FileOpen(1, GetPath() & "\SPDir.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDevSplit_Data = LineInput(1)
        Loop
        Me.txtSPVpath.Text = Replace(PCDevSplit_Data, Chr(34), "")
        FileClose(1)
        If Me.txtSPVpath.Text = "" Then
            Me.txtSPVpath.Text = browsePrompt
        End If

        browsePrompt = "Please Click On The Browse Button To Select A Directory On The PC"

ReadPcdirfile_1:
        Dim PCDir_Data_1 As Object
        FileClose(1)
        FileOpen(1, GetPath() & "\PCDir1.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDir_Data_1 = LineInput(1)
        Loop
        ' Pairs 1 to 5 fill text boxes on frmDirectories.DefInstance rather than on this form,
        ' using the same last-line, strip-quotes and prompt-if-empty steps.
        frmDirectories.DefInstance.txtpcdir1.Text = Replace(PCDir_Data_1, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtpcdir1.Text = "" Then
            frmDirectories.DefInstance.txtpcdir1.Text = browsePrompt
        End If

        browsePrompt = "Please Click On The Browse Button To Select A Directory On The Device"
ReadPcDevSplitVdir_1:
        Dim PCDevSplit_Data_1 As Object

        FileOpen(1, GetPath() & "\SPDir1.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDevSplit_Data_1 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtSPVpath1.Text = Replace(PCDevSplit_Data_1, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtSPVpath1.Text = "" Then
            frmDirectories.DefInstance.txtSPVpath1.Text = browsePrompt
        End If


        browsePrompt = "Please Click On The Browse Button To Select A Directory On The PC"
ReadPcdirfile_2:

        Dim PCDir_Data_2 As Object

        FileClose(1)
        FileOpen(1, GetPath() & "\PCDir2.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDir_Data_2 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtPCdir2.Text = Replace(PCDir_Data_2, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtPCdir2.Text = "" Then
            frmDirectories.DefInstance.txtPCdir2.Text = browsePrompt
        End If

        browsePrompt = "Please Click On The Browse Button To Select A Directory On The Device"
ReadPcDevSplitVdir_2:
        Dim PCDevSplit_Data_2 As Object
        FileOpen(1, GetPath() & "\SPDir2.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDevSplit_Data_2 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtSPVpath2.Text = Replace(PCDevSplit_Data_2, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtSPVpath2.Text = "" Then
            frmDirectories.DefInstance.txtSPVpath2.Text = browsePrompt
        End If

        browsePrompt = "Please Click On The Browse Button To Select A Directory On The PC"
ReadPcdirfile_3:
        Dim PCDir_Data_3 As Object
        FileClose(1)
        FileOpen(1, GetPath() & "\PCDir3.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDir_Data_3 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtPCdir3.Text = Replace(PCDir_Data_3, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtPCdir3.Text = "" Then
            frmDirectories.DefInstance.txtPCdir3.Text = browsePrompt
        End If


        browsePrompt = "Please Click On The Browse Button To Select A Directory On The Device"
ReadPcDevSplitVdir_3:
        Dim PCDevSplit_Data_3 As Object

        FileOpen(1, GetPath() & "\SPDir3.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDevSplit_Data_3 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtSPVpath3.Text = Replace(PCDevSplit_Data_3, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtSPVpath3.Text = "" Then
            frmDirectories.DefInstance.txtSPVpath3.Text = browsePrompt
        End If

        browsePrompt = "Please Click On The Browse Button To Select A Directory On The PC"
ReadPcdirfile_4:

        Dim PCDir_Data_4 As Object
        FileClose(1)
        FileOpen(1, GetPath() & "\PCDir4.txt", OpenMode.Input)
        Do While Not EOF(1)

            PCDir_Data_4 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtPCdir4.Text = Replace(PCDir_Data_4, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtPCdir4.Text = "" Then
            frmDirectories.DefInstance.txtPCdir4.Text = browsePrompt
        End If


        browsePrompt = "Please Click On The Browse Button To Select A Directory On The Device"
ReadPcDevSplitVdir_4:
        Dim PCDevSplit_Data_4 As Object

        FileOpen(1, GetPath() & "\SPDir4.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDevSplit_Data_4 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtSPVpath4.Text = Replace(PCDevSplit_Data_4, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtSPVpath4.Text = "" Then
            frmDirectories.DefInstance.txtSPVpath4.Text = browsePrompt
        End If

        browsePrompt = "Please Click On The Browse Button To Select A Directory On The PC"
ReadPcdirfile_5:
        Dim PCDir_Data_5 As Object
        FileClose(1)
        FileOpen(1, GetPath() & "\PCDir5.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDir_Data_5 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtPCdir5.Text = Replace(PCDir_Data_5, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtPCdir5.Text = "" Then
            frmDirectories.DefInstance.txtPCdir5.Text = browsePrompt
        End If

        browsePrompt = "Please Click On The Browse Button To Select A Directory On The Device"
ReadPcDevSplitVdir_5:
        Dim PCDevSplit_Data_5 As Object
        FileOpen(1, GetPath() & "\SPDir5.txt", OpenMode.Input)
        Do While Not EOF(1)
            PCDevSplit_Data_5 = LineInput(1)
        Loop
        frmDirectories.DefInstance.txtSPVpath5.Text = Replace(PCDevSplit_Data_5, Chr(34), "")
        FileClose(1)
        If frmDirectories.DefInstance.txtSPVpath5.Text = "" Then
            frmDirectories.DefInstance.txtSPVpath5.Text = browsePrompt
        End If


ReadDel:
        Dim Data As Object
        Dim settingsKey As Microsoft.Win32.RegistryKey
        ' This key is where SaveSetting and GetSetting keep values for the app name RSSYNC, and
        ' registry key names ignore case, so "settings" here is the same section the GetSetting
        ' calls below read.
        settingsKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\VB and VBA Program Settings\RSSYNC\settings")
        If Not settingsKey Is Nothing Then
            Data = settingsKey.GetValue("Deletion")
            settingsKey.Close()
        End If

        ' When the key or the Deletion value is missing, Data stays Nothing, and under Option
        ' Strict Off Nothing equals 0, so the menu item is unchecked; any nonzero value, such as
        ' 1, checks it.
        If Data = 0 Then
            Me.MenuItem5.Checked = False
        Else
            Me.MenuItem5.Checked = True
        End If
        Dim RetVal As String
        Dim interval As String

ReadCont:
        ' cont is only acted on when it is exactly one character long. A missing value or one like
        ' "12" is reset to "0", and "0" itself does nothing, so only "1" starts the repeating
        ' timer.
        RetVal = GetSetting("RSSYNC", "Settings", "cont", "")
        If Len(RetVal) <> 1 Then
            SaveSetting("RSSYNC", "Settings", "cont", "0")
        ElseIf CDbl(RetVal) = 1 Then
            MenuItem21.Checked = True
            System.Windows.Forms.Application.DoEvents()
            ' conttime must hold a numeric string, because CDbl raises an error on an empty or
            ' non-numeric value before t3 is started.
            interval = GetSetting("RSSYNC", "Settings", "conttime", "")
            SaveSetting("RSSYNC", "Settings", "cont", "1")
            ' The handler is attached before t3 is enabled and started, so the first Elapsed
            ' already reaches TimerFired.
            AddHandler t3.Elapsed, AddressOf TimerFired
            t3.Enabled = True
            t3.Interval = CDbl(interval)
            t3.Start()

        End If
        Dim webdloadval As String

ReadWebDload:
        ' "1" checks and "0" unchecks chkWebDload; any other non-empty value is rewritten as "0"
        ' but leaves the check box as it was, and a missing value changes neither the box nor the
        ' registry.
        webdloadval = GetSetting("RSSYNC", "Settings", "webdload", "")
        If Len(webdloadval) > 0 Then
            If webdloadval = "1" Then
                Me.chkWebDload.Checked = True
            ElseIf webdloadval = "0" Then
                Me.chkWebDload.Checked = False
            Else
                SaveSetting("RSSYNC", "Settings", "webdload", "0")
            End If
        End If

        Dim logfileval As String
ReadLogFile:
        logfileval = GetSetting("RSSYNC", "Settings", "logfile", "")
        If Len(logfileval) > 0 Then
        Else
            ' After a missing logfile value is saved as "0", logfileval is still empty, so neither
            ' branch below runs and ChkLogSync and MenuItem10 keep their designer state on this
            ' first run.
            SaveSetting("RSSYNC", "Settings", "logfile", "0")
        End If
        If logfileval = "1" Then
            Me.ChkLogSync.CheckState = System.Windows.Forms.CheckState.Checked
            Me.MenuItem10.Checked = True
        ElseIf logfileval = "0" Then
            Me.ChkLogSync.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.MenuItem10.Checked = False
        End If
startme:

        ' The 256-space buffer and its length are passed to RegQueryValueEx to receive the GaldaRo
        ' entry under AutoStartOnConnect, and the result is shown in txtChkBx.
        Dim Value1 As String = Space(256)
        Dim hkey1 As Integer
        Dim hkey2 As Integer
        Call RegOpenKey(LOCALMACHINE, "SOFTWARE\Microsoft\Windows CE Services", hkey1)
        Call RegOpenKey(hkey1, "AutoStartOnConnect", hkey2)
        Call RegQueryValueEx(hkey2, "GaldaRo", 0, REG_SZ, Value1, Len(Value1))
        txtChkBx.Text = Value1
        ' Start on connect counts as on when the trimmed stored value ends in the 8 characters
        ' RSSYNCME. For example, "... GaldaRo.exe RSSYNCME" checks StartSmart and MenuItem6.
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(txtChkBx.Text), 8) = "RSSYNCME" Then

            Me.StartSmart.CheckState = CheckState.Checked
            Me.MenuItem6.Checked = True
        Else
            Me.StartSmart.CheckState = CheckState.Unchecked
            Me.MenuItem6.Checked = False
        End If
        ' Command returns the program's command-line arguments, so a start with exactly RSSYNCME
        ' runs a sync at once; Sync_Click is called with Nothing for both sender and arguments.
        If Microsoft.VisualBasic.Command = "RSSYNCME" Then
            Call Sync_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub Form1_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        ' A minimized window is hidden so that only the tray icon is left.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If

        ' With On Error Resume Next, a control whose ScaleControl call fails is skipped and the
        ' loop goes on to the next entry instead of leaving the rest unscaled.
        On Error Resume Next
        Dim i As Integer
        Dim xScale, yScale As Double
        ' Each factor is the current size over the size at load. For example, a client width of
        ' 600 against a baseWidth of 400 gives an xScale of 1.5, and a height equal to baseHeight
        ' gives a yScale of 1.0.
        xScale = Me.ClientSize.Width / baseWidth
        yScale = Me.ClientSize.Height / baseHeight
        ' The loop starts at index 1 of the second dimension of s_Pos and passes row 0 of each
        ' entry as the value ScaleControl receives for that control.
        For i = 1 To s_Pos.GetUpperBound(1)
            ScaleControl(Me, s_Pos(0, i), i, xScale, yScale)
        Next

    End Sub

    ''' <summary>
    ''' Closing this form ends the whole application, so closing the main window also closes
    ''' frmDirectories and any other open form.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The tray icon is hidden before Exit so it does not linger in the notification area once
        ' the process is gone.
        NotifyIcon1.Visible = False
        ' Application.Exit raises Closing on every open form again.
        RemoveHandler Me.Closing, AddressOf Form1_Closing
        System.Windows.Forms.Application.Exit()
    End Sub
End Class

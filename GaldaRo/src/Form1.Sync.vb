' Synchronizes a PC folder with a device folder through the TalleraCETPx1 object, along with up to
' five more saved folder pairs and an optional set of downloaded web files. It also records
' control layouts so they can be rescaled later. Sync_Click drives each run in a fixed order:
' connection check, optional download, folder checks, CompareMe and CALLCompareMe for every pair,
' the match and delete steps, pull and push, then a SyncFunc call per saved pair and a rebuild of
' the After listings. Pair folders come from text files under the application path. Per-pair skip
' flags come from the RSSYNC Settings values, which both Sync_Click and SyncFunc read.
' RecordLayout must fill s_Pos before ScaleControl reads a column back, and GetCompareList uses
' BelowRoot to make device paths relative to the chosen root.
Imports SymeNo
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices
Imports System.Timers

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Records each named control's layout into s_Pos so that ScaleControl can scale it later.
    ''' </summary>
    Private Sub RecordLayout(ByVal container As Object, ByVal w As Long, ByVal h As Long)

        ' s_Pos must already be a two-dimensional array with rows 0 to 6 before the first call,
        ' because UBound(s_Pos, 2) is read before any ReDim; new data always goes one column past
        ' the current bound.
        Dim somectrl As Control
        Dim lastColumn As Integer
        For Each somectrl In container.Controls

            ' An unnamed control ends the loop for this container, so its later siblings and their
            ' children get no column.
            If somectrl.Name = "" Then Exit For
            ' Each control takes the next column after the current upper bound. Rows 0-6 hold
            ' name, left, top, width, height, font size and style, the order ScaleControl reads
            ' back.
            lastColumn = UBound(s_Pos, 2)
            ' ReDim Preserve can only grow the last dimension, which is why controls are columns
            ' and the seven attributes are rows. Example: starting from s_Pos(6, 0), the first
            ' control lands in column 1, and column 0 keeps whatever it held.
            ReDim Preserve s_Pos(6, lastColumn + 1)
            s_Pos(0, lastColumn + 1) = somectrl.Name
            s_Pos(1, lastColumn + 1) = somectrl.Left
            s_Pos(2, lastColumn + 1) = somectrl.Top
            s_Pos(3, lastColumn + 1) = somectrl.Width
            s_Pos(4, lastColumn + 1) = somectrl.Height
            s_Pos(5, lastColumn + 1) = somectrl.Font.Size
            s_Pos(6, lastColumn + 1) = somectrl.Font.Style
            ' The recursion runs before the next sibling, so children take the columns right after
            ' their parent: a panel in column 1 holding two buttons puts the buttons in columns 2
            ' and 3, and the panel's next sibling in column 4.
            If somectrl.Controls.Count > 0 Then RecordLayout(somectrl, somectrl.Width, somectrl.Height)
        Next

    End Sub


    ''' <summary>
    ''' Searches container's controls depth-first for the one named controlName, then rescales it
    ''' from that column of s_Pos by x across and y down.
    ''' </summary>
    Private Sub ScaleControl(ByVal container As Object, ByVal controlName As String, ByVal column As Integer, ByVal x As Double, ByVal y As Double)

        ' The search matches by name only, so the caller must pass the column that RecordLayout
        ' gave that same name.
        Dim ctrl As Control
        For Each ctrl In container.controls

            If ctrl.Name = controlName Then

                ' Position and size come from the recorded values, not the current ones, so
                ' repeating a call with the same factors does not compound. Example: recorded Left
                ' 100 and Width 80 with x = 1.5 give Left 150 and Width 120.
                ctrl.Left = CDbl(s_Pos(1, column)) * x
                ctrl.Top = CDbl(s_Pos(2, column)) * y
                ctrl.Width = CDbl(s_Pos(3, column)) * x
                ctrl.Height = CDbl(s_Pos(4, column)) * y
                ' The font grows by the smaller of the two factors so text fits both ways: with x
                ' = 1.5 and y = 1.2, a recorded 10-point size becomes 12 points.
                If x < y Then
                    ctrl.Font = New Font(ctrl.Font.Name, CDbl(s_Pos(5, column)) * x)
                Else
                    ctrl.Font = New Font(ctrl.Font.Name, CDbl(s_Pos(5, column)) * y)
                End If
                ' New Font(font, style) keeps the family and the size just set and applies the
                ' recorded style; s_Pos holds it as an object, hence CInt.
                ctrl.Font = New Font(ctrl.Font, CInt(s_Pos(6, column)))

                ' Exit Sub leaves only this level of the recursion; when the match was found in a
                ' recursive call, the caller's loop goes on through the remaining siblings.
                Exit Sub
            Else

                ' Every non-matching control is searched in turn, so the name can sit at any depth
                ' below container.
                ScaleControl(ctrl, controlName, column, x, y)

            End If
        Next

    End Sub

    Public Sub DisableCloseButton(ByVal [hwnd] As IntPtr)

        ' Get the System menu.
        Dim sysmenu As IntPtr
        ' GetSystemMenu with False returns the window's own system menu, so the removals below
        ' change that window's menu.
        sysmenu = GetSystemMenu([hwnd], False)

        ' Get the number of items in the System menu.
        Dim menuitemcount As Integer
        menuitemcount = GetMenuItemCount([sysmenu])

        ' Remove Close.
        RemoveMenu(sysmenu, menuitemcount - 1, MF_BYPOSITION Or MF_DISABLED)
        ' The last item is removed first, so position menuitemcount - 2 still points at the item
        ' that stood just before it; on a standard system menu these two are Close and the
        ' separator above it.
        RemoveMenu(sysmenu, menuitemcount - 2, MF_BYPOSITION Or MF_DISABLED)
        ' Force the form to redraw itself.
        DrawMenuBar([hwnd])
    End Sub


    ''' <summary>
    ''' Each later step works on lists, text files or folders left by an earlier one, so the order
    ''' of the calls below matters; for example, the match and delete steps read the list boxes that
    ''' the compare calls fill.
    ''' </summary>
    Public Sub Sync_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Sync.Click
        ' One handler: each one added would run the sync once more at every tick.
        RemoveHandler t3.Elapsed, AddressOf TimerFired
        AddHandler t3.Elapsed, New ElapsedEventHandler(AddressOf TimerFired)

        ' A failed connection ends the run here: with MenuItem21 checked no message is shown, and
        ' the restart at the end of the method is not reached either.
        If TalleraCETPx1.InitializeConnection = False Then
            If MenuItem21.Checked = True Then

            Else
                MsgBox("Please Ensure The Mobile Device Is Connected", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1, Nothing)
            End If
        Else
            If MenuItem21.Checked = True Then

            End If

            ' Controls are disabled from here until after Timer1 stops, on every path past the
            ' connection check, including when a folder choice is rejected below.
            DoDisableFormControls(True)
            Application.DoEvents()
            Timer1.Enabled = True
            Timer1.Interval = 1000

            Application.DoEvents()
            Timer1.Start()
            Application.DoEvents()

            Dim sPageText As String
            Dim sFileText As String

            ' Both lists are rebuilt from text files in the application folder, one entry per
            ' non-blank line.
            If chkWebDload.Checked = True Then
                lstWebPages.Items.Clear()
                Dim sAllText As String()
                sAllText = FileToArray(Application.StartupPath & "\WWW.txt")
                For Each sPageText In sAllText
                    If sPageText <> "" Then
                        lstWebPages.Items.Add(sPageText)
                    End If
                Next

                lstWebFiles.Items.Clear()
                Dim sAllFileText As String()
                sAllFileText = FileToArray(Application.StartupPath & "\WWWINDFiles.txt")

                For Each sFileText In sAllFileText
                    If sFileText <> "" Then
                        lstWebFiles.Items.Add(sFileText)
                    End If
                Next
                Dim iDloads As Integer
                ' Each file is downloaded in its own Try, so a failure is logged with image 10
                ' instead of 9 and the loop moves on to the next file.
                For iDloads = 0 To lstWebFiles.Items.Count - 1
                    Try
                        DownloadAFile(lstWebFiles.Items(iDloads))
                        List1.Items.Add("File Saved: " & lstWebFiles.Items(iDloads), 9).EnsureVisible()
                        List1.Items.Add("")
                    Catch ex As Exception
                        List1.Items.Add("File Not Saved: " & lstWebFiles.Items(iDloads), 10).EnsureVisible()
                        List1.Items.Add("")

                    End Try
                Next

            End If
            Application.DoEvents()

            ' The folder checks compare the box text with the exact prompt strings; only those
            ' texts, and a device path of exactly "\Temp", stop the run.
            If txtPCDir.Text = "Please Click On The Browse Button To Select A Directory On The PC" Then
                MsgBox("You must select a directory to synchronize to for both the Device as well as the PC", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1, Nothing)
            Else
                If txtSPVpath.Text = "\Temp" Then
                    MsgBox("Synchronizing any of the directories to the \Temp directory may result in data loss.  Please select another destination on the Device", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1, Nothing)
                Else
                    If txtSPVpath.Text = "Please Click On The Browse Button To Select A Directory On The Device" Then
                        MsgBox("You must select a directory to synchronize to for both the Device as well as the PC", MsgBoxStyle.OkOnly + MsgBoxStyle.DefaultButton1, Nothing)
                    Else


                        Application.DoEvents()
                        ' Pair 1 passes txtPCDir and txtSPVpath directly, while pairs 2 to 6 pass
                        ' the folder files pcdir1 to pcdir5 and spdir1 to spdir5 with the
                        ' CheckBox1 to CheckBox5 setting names; each file number is one lower than
                        ' its pair number.
                        CompareMe(ListBox1, ListBox2, ListBox3, ListBox4, txtPCDir.Text, "PC1Before.txt", "PC1After.txt", txtSPVpath.Text, "\SP1Before.txt", "SP1After.txt", _
                        DirListBox1, DirListBox3, DirListBox2, DirListBox4, "PCDIR1Before.txt", "SPDIR1Before.txt", "PCDIR1After.txt", "SPDIR1After.txt", "NotNeeded")
                        Application.DoEvents()
                        CALLCompareMe("pcdir1.txt", "spdir1.txt", _
                        ListBox5, ListBox6, ListBox7, ListBox8, "PC2Before.txt", "PC2After.txt", "SP2Before.txt", "SP2After.txt", _
                        DirListBox5, DirListBox7, DirListBox6, DirListBox8, "PCDIR2Before.txt", "SPDIR2Before.txt", "PCDIR2After.txt", "SPDIR2After.txt", "CheckBox1")
                        Application.DoEvents()
                        CALLCompareMe("pcdir2.txt", "spdir2.txt", _
                        ListBox9, ListBox10, ListBox11, ListBox12, "PC3Before.txt", "PC3After.txt", "SP3Before.txt", "SP3After.txt", _
                        DirListBox9, DirListBox11, DirListBox10, DirListBox12, "PCDIR3Before.txt", "SPDIR3Before.txt", "PCDIR3After.txt", "SPDIR3After.txt", "CheckBox2")
                        Application.DoEvents()
                        CALLCompareMe("pcdir3.txt", "spdir3.txt", _
                        ListBox13, ListBox14, ListBox15, ListBox16, "PC4Before.txt", "PC4After.txt", "SP4Before.txt", "SP4After.txt", _
                        DirListBox13, DirListBox15, DirListBox14, DirListBox16, "PCDIR4Before.txt", "SPDIR4Before.txt", "PCDIR4After.txt", "SPDIR4After.txt", "CheckBox3")
                        Application.DoEvents()
                        CALLCompareMe("pcdir4.txt", "spdir4.txt", _
                        ListBox17, ListBox18, ListBox19, ListBox20, "PC5Before.txt", "PC5After.txt", "SP5Before.txt", "SP5After.txt", _
                        DirListBox17, DirListBox19, DirListBox18, DirListBox20, "PCDIR5Before.txt", "SPDIR5Before.txt", "PCDIR5After.txt", "SPDIR5After.txt", "CheckBox4")
                        Application.DoEvents()
                        CALLCompareMe("pcdir5.txt", "spdir5.txt", _
                        ListBox21, ListBox22, ListBox23, ListBox24, "PC6Before.txt", "PC6After.txt", "SP6Before.txt", "SP6After.txt", _
                        DirListBox21, DirListBox23, DirListBox22, DirListBox24, "PCDIR6Before.txt", "SPDIR6Before.txt", "PCDIR6After.txt", "SPDIR6After.txt", "CheckBox5")

                        If chkWebDload.Checked = True Then
                            Application.DoEvents()
                            ' Pair 7 exists only when web download is on and takes its folders
                            ' from the WWWIND path files.
                            CALLCompareMe("WWWINDPCPath.txt", "WWWINDDevicePath.txt", _
                            ListBox25, ListBox26, ListBox27, ListBox28, "PC7Before.txt", "PC7After.txt", "SP7Before.txt", "SP7After.txt", _
                            DirListBox25, DirListBox27, DirListBox26, DirListBox28, "PCDIR7Before.txt", "SPDIR7Before.txt", "PCDIR7After.txt", "SPDIR7After.txt", "NotNeeded")
                        End If
                        Application.DoEvents()
                        ' Only pair 1's list boxes go through the match and delete steps, after
                        ' every comparison and before any file is copied.
                        FoundMatchSPV(ListBox1, ListBox2)
                        Application.DoEvents()
                        FoundMatchPC(ListBox3, ListBox4)
                        Application.DoEvents()
                        FoundMatchPCDir(DirListBox1, DirListBox2)
                        Application.DoEvents()
                        FoundMatchSPVDir(DirListBox3, DirListBox4)
                        Application.DoEvents()
                        SearchAndDeleteDirPC(DirListBox2, txtPCDir.Text, txtSPVpath.Text)
                        Application.DoEvents()
                        SearchAndDeleteDirSPV(DirListBox4, txtPCDir.Text, txtSPVpath.Text, ListBox4)
                        Application.DoEvents()
                        SearchAndDeleteSPV(ListBox2, txtSPVpath.Text)
                        Application.DoEvents()
                        SearchAndDeletePC(ListBox4, txtPCDir.Text)
                        Application.DoEvents()

                        Me.Cursor = Cursors.WaitCursor

                        Try
                            Dim sFrom As String
                            Dim sTo As String
                            Dim devicePattern As String

                            sFrom = txtSPVpath.Text
                            sTo = txtPCDir.Text

                            Application.DoEvents()
                            ' A root of "\" gives "\*.*", and "\Data" gives "\Data\*.*", so the
                            ' pattern never has a doubled backslash.
                            If sFrom = "\" Then
                                devicePattern = sFrom & "*.*"
                            Else
                                devicePattern = sFrom + "\*.*"
                            End If

                            Application.DoEvents()

                            ProgressBar.Visible = True
                            Label2.Text = " "
                            Label3.Text = " "
                            Application.DoEvents()

                            ' PullFileEx gets the device pattern and the PC folder, and PushFileEx
                            ' gets the PC pattern and the device folder; a False result is logged
                            ' as nothing to copy, not as an error.
                            If TalleraCETPx1.PullFileEx(devicePattern, sTo, "/s /d /e") Then
                                Application.DoEvents()
                                List1.Items.Add("File Sync From Device Completed Successfully.")
                                Label2.Text = "File Sync From Device Completed Successfully."
                            Else
                                Application.DoEvents()
                                List1.Items.Add("No files To Copy From The Device")
                            End If
                            List1.Items.Add("")
                            Application.DoEvents()

                            If TalleraCETPx1.PushFileEx(sTo & "\*.*", sFrom, "/s /d /e") Then
                                Application.DoEvents()
                                List1.Items.Add("File Sync To Device Completed Successfully.")
                                Label3.Text = "File Sync To Device Completed Successfully."

                            Else
                                Application.DoEvents()

                                List1.Items.Add("No Files To Copy To The Device")
                            End If
                            Me.Cursor = Cursors.Default
                            Application.DoEvents()

                            List1.Items.Add("")
                            ProgressBar.Value = 0
                            Application.DoEvents()
                            ' The saved pairs are then copied one by one; the web pair passes
                            ' "SkipMe" so SyncFunc reads no flag for it.
                            SyncFunc("PCDir1.txt", "spdir1.txt", "CheckBox1")
                            Application.DoEvents()
                            SyncFunc("PCDir2.txt", "spdir2.txt", "CheckBox2")
                            Application.DoEvents()
                            SyncFunc("PCDir3.txt", "spdir3.txt", "CheckBox3")
                            Application.DoEvents()
                            SyncFunc("PCDir4.txt", "spdir4.txt", "CheckBox4")
                            Application.DoEvents()
                            SyncFunc("PCDir5.txt", "spdir5.txt", "CheckBox5")
                            If chkWebDload.Checked = True Then
                                Application.DoEvents()
                                SyncFunc("WWWINDPCPath.txt", "WWWINDDevicePath.txt", "SkipMe")
                            End If

                        Catch ex As Exception
                            ' The failure is logged, and the run still rebuilds the After lists,
                            ' writes the log and gives the window back below.
                            Sync.Enabled = True

                            List1.Items.Add("Synchronization Failed: " & ex.Message, 10).EnsureVisible()
                        End Try


                        Application.DoEvents()

                        ' Pair 1's After listings are always rebuilt, whatever the saved flags
                        ' say.
                        ClearFile("PC1After.txt")
                        ClearFile("PCDIR1Before.txt")

                        Application.DoEvents()

                        WritemePC(txtPCDir.Text, "PC1After.txt", DirListBox1, "PCDIR1After.txt")

                        Application.DoEvents()

                        WriteAfterSPV("SP1After.txt", "spdir.txt", "SPDIR1After.txt")

                        Dim checkBoxValue As Object
                        ' A missing key returns the default "0", so a pair whose flag was never
                        ' saved is treated like an enabled one; only "1" skips the rebuild, which
                        ' matches the value that makes SyncFunc skip the copy.
                        checkBoxValue = GetSetting("RSSYNC", "Settings", "CheckBox1", "0")

                        If checkBoxValue = 0 Then
                            Call ClearFile("PC2After.txt")
                            Call ClearFile("PCDIR2Before.txt")


                            Application.DoEvents()
                            Call WriteAfter("pcdir1.txt", "PC2After.txt", DirListBox5, "PCDIR2After.txt")

                            Application.DoEvents()

                            Call WriteAfterSPV("SP2After.txt", "spdir1.txt", "SPDIR2After.txt")

                        End If
                        checkBoxValue = GetSetting("RSSYNC", "Settings", "CheckBox2", "0")

                        If checkBoxValue = 0 Then
                            Call ClearFile("PC3After.txt")
                            Call ClearFile("PCDIR3Before.txt")


                            Application.DoEvents()

                            Call WriteAfter("pcdir2.txt", "PC3After.txt", DirListBox9, "PCDIR3After.txt")

                            Application.DoEvents()
                            Call WriteAfterSPV("SP3After.txt", "spdir2.txt", "SPDIR3After.txt")

                        End If
                        checkBoxValue = GetSetting("RSSYNC", "Settings", "CheckBox3", "0")

                        If checkBoxValue = 0 Then
                            Call ClearFile("PC4After.txt")
                            Call ClearFile("PCDIR4Before.txt")


                            Application.DoEvents()

                            Call WriteAfter("pcdir3.txt", "PC4After.txt", DirListBox13, "PCDIR4After.txt")

                            Application.DoEvents()
                            Call WriteAfterSPV("SP4After.txt", "spdir3.txt", "SPDIR4After.txt")

                        End If

                        checkBoxValue = GetSetting("RSSYNC", "Settings", "CheckBox4", "0")

                        If checkBoxValue = 0 Then
                            Call ClearFile("PC5After.txt")
                            Call ClearFile("PCDIR5Before.txt")


                            Application.DoEvents()

                            Call WriteAfter("pcdir4.txt", "PC5After.txt", DirListBox17, "PCDIR5After.txt")

                            Application.DoEvents()
                            Call WriteAfterSPV("SP5After.txt", "spdir4.txt", "SPDIR5After.txt")

                        End If
                        checkBoxValue = GetSetting("RSSYNC", "Settings", "CheckBox5", "0")

                        If checkBoxValue = 0 Then
                            Call ClearFile("PC6after.txt")
                            Call ClearFile("PCDIR6Before.txt")


                            Application.DoEvents()

                            Call WriteAfter("pcdir5.txt", "PC6After.txt", DirListBox21, "PCDIR6After.txt")

                            Application.DoEvents()

                            Call WriteAfterSPV("SP6After.txt", "spdir5.txt", "SPDIR6After.txt")

                        End If
                        ' Pair 7 is rebuilt whenever web download is checked; it has no flag of
                        ' its own.
                        If chkWebDload.Checked = True Then
                            Call ClearFile("PC7After.txt")

                            Call ClearFile("PCDir7Before.txt")

                            Call WriteAfter("WWWINDPCPath.txt", "PC7After.txt", DirListBox25, "PCDIR7After.txt")

                            Call WriteAfterSPV("SP7After.txt", "WWWINDDevicePath.txt", "SPDIR7After.txt")

                        End If

                        If ChkLogSync.CheckState = CheckState.Checked Then
                            Dim iLogFileNumber As Short
                            iLogFileNumber = FreeFile()
                            ' Every List1 entry is appended, so lines already written by SyncFunc
                            ' during this run are written again; WriteLine puts each string in
                            ' quotes on its own line.
                            FileOpen(iLogFileNumber, (VB6.GetPath() & "\sync.log"), OpenMode.Append, OpenAccess.Default, OpenShare.Default)


                            Dim recvPos As Short
                            For recvPos = 0 To List1.Items.Count - 1
                                WriteLine(iLogFileNumber, VB6.GetItemString(List1, recvPos))
                            Next
                            FileClose(iLogFileNumber)

                        End If

                    End If

                End If
            End If
            ' The rest runs on every path past the connection check, whether the folders were
            ' accepted or rejected.
            Timer1.Stop()

            NotifyIcon1.Icon = New Icon(Application.StartupPath & "\rss.ico") 'get the original icon
            DoDisableFormControls(False)
            NotifyIcon1.Icon = New Icon(Application.StartupPath & "\rssr.ico")
            System.Windows.Forms.Cursor.Current = Cursors.Default
            If MenuItem21.Checked = True Then
                t3.Stop()
                Dim strValue1 As String
                strValue1 = GetSetting("RSSYNC", "Settings", "conttime", "")

                ' The interval comes from the saved conttime setting and is applied only when
                ' MenuItem21 is checked.
                t3.Interval = CDbl(strValue1)
                t3.Start()
                t3.AutoReset = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies one saved folder pair both ways unless its flag or its folder values rule it out;
    ''' every exit goes through checktemp to reset the cursor.
    ''' </summary>
    Public Function SyncFunc(ByVal PCdirTextFile As String, ByVal SPdirTextFile As String, ByVal RegKeyToReadForCheckBoxValues As String) As Object

        Dim SPCheck As Object
        '===================================================================================
        'Read the files to get the destination
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        Dim sPathDestSource As Object
        Dim sPathDestTarget As Object

        sPathDestSource = ""
        ' File number 1 is closed before each open so it can be reused even if something left it
        ' open.
        FileClose(1)
        'Find the PC directory to Sync
        FileOpen(1, VB6.GetPath() & "\" & PCdirTextFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        ' Each pass overwrites the variable, so only the last line counts: a file holding two
        ' paths yields the second one, and an empty file leaves "".
        Do Until EOF(1)
            sPathDestSource = LineInput(1)
        Loop
        Dim pcFolder As String
        ' Quotes are stripped, so a stored "C:\Data" in quotes becomes C:\Data.
        pcFolder = Replace(sPathDestSource, Chr(34), Nothing)
        FileClose(1)
        Application.DoEvents()

        Dim deviceFolder As String

        FileClose(1)
        FileOpen(1, VB6.GetPath() & "\" & SPdirTextFile, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        Do Until EOF(1)
            sPathDestTarget = LineInput(1)
        Loop
        deviceFolder = Replace(sPathDestTarget, Chr(34), Nothing)
        FileClose(1)

        'check if the key exists....
        If RegKeyToReadForCheckBoxValues <> "SkipMe" Then
            Dim theCheckValue As String
            theCheckValue = GetSetting("RSSYNC", "Settings", RegKeyToReadForCheckBoxValues, "")
            If theCheckValue = "1" Then
                SPCheck = "1"

                GoTo checktemp
            ElseIf theCheckValue = "0" Then
                SPCheck = "0"


            End If
        End If
        ' A PC folder still holding the prompt text, a device folder of "\Temp" or a device folder
        ' still holding its prompt skips this pair without a message.
        If pcFolder = "Please Click On The Browse Button To Select A Directory On The PC" Then

        Else
            If deviceFolder = "\Temp" Then
                GoTo checktemp
            End If
            If deviceFolder = "Please Click On The Browse Button To Select A Directory On The Device" Then

                GoTo checktemp
            End If

            If SPCheck = 1 Then
                GoTo checktemp

            End If

            '===================================================================================
            'No Errors, so I can sync now

            ProgressBar.Visible = True
            Label2.Text = " "
            Label3.Text = " "
            Application.DoEvents()

            ' The pattern is always the folder plus "\*.*", without the root case Sync_Click
            ' handles.
            If TalleraCETPx1.PullFileEx(deviceFolder & "\*.*", pcFolder, "/s /d /e") Then
                Application.DoEvents()
                List1.Items.Add("File Sync From Device Completed Successfully.")
                Label2.Text = "File Sync From Device Completed Successfully."

            Else
                Application.DoEvents()
                List1.Items.Add("No files To Copy From The Device")
            End If
            List1.Items.Add("")

            Application.DoEvents()
            If TalleraCETPx1.PushFileEx(pcFolder & "\*.*", deviceFolder, "/s /d /e") Then
                Application.DoEvents()
                List1.Items.Add("File Sync To Device Completed Successfully.")
                Label3.Text = "File Sync To Device Completed Successfully."
            Else
                Application.DoEvents()
                List1.Items.Add("No Files To Copy To The Device")
            End If
            List1.Items.Add("")
            Application.DoEvents()
            ' Each call appends the whole of List1, including entries that earlier calls or
            ' Sync_Click already logged.
            If ChkLogSync.CheckState = CheckState.Checked Then
                Dim iLogFileNumber As Short
                iLogFileNumber = FreeFile()
                FileOpen(iLogFileNumber, (VB6.GetPath() & "\sync.log"), OpenMode.Append, OpenAccess.Default, OpenShare.Default)


                Dim recvPos As Short
                For recvPos = 0 To List1.Items.Count - 1
                    WriteLine(iLogFileNumber, VB6.GetItemString(List1, recvPos))
                Next
                FileClose(iLogFileNumber)

            End If

            ProgressBar.Value = 0
            ProgressBar.Value = 0
            Me.Cursor = Cursors.Default
        End If

' Every path in SyncFunc ends here, whether the pair was copied or skipped.
checktemp:
        Me.Cursor = Cursors.Default

    End Function

    ''' <summary>
    ''' Lists the device folder recursively and sorts the entries by type code into two list boxes,
    ''' with paths made relative to TxtSPVDirString; entries are appended, and nothing here clears
    ''' the boxes or the file first.
    ''' </summary>
    Public Function GetCompareList(ByVal TxtSPVDirString As String, ByVal SPVtxtFileBefore As String, ByVal ThirdListBoxToClear As System.Windows.Forms.ListBox, ByVal DirectoryListbox1ForSPV As System.Windows.Forms.ListBox) As Object
        'Search the Serial Connected Pocket PC for Selected Files

        Dim Files As Object

        Dim typeList As Object
        Dim FileCount As Object
        Dim SubDirOut As String

        ' Files, typeList and FileCount are filled by the call, and nothing is added when it
        ' returns False.
        If TalleraCETPx1.GetFileListEx(TxtSPVDirString & "\*.*", Files, typeList, FileCount, "/S") Then

            Dim index As Integer
            ' Files and typeList are read in step by the same index, for FileCount entries.
            For index = 0 To FileCount - 1


                ' Entries with type 1 are written to the Before file and added to the first box,
                ' type 0 goes only to the second box, and any other type is ignored.
                If typeList(index) = 1 Then
                    SubDirOut = BelowRoot(Files(index), TxtSPVDirString)
                    Call Writeme(SPVtxtFileBefore, SubDirOut)
                    ThirdListBoxToClear.Items.Add(SubDirOut)
                ElseIf typeList(index) = 0 Then
                    SubDirOut = BelowRoot(Files(index), TxtSPVDirString)
                    DirectoryListbox1ForSPV.Items.Add(SubDirOut)

                End If

            Next index
        End If
    End Function

    ''' <summary>
    ''' A device path with only its leading root taken off, so the rest keeps its backslash:
    ''' "\Data\Old\Data\a.txt" under "\Data" gives "\Old\Data\a.txt", and "\a\b.txt" under "\"
    ''' stays "\a\b.txt". A path outside the root is given back as it is.
    ''' </summary>
    Private Function BelowRoot(ByVal devicePath As String, ByVal root As String) As String
        ' The root loses its trailing backslash and is escaped, anchored at the start and followed
        ' by a lookahead for a backslash or the end. "\Database\x" under "\Data" stays whole
        ' because a letter follows, and root "\" becomes empty, so nothing is removed.
        Return System.Text.RegularExpressions.Regex.Replace(devicePath, "^" & System.Text.RegularExpressions.Regex.Escape(root.TrimEnd("\"c)) & "(?=\\|$)", "")
    End Function

End Class

' Takes listings of a chosen PC folder and its paired device folder, saves them as text files, and
' loads them into list boxes. The listings taken now are then compared with the listings saved
' earlier. CALLCompareMe reads the folder pair from path files and calls CompareMe to fill eight
' list boxes. The FoundMatch methods then remove entries common to both snapshots, so each
' remaining saved entry has disappeared from its side since it was saved. When MenuItem5 is
' checked, the SearchAndDelete methods remove those items on the other side. WriteAfter, WritemePC
' and WriteAfterSPV write the saved listings that a later comparison reads, and every path reader
' shares file handle 1.
Imports System.Runtime.InteropServices
Imports System.IO
Imports AxSymeNo
Imports SymeNo
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills four file list boxes and four directory list boxes from fresh and saved listings,
    ''' changing no files on either side. The first and third boxes get the current PC and device
    ''' files, and the second and fourth get the saved PC and device files. Subtracting them is left
    ''' to the caller.
    ''' </summary>
    Public Function CompareMe(ByVal FirstListBoxToClear As ListBox, ByVal SecondListBoxToClear As ListBox, ByVal ThirdListBoxToClear As ListBox, ByVal FourthListBoxToClear As ListBox, ByVal TxtPCDir As String, ByVal PCtxtFileBefore As String, ByVal PCtxtFileAfter As String, ByVal TxtSPVDirString As String, ByVal SPVtxtFileBefore As String, ByVal SPVtxtFileAfter As String, ByVal DirectoryListbox1ForPC As ListBox, ByVal DirectoryListbox1ForSPV As ListBox, ByVal DirectoryListbox2ForPC As ListBox, ByVal DirectoryListbox2ForSPV As ListBox, ByVal PCDirBeforeFile As String, ByVal SPDirFileBefore As String, ByVal PDCDirFileAfter As String, ByVal SPDirFileAfter As String, ByVal RegKeyToReadForCheckBoxValues As String)

        Me.Cursor = Cursors.WaitCursor  ' Sets the cursor for the form

        Dim linetoread As String
        Dim PCfileReadBefore() As String
        Dim PCFileReadAfter() As String
        Dim SPVFileReadAfter() As String
        Dim ArraysrchPCdirAfter() As String


        ' A stored value of "1" exits before any list is cleared, leaving the previous results in
        ' place. A value of "0" logs a header. Any other value, including the "" default when the
        ' setting is absent, still compares but logs no header.
        If RegKeyToReadForCheckBoxValues <> "NotNeeded" Then
            linetoread = GetSetting("RSSYNC", "Settings", RegKeyToReadForCheckBoxValues, "")
            If linetoread = "1" Then
                Me.Cursor = Cursors.Default
                Exit Function
            ElseIf linetoread = "0" Then

                List1.Items.Add("Comparing Directory Status For: " & TxtPCDir & " and " & TxtSPVDirString, 8)
                List1.Items.Add("This may take a moment...")
                List1.Items.Add("")
            End If
        End If

        If RegKeyToReadForCheckBoxValues = "NotNeeded" Then
            List1.Items.Add("Comparing Directory Status For: " & TxtPCDir & " and " & TxtSPVDirString, 8)
            List1.Items.Add("This may take a moment...")
            List1.Items.Add("")
        End If

        ' DoEvents lets the form repaint during the long file walks, but it also lets other event
        ' handlers run in the middle of a comparison.
        Application.DoEvents()
        FirstListBoxToClear.Items.Clear()
        SecondListBoxToClear.Items.Clear()
        ThirdListBoxToClear.Items.Clear()
        FourthListBoxToClear.Items.Clear()


        ' The list boxes were already cleared above, so an unset PC folder, an unset device folder
        ' or the refused \Temp destination each leave all four boxes empty.
        If TxtPCDir = "Please Click On The Browse Button To Select A Directory On The PC" Then
            'no sync do when path not set to sync source directory
        ElseIf TxtSPVDirString = "\Temp" Then
            'no sync do when path not set to sync destination directory

            MsgBox("Synchronizing to the \Temp directory may result in data loss.  Please choose another destination")

        ElseIf TxtSPVDirString = "Please Click On The Browse Button To Select A Directory On The Device" Then
            'no sync do when dest is not set by user to a destination directory

        Else


            Application.DoEvents()
            ' The current PC listing is rewritten from scratch, so the first box always reflects
            ' the folder as it is at this moment.
            WritemeBeforePC(TxtPCDir, PCtxtFileBefore)
            Application.DoEvents()
            ClearFile(SPVtxtFileBefore)
            Application.DoEvents()
            ClearFile(SPDirFileBefore)
            Application.DoEvents()
            DirectoryListbox1ForPC.Items.Clear()
            Application.DoEvents()
            DirectoryListbox1ForSPV.Items.Clear()

            Application.DoEvents()
            ' GetCompareList receives the third file box and the device directory box, so it is
            ' the source of the current device entries. Its listing file is emptied first.
            GetCompareList(TxtSPVDirString, SPVtxtFileBefore, ThirdListBoxToClear, DirectoryListbox1ForSPV)
            Application.DoEvents()

            ' Listing files are read from the application's startup folder, while CALLCompareMe
            ' reads its folder paths from GetPath().
            PCfileReadBefore = FileToArray(Application.StartupPath + "\" + PCtxtFileBefore)

            For Each line As String In PCfileReadBefore
                Dim relativePath As String
                ' Replace strips every occurrence of the root, not only the leading one. With root
                ' "C:\Data", "C:\Data\a.txt" becomes "\a.txt", and the leading backslash lets
                ' callers rebuild a full path by plain concatenation.
                relativePath = line.Replace(TxtPCDir, "")


                FirstListBoxToClear.Items.Add(relativePath)
            Next

            Application.DoEvents()

            ClearFile(PCDirBeforeFile)
            Application.DoEvents()

            Dim arraySrchPCdir As New ArrayList

            Application.DoEvents()
            ' The current PC directories go into the first PC directory box and into
            ' PCDirBeforeFile, which was emptied just above.
            FindDirs(arraySrchPCdir, TxtPCDir, "*.*", True, DirectoryListbox1ForPC, PCDirBeforeFile)
            Application.DoEvents()

            Dim arraySrchSPVdirAfter() As String

            ' WriteAfterSPV already writes these entries relative to the device root, so they are
            ' added unchanged.
            arraySrchSPVdirAfter = FileToArray(Application.StartupPath + "\" + SPDirFileAfter)

            For Each line5 As String In arraySrchSPVdirAfter

                DirectoryListbox2ForSPV.Items.Add(line5)

            Next

            Application.DoEvents()
            ' The saved device directory listing is emptied once it has been loaded. A second
            ' comparison without a new WriteAfterSPV therefore finds no saved device directories.
            ClearFile(SPDirFileAfter)
            Application.DoEvents()

            ' These saved PC directory entries stay as full paths, and SearchAndDeleteDirPC strips
            ' the PC root from them later.
            ArraysrchPCdirAfter = FileToArray(Application.StartupPath + "\" + PDCDirFileAfter)

            For Each line7 As String In ArraysrchPCdirAfter

                DirectoryListbox2ForPC.Items.Add(line7)


            Next

            Application.DoEvents()

            PCFileReadAfter = FileToArray(Application.StartupPath + "\" + PCtxtFileAfter)

            For Each line3 As String In PCFileReadAfter

                Dim relativePath As String
                ' Same rebasing as the current PC listing, so equal files on both snapshots
                ' compare as equal strings.
                relativePath = line3.Replace(TxtPCDir, "")

                SecondListBoxToClear.Items.Add(relativePath)

            Next

            Application.DoEvents()

            SPVFileReadAfter = FileToArray(Application.StartupPath + "\" + SPVtxtFileAfter)

            For Each line1 As String In SPVFileReadAfter

                Dim relativePath As String
                ' The saved device file listing holds full paths as GetFileListEx returned them.
                ' BelowRoot rebases them against the device root so they can be appended to the PC
                ' root when deleting on the PC.
                relativePath = BelowRoot(line1, TxtSPVDirString)

                FourthListBoxToClear.Items.Add(relativePath)

            Next

        End If

        Me.Cursor = Cursors.Default
    End Function
    ''' <summary>
    ''' Runs one full pass for a folder pair in a fixed order: compare, subtract matches, delete
    ''' folders, then delete files. Later steps depend on the lists the earlier steps have already
    ''' trimmed.
    ''' </summary>
    Public Function CALLCompareMe(ByVal PCdirTextFile As String, ByVal SPdirTextFile As String, ByVal FirstListBox As ListBox, ByVal SecondListBox As ListBox, ByVal ThirdListBox As ListBox, ByVal FourthListBox As ListBox, ByVal PCBeforeFile As String, ByVal PCAfterFile As String, ByVal SPbeforeFile As String, ByVal SPAfterfile As String, ByVal DirectoryListbox1ForPC As ListBox, ByVal DirectoryListbox1ForSPV As ListBox, ByVal DirectoryListbox2ForPC As ListBox, ByVal DirectoryListbox2ForSPV As ListBox, ByVal PCDirBeforeFile As String, ByVal SPDirfileBefore As String, ByVal PDCDirFileAfter As String, ByVal SPDirFileAfter As String, ByVal RegKeyToReadForCheckBoxValues As String)
        Dim Readmeline As Object
        Dim Readmeline2 As Object


        Application.DoEvents()

        Dim dirtoread As String
        Dim dirtoread2 As String
        Readmeline = ""


        ' Handle 1 is closed first in case another reader left it open, because FileOpen on a
        ' handle that is in use raises an error.
        FileClose(1)  ' Close file. 
        FileOpen(1, GetPath() + "\" + PCdirTextFile, OpenMode.Input)  ' Open file for input.
        ' Loop until end of file.
        Do While Not EOF(1)
            Readmeline = LineInput(1)
        Loop

        ' Quote characters are stripped because the path may be stored as a quoted string.
        dirtoread = Replace(Readmeline, Chr(34), "")
        FileClose(1)

        Application.DoEvents()

        Readmeline2 = ""


        FileClose(1)  ' Close file. 
        FileOpen(1, GetPath() + "\" + SPdirTextFile, OpenMode.Input)  ' Open file for input.
        ' Loop until end of file.
        Do While Not EOF(1)
            Readmeline2 = LineInput(1)
        Loop

        dirtoread2 = Replace(Readmeline2, Chr(34), "")
        FileClose(1)


        ' An empty device path is refused, but an empty PC path is not.
        If dirtoread = "Please Click On The Browse Button To Select A Directory On The PC" Then
            'no sync do when path not set to sync source directory
        ElseIf dirtoread2 = "\Temp" Then
            'no sync do when path not set to sync destination directory
            MsgBox("Synchronizing ANY of the directories to the '\Temp'directory may result in data loss.  Please select another destination on the Device" & vbCrLf & "The directory pair set to sync to the '\Temp' directory will be skipped for this synchronization session to prevent any data loss")

        ElseIf dirtoread2 = "Please Click On The Browse Button To Select A Directory On The Device" Then
            'no sync do when dest is not set by user to a destination directory

        ElseIf dirtoread2 = "" Then
            'no sync do when dest is not set by user to a destination directory

        ElseIf dirtoread2 = "Please Select A Directory to Sync With Sync With On Your Device" Then
            'no sync do when dest is not set by user to a destination directory

        Else

            Application.DoEvents()
            CompareMe(FirstListBox, SecondListBox, ThirdListBox, FourthListBox, dirtoread, PCBeforeFile, PCAfterFile, dirtoread2, SPbeforeFile, SPAfterfile, DirectoryListbox1ForPC, DirectoryListbox1ForSPV, DirectoryListbox2ForPC, DirectoryListbox2ForSPV, PCDirBeforeFile, SPDirfileBefore, PDCDirFileAfter, SPDirFileAfter, RegKeyToReadForCheckBoxValues)

            Application.DoEvents()
            ' This subtracts the current PC files from the saved PC files, leaving in the second
            ' box the PC files removed since the listing was saved. SearchAndDeleteSPV later
            ' deletes those files on the device.
            FoundMatchSPV(FirstListBox, SecondListBox)
            Application.DoEvents()
            ' This subtracts the current device files from the saved device files, and
            ' SearchAndDeletePC removes the files left in the fourth box from the PC.
            FoundMatchPC(ThirdListBox, FourthListBox)
            Application.DoEvents()
            FoundMatchPCDir(DirectoryListbox1ForPC, DirectoryListbox2ForPC)
            Application.DoEvents()
            FoundMatchSPVDir(DirectoryListbox1ForSPV, DirectoryListbox2ForSPV)
            Application.DoEvents()
            SearchAndDeleteDirPC(DirectoryListbox2ForPC, dirtoread, dirtoread2)
            Application.DoEvents()
            ' The fourth box is passed along only so that files lying under each deleted PC folder
            ' can be logged.
            SearchAndDeleteDirSPV(DirectoryListbox2ForSPV, dirtoread, dirtoread2, FourthListBox)
            Application.DoEvents()
            SearchAndDeleteSPV(SecondListBox, dirtoread2)
            Application.DoEvents()
            SearchAndDeletePC(FourthListBox, dirtoread)


        End If

    End Function
    ''' <summary>
    ''' For each item in the first list, removes one equal item (string equality, case-sensitive)
    ''' from the second. With first {a} and second {a, a, b}, the second becomes {a, b}. The return
    ''' value is never assigned, so it is always False.
    ''' </summary>
    Public Function FoundMatchSPV(ByVal FirstListSPV As ListBox, ByVal SecondListSPV As ListBox) As Boolean

        Application.DoEvents()

        Dim foundAt As Integer

        Dim onefoundings As String

        For Each onefoundings In FirstListSPV.Items

            foundAt = SecondListSPV.Items.IndexOf(onefoundings)

            If foundAt <> -1 Then

                SecondListSPV.Items.RemoveAt(SecondListSPV.Items.IndexOf(onefoundings))

            End If

        Next

    End Function
    ''' <summary>
    ''' Same one-for-one subtraction as FoundMatchSPV. CALLCompareMe uses it on the device file
    ''' lists.
    ''' </summary>
    Public Function FoundMatchPC(ByVal FirstListPC As ListBox, ByVal SecondListPC As ListBox) As Boolean

        Application.DoEvents()

        'note this is PC to compare!

        Dim foundAt As Integer

        Dim onefoundings As String

        For Each onefoundings In FirstListPC.Items
            foundAt = SecondListPC.Items.IndexOf(onefoundings)

            If foundAt <> -1 Then
                SecondListPC.Items.RemoveAt(SecondListPC.Items.IndexOf(onefoundings))

            End If

        Next

    End Function
    ''' <summary>
    ''' Same subtraction, applied to the device directory lists.
    ''' </summary>
    Public Function FoundMatchSPVDir(ByVal FirstListSPV As ListBox, ByVal SecondListSPV As ListBox) As Boolean

        Application.DoEvents()

        Dim foundAt As Integer

        Dim onefoundings As String

        For Each onefoundings In FirstListSPV.Items

            foundAt = SecondListSPV.Items.IndexOf(onefoundings)

            If foundAt <> -1 Then

                SecondListSPV.Items.RemoveAt(SecondListSPV.Items.IndexOf(onefoundings))

            End If

        Next

    End Function
    ''' <summary>
    ''' Same subtraction, applied to the PC directory lists. Entries match only when both boxes hold
    ''' the same full-path form.
    ''' </summary>
    Public Function FoundMatchPCDir(ByVal FirstListPC As ListBox, ByVal SecondListPC As ListBox) As Boolean

        Application.DoEvents()

        Dim foundAt As Integer

        Dim onefoundings As String

        For Each onefoundings In FirstListPC.Items

            foundAt = SecondListPC.Items.IndexOf(onefoundings)

            If foundAt <> -1 Then

                SecondListPC.Items.RemoveAt(SecondListPC.Items.IndexOf(onefoundings))

            End If

        Next

    End Function

    ''' <summary>
    ''' Writes the PC file listing and then the PC directory listing.
    ''' </summary>
    Public Function WritemePC(ByVal dirtowrite As String, ByVal FileToWriteTo As String, ByVal FirstDirListBox As ListBox, ByVal PCDirAfterFile As String)

        If dirtowrite = "Please Click On The Browse Button To Select A Directory On The PC" Then

        Else

            Application.DoEvents()

            Dim arraySrchPCdir2 As ArrayList
            Dim fileToSave As System.IO.StreamWriter
            Dim pathOut As String

            ClearFile(PCDirAfterFile)
            Application.DoEvents()

            pathOut = System.Windows.Forms.Application.StartupPath + "\"
            ' The StreamWriter opens in append mode, so an existing listing in FileToWriteTo is
            ' extended rather than replaced. WritemeBeforePC opens its file in overwrite mode
            ' instead.
            fileToSave = New System.IO.StreamWriter(pathOut + FileToWriteTo, True)
            arraySrchPCdir2 = New ArrayList

            FindFiles(arraySrchPCdir2, dirtowrite, "*.*", True)

            For Each finding3 As String In arraySrchPCdir2

                ' CR and LF are written explicitly so that each path is on its own line when
                ' FileToArray reads the file back.
                fileToSave.Write(finding3 + vbCr & vbLf)

            Next
            fileToSave.Close()

            Application.DoEvents()
            FirstDirListBox.Items.Clear()

            Dim arraySrchPCdir As New ArrayList

            ' The directory box is cleared first so that FindDirs fills it with this folder's
            ' directories only.
            FindDirs(arraySrchPCdir, dirtowrite, "*.*", True, FirstDirListBox, PCDirAfterFile)

        End If

    End Function
    ''' <summary>
    ''' Produces the current PC file listing that CompareMe loads into its first box.
    ''' </summary>
    Public Function WritemeBeforePC(ByVal dirtowrite As String, ByVal FileToWriteTo As String)

        Application.DoEvents()

        If dirtowrite = "Please Click On The Browse Button To Select A Directory On The PC" Then

        Else
            Dim arraySrchPCdir2 As ArrayList
            Dim fileToSave As System.IO.StreamWriter
            Dim pathOut As String

            Application.DoEvents()
            ClearFile(FileToWriteTo)

            pathOut = System.Windows.Forms.Application.StartupPath + "\"
            ' Opening without append together with ClearFile guarantees that no entries from an
            ' earlier run survive.
            fileToSave = New System.IO.StreamWriter(pathOut + FileToWriteTo, False)
            arraySrchPCdir2 = New ArrayList

            FindFiles(arraySrchPCdir2, dirtowrite, "*.*", True)

            For Each finding3 As String In arraySrchPCdir2

                fileToSave.Write(finding3 + vbCr & vbLf)

            Next

            fileToSave.Close()

        End If

    End Function
    ''' <summary>
    ''' When MenuItem5 is checked, each remaining entry is joined directly to the device root and
    ''' deleted. The entries already begin with "\", so "\Docs" and "\a.txt" give "\Docs\a.txt".
    ''' </summary>
    Public Function SearchAndDeleteSPV(ByVal LSTSPV As ListBox, ByVal CurrentSPVdirPath As String)

        Application.DoEvents()
        If MenuItem5.Checked = True Then
            If CurrentSPVdirPath = "\Temp" Then

            ElseIf CurrentSPVdirPath = "Please Click On The Browse Button To Select A Directory On The Device" Then
            Else
                Application.DoEvents()

                Dim finding As String

                For RowIndex As Integer = 0 To LSTSPV.Items.Count - 1

                    finding = CStr(LSTSPV.Items.Item(RowIndex))

                    ' The result of DeleteFile is not checked, so the deletion is logged whether
                    ' or not it succeeded.
                    TalleraCETPx1.DeleteFile(CurrentSPVdirPath & finding)

                    List1.Items.Add("File Deletion Synchronized For: " & CurrentSPVdirPath & finding, 11)

                    List1.Items.Add("")


                Next

            End If

        End If
    End Function
    ''' <summary>
    ''' Recycles on the PC each remaining device entry that still exists under the PC root. Entries
    ''' already absent produce no log line.
    ''' </summary>
    Public Function SearchAndDeletePC(ByVal LSTPC As ListBox, ByVal CurrentPCdirPath As String)


        Application.DoEvents()

        If MenuItem5.Checked = True Then

            If CurrentPCdirPath = "Please Click On The Browse Button To Select A Directory On The PC" Then


            Else
                Application.DoEvents()

                Dim finding As String

                For RowIndex As Integer = 0 To LSTPC.Items.Count - 1

                    finding = CStr(LSTPC.Items.Item(RowIndex))

                    If File.Exists(CurrentPCdirPath & finding) Then

                        RecycleBin.Recycle(CurrentPCdirPath & finding)

                        List1.Items.Add("File Deletion Synchronized For: " & CurrentPCdirPath & finding, 11)

                        List1.Items.Add("")


                    End If

                Next
            End If
        End If
    End Function
    ''' <summary>
    ''' Removes on the device the folders that disappeared from the PC. The saved entries are full
    ''' PC paths, so the PC root is stripped and the rest is appended to the device root.
    ''' </summary>
    Public Function SearchAndDeleteDirPC(ByVal LSTPC As ListBox, ByVal CurrentPCDirPath As String, ByVal CurrentSPVDirPath As String)


        Application.DoEvents()

        If MenuItem5.Checked = True Then
            Dim LSTPCDirFinding, LSTSPVDirFindings As String

            For RowIndexPCDir As Integer = 0 To LSTPC.Items.Count - 1

                LSTPCDirFinding = CStr(LSTPC.Items.Item(RowIndexPCDir))


                LSTSPVDirFindings = LSTPCDirFinding.Replace(CurrentPCDirPath, "")

                ' An empty remainder means the entry is the PC root itself. Skipping it keeps the
                ' whole device folder from being removed.
                If LSTSPVDirFindings = "" Then
                Else
                    Application.DoEvents()


                    ' A log line is written only when RemoveDirectoryEx reports success.
                    If TalleraCETPx1.RemoveDirectoryEx(CurrentSPVDirPath & LSTSPVDirFindings, "/a") = True Then
                        List1.Items.Add("Directory Deletion Synchronized For: " & CurrentSPVDirPath & LSTSPVDirFindings, 11)
                        List1.Items.Add("")
                    End If
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Removes on the PC the folders that disappeared from the device, logging each file under them
    ''' that the fourth list still holds.
    ''' </summary>
    Public Function SearchAndDeleteDirSPV(ByVal LSTSPV As ListBox, ByVal CurrentPCDirPath As String, ByVal CurrentSPVDirPath As String, ByVal FileListBox As ListBox)


        Application.DoEvents()

        If MenuItem5.Checked = True Then

            Application.DoEvents()
            Dim LSTSPVDirFinding, LSTPCDirFindings As String

            For RowIndexSPVDir As Integer = 0 To LSTSPV.Items.Count - 1

                LSTSPVDirFinding = CStr(LSTSPV.Items.Item(RowIndexSPVDir))

                ' The entries are already relative to the device root (WriteAfterSPV), so the
                ' root is not taken off again.
                ' An empty entry would name the PC root itself. Skipping it keeps the whole PC
                ' source folder from being removed.
                If LSTSPVDirFinding = "" Then
                Else
                    LSTPCDirFindings = CurrentPCDirPath + LSTSPVDirFinding


                    Application.DoEvents()
                    'Find the folder and delete all subfolders and files without subfolders
                    Try


                        ' Folders already gone are skipped silently, so rerunning the same lists
                        ' does not log them twice.
                        If System.IO.Directory.Exists(LSTPCDirFindings) Then

                            RecycleBin.DeleteFolder(LSTPCDirFindings, True, True)

                            List1.Items.Add("Directory Deletion Synchronized For: " & LSTPCDirFindings, 11)
                            List1.Items.Add("")

                            Dim fileEntry As String
                            For RowIndex As Integer = 0 To FileListBox.Items.Count - 1

                                fileEntry = CStr(FileListBox.Items.Item(RowIndex))


                                ' The trailing backslash keeps sibling names from matching. For
                                ' folder "\Docs", "\Docs\a.txt" is logged but "\Docs2\b.txt" is
                                ' not. These files are only logged here, since the folder removal
                                ' above covers them.
                                If fileEntry.StartsWith(LSTSPVDirFinding & "\") Then
                                    List1.Items.Add("File Deletion Synchronized For: " & CurrentPCDirPath & FileListBox.Items.Item(RowIndex), 11)
                                    List1.Items.Add("")

                                End If
                            Next

                        End If

                    Catch ex As Exception

                        'handles synchronize has failed could possibliy occur when a user has stopped sync manually 

                        List1.Items.Add("Directory Deletion Synchronize Failed For: " & LSTPCDirFindings, 11)
                        ' A failure on one folder is logged and the loop goes on to the next
                        ' folder.
                        List1.Items.Add("")

                    End Try
                End If

            Next
        End If


    End Function
    ''' <summary>
    ''' Writes the device's saved listing: file paths go to SPVFileToWriteTO and relative directory
    ''' paths go to SPVDirAfterFile. CompareMe reads both files back later.
    ''' </summary>
    Public Function WriteAfterSPV(ByVal SPVFileToWriteTO As String, ByVal SPVFileToReadFrom As String, ByVal SPVDirAfterFile As String)

        Application.DoEvents()

        ClearFile(SPVFileToWriteTO)


        Dim fileCount As Object
        Dim fileList As Object
        Dim index As Long
        Dim typeList As Object
        Dim relativePath As String
        Dim Readmeline2 As Object
        Dim dirtoread3 As String

        Readmeline2 = ""


        FileClose(1)  ' Close file. 
        FileOpen(1, GetPath() + "\" + SPVFileToReadFrom, OpenMode.Input)  ' Open file for input.
        ' Loop until end of file.
        Do While Not EOF(1)
            Readmeline2 = LineInput(1)
        Loop

        ' The device root is read and unquoted the same way as in CALLCompareMe.
        dirtoread3 = Replace(Readmeline2, Chr(34), "")
        FileClose(1)


        If dirtoread3 = "Please Click On The Browse Button To Select A Directory On The Device" Then
            'no sync do when dest is not set by user to a destination directory

        Else

            Application.DoEvents()
            ' fileCount is the entry count. Entries flagged 1 go to the file
            ' list with their full device path; entries flagged 0 go to the directory list
            ' relative to the root.
            If TalleraCETPx1.GetFileListEx(dirtoread3 + "\" + "*.*", fileList, typeList, fileCount, "/s") = True Then
                ' fileCount comes back as an untyped value, so the loop bound is converted at run
                ' time.
                For index = 0 To fileCount - 1

                    If typeList(index) = 1 Then
                        Writeme(SPVFileToWriteTO, fileList(index))
                    ElseIf typeList(index) = 0 Then

                        relativePath = BelowRoot(fileList(index), dirtoread3)

                        Dim CurrentChar As String = Microsoft.VisualBasic.Right(relativePath, 1)


                        ' A relative directory path that ends in "\" is not written to the
                        ' directory listing.
                        If CurrentChar = "\" Then

                        Else

                            Writeme(SPVDirAfterFile, relativePath)

                        End If

                    End If
                Next
            End If

        End If
    End Function
    ''' <summary>
    ''' Writes the PC's saved file and directory listings for the folder named in the path file.
    ''' </summary>
    Public Function WriteAfter(ByVal PCdirTextFile1 As String, ByVal PCAfterFile As String, ByVal FirstDirListBox As ListBox, ByVal PCDirAfterFile As String)

        Application.DoEvents()
        ClearFile(PCDirAfterFile)

        Dim Readmeline2 As Object
        Dim dirtoread As String
        Readmeline2 = ""


        FileClose(1)  ' Close file. 
        FileOpen(1, GetPath() + "\" + PCdirTextFile1, OpenMode.Input)  ' Open file for input.
        ' Loop until end of file.
        Do While Not EOF(1)
            Readmeline2 = LineInput(1)
        Loop

        dirtoread = Replace(Readmeline2, Chr(34), "")
        FileClose(1)

        If dirtoread = "Please Click On The Browse Button To Select A Directory On The PC" Then

        Else
            ' WritemePC fills the directory box and file once, and they are then cleared and
            ' rebuilt below. The second FindDirs pass determines what remains.
            WritemePC(dirtoread, PCAfterFile, FirstDirListBox, PCDirAfterFile)
            FirstDirListBox.Items.Clear()
            ClearFile(PCDirAfterFile)
            Dim arraySrchPCdir As New ArrayList

            FindDirs(arraySrchPCdir, dirtoread, "*.*", True, FirstDirListBox, PCDirAfterFile)
        End If

    End Function
End Class

' Lets the user browse a connected device's file list through TalleraCETPx1 and pick a folder path
' for frmDirectories. Browsing lists the top level. Double-clicking goes into the focused entry
' and writes its path to SPDir3.txt. The Up button goes to the parent folder. The current path
' lives in txtSphonePath and is copied into frmDirectories' txtSPVpath3, both through DefInstance
' and through the Owner on each text change. Closing re-enables the frmDirectories instance.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmSphonedir4
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Shared single instance, created on first read and created again once the old one is
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmSphonedir4
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmSphonedir4
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' True only while the constructor runs inside the getter.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSphonedir4()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmSphonedir4)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reads header_info in triples of text, width and alignment. The argument count must be a
    ''' multiple of three, or i + 1 or i + 2 indexes past the array.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
        lvw.Columns.Clear()
        Dim i As Integer
        For i = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 3
            lvw.Columns.Add(CStr(header_info(i)), CInt(header_info(i + 1)), _
                CType(header_info(i + 2), System.Windows.Forms.HorizontalAlignment))
        Next i
    End Sub
    Private Sub frmSphonedir4_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub
    Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
        Dim fileCount As Object
        Dim fileList, typeList As Object
        Dim x As Integer
        Try
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            lstFiles.Items.Clear()
            ' fileList, typeList and fileCount come back filled, and fileCount holds the entry
            ' count. Only entries whose type is 0 are listed.
            If TalleraCETPx1.GetFileList("*.*", fileList, typeList, fileCount) Then
                ' fileCount is late-bound, so a count of 0 runs the loop zero times and leaves the
                ' list empty.
                For x = 0 To fileCount - 1
                    If typeList(x) = 0 Then
                        lstFiles.Items.Add(fileList(x), 0)
                    End If
                Next x
            Else
                lstFiles.Items.Add("Unable to Get File List.")
                lstFiles.Items.Add("Make sure device is properly connected.")
            End If
        Catch ex As Exception
            ' Any exception in the block lands here. The cursor is still reset below because that
            ' line sits outside the Try.
            MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")
        End Try
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub frmSphonedir4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Passes one triple, which gives a single left-aligned column 510 wide. Up stays off until
        ' the user has gone into a folder.
        ListViewMakeColumnHeaders(lstFiles, "Sync Data", 510, HorizontalAlignment.Left)
        cmdUp.Enabled = False
    End Sub
    Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdUp.Enabled = True
        Dim fileCount As Object
        Dim savedPath As Object
        Dim fileList As Object
        Dim x As Integer
        Dim selectedPath As String
        Dim folderPath As String
        Dim typeList As Object
        ' Collapses doubled backslashes, so "\\Windows" becomes "\Windows".
        selectedPath = Replace(lstFiles.FocusedItem.Text, "\\", "\")
        txtSphonePath.Text = Replace(selectedPath, "\\", "\")
        frmDirectories.DefInstance.txtSPVpath3.Text = txtSphonePath.Text
        folderPath = Replace(txtSphonePath.Text, "\\", "\")
        lstFiles.Items.Clear()
        ' The path has no trailing backslash here, so the listing pattern adds "\*.*".
        If TalleraCETPx1.GetFileList((folderPath & "\*.*"), fileList, typeList, fileCount) Then
            For x = 0 To fileCount - 1
                If typeList(x) = 0 Then
                    lstFiles.Items.Add(fileList(x), 0)
                End If
            Next x
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        ' Closes file number 1 first so the FileOpen below can reuse that number.
        FileClose(1)
        frmDirectories.DefInstance.txtSPVpath3.Text = txtSphonePath.Text
        ' WriteLine stores the path as a quoted string, and Input reads it back without the
        ' quotes. txtSPVpath3 ends up with the value read back from the file.
        FileOpen(1, VB6.GetPath & "\SPDir3.txt", OpenMode.Output)
        WriteLine(1, frmDirectories.DefInstance.txtSPVpath3.Text)
        FileClose(1)
        FileOpen(1, VB6.GetPath & "\SPDir3.txt", OpenMode.Input)
        Input(1, savedPath)
        FileClose(1)
        frmDirectories.DefInstance.txtSPVpath3.Text = savedPath
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim typeList, fileCount, parentLength, currentPath As Object
        Dim lastSlash As Object
        Dim fileList As Object
        Dim x As Integer
        Dim folderPath As String
        Dim parentPath As String
        currentPath = txtSphonePath.Text
        ' For "\Windows\Start Menu", InStrRev gives 9, so parentPath becomes "\Windows\" with the
        ' backslash kept. The listing below can then add "*.*" directly. With no backslash,
        ' InStrRev gives 0 and parentPath is "".
        lastSlash = InStrRev(currentPath, "\")
        parentPath = VB.Left(currentPath, lastSlash)
        txtSphonePath.Text = parentPath
        frmDirectories.DefInstance.txtSPVpath3.Text = txtSphonePath.Text
        lstFiles.Items.Clear()
        folderPath = Replace(parentPath, "\\", "\")
        If TalleraCETPx1.GetFileList((folderPath & "*.*"), fileList, typeList, fileCount) Then
            For x = 0 To fileCount - 1
                If typeList(x) = 0 Then
                    lstFiles.Items.Add(fileList(x), 0)
                End If
            Next x
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        ' The text still equals parentPath here, so a root of "\" or an empty path ends navigation.
        If txtSphonePath.Text = "\" Then
            cmdUp.Enabled = False
        ElseIf txtSphonePath.Text = "" Then
            cmdUp.Enabled = False
        Else
            cmdUp.Enabled = True
            ' Drops the trailing backslash for display: "\Windows\" has length 9, so the first 8
            ' characters, "\Windows", are kept.
            parentLength = Len(parentPath) - 1
            txtSphonePath.Text = VB.Left(parentPath, parentLength)
            frmDirectories.DefInstance.txtSPVpath3.Text = VB.Left(parentPath, parentLength)
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub frmSphonedir4_Closing(ByVal eventSender As Object, ByVal eventArgs As CancelEventArgs) Handles MyBase.Closing
        ' Re-enables the settings form on every close.
        frmDirectories.DefInstance.Enabled = True
    End Sub

    Private Sub txtSphonePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSphonePath.TextChanged
        ' Owner is converted to frmDirectories implicitly, which Option Strict Off allows. Every
        ' text change, including those made by Up and by double-click, is copied to the owner's
        ' txtSPVpath3. With no owner set, the next line fails.
        Dim f As frmDirectories = Owner
        f.txtSPVpath3.Text = txtSphonePath.Text
    End Sub


End Class

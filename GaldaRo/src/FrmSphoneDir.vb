' Lets the user browse folders on a connected device through the TalleraCETPx1 control and passes
' the chosen path back to the owning Form1. Browse fills both lists with the root listing, a
' double-click on an entry moves into it, and Up climbs one level. Each listing call hands
' GetFileList three output variables, which it fills with names, type codes and a count. The two
' double-click handlers also save the path to SPDir.txt on file number 1 and copy it into
' Form1.txtSPVpath, so the owner must be a Form1. The Up button is enabled only while a parent
' level remains.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmSphoneDir
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' A new instance becomes the shared default only if none exists yet and either DefInstance
		' is creating it or this form is the program's start-up type. Any error from the
		' reflection lookup is swallowed.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

#Region "Upgrade Support "
	''' <summary>
	''' The backing instance is created lazily by DefInstance and replaced once it has been
	''' disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmSphoneDir
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Setting the flag before New makes the constructor register the instance it is building as
	''' the default.
	''' </summary>
	Public Shared Property DefInstance() As frmSphoneDir
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSphoneDir()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSphoneDir)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Private Sub frmSphoneDir_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
	End Sub

	''' <summary>
	''' Arguments come in groups of three: caption, width and alignment. A count that is not a
	''' multiple of three makes the j + 1 or j + 2 index go past the end of the array.
	''' </summary>
	Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
		lvw.Columns.Clear()
		Dim j As Integer
		For j = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 3
			lvw.Columns.Add(DirectCast(header_info(j), String), DirectCast(header_info(j + 1), Integer), DirectCast(header_info(j + 2), System.Windows.Forms.HorizontalAlignment))
		Next j
	End Sub
	
	''' <summary>
	''' Lists the device root into both lstFiles and List1. Any exception from the control is turned
	''' into a message box, and the cursor is reset afterwards in either case.
	''' </summary>
	Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
		Dim i As Integer
		Dim fileList As Object
		Dim typeList As Object
		Dim fileCount As Object
		Try
            ' retrieve list of files on Smartphone device
            Me.Cursor = Cursors.WaitCursor
            lstFiles.Items.Clear()
            List1.Items.Clear()
            ' A False result fills both lists with a hint instead of file names, and fileCount is
            ' not read.
            If TalleraCETPx1.GetFileList("*.*", fileList, typeList, fileCount) = True Then
                ' Only entries whose typeList value is 0 are listed.
                For i = 0 To fileCount - 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object typeList(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-A8B2-2EC21AE2ECD9"'
                    If typeList(i) = 0 Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object fileList(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-A8B2-2EC21AE2ECD9"'
                        lstFiles.Items.Add(fileList(i))
                        List1.Items.Add(fileList(i), 0)

                    End If
                Next
            Else
                lstFiles.Items.Add("Unable to Get File List.")
                lstFiles.Items.Add("Make sure device is properly connected.")
                List1.Items.Add("Unable to Get File List.")
                List1.Items.Add("Make sure device is properly connected.")
            End If
		Catch ex As Exception
			MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")
		End Try
        ' reset cursor
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a single 510-wide "Sync Data" column, and keeps Up disabled until a double-click
    ''' moves below the root.
    ''' </summary>
    Private Sub frmSphoneDir_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' make the columns headers
        ' disable up button
        Me.ListViewMakeColumnHeaders(Me.List1, "Sync Data", 510, HorizontalAlignment.Left)
        Me.cmdUp.Enabled = False
    End Sub

	''' <summary>
	''' Uses lstFiles.Text as the new directory and relists only lstFiles. The entry text is used
	''' directly as a path, so it must be a full path.
	''' </summary>
	Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick
		Dim fileList As Object
		Dim typeList As Object
        Me.Cursor = Cursors.WaitCursor
        Me.cmdUp.Enabled = True

		Dim i As Integer
		Dim CurrentDir As String
		Dim savedPath As Object
        ' Owner is converted to Form1 without a check, so a missing or different owner fails when
        ' txtSPVpath is first used.
        Dim frmForm1 As Form1 = Me.Owner
        Dim fileCount As Object
        CurrentDir = Replace(lstFiles.Text, "\\", "\")
        txtSphonePath.Text = Replace(CurrentDir, "\\", "\")
        frmForm1.txtSPVpath.Text = txtSphonePath.Text
        frmForm1.txtSPVpath.Text = CurrentDir

        CurrentDir = Replace(txtSphonePath.Text, "\\", "\")
		lstFiles.Items.Clear()
		' Collapsing doubled backslashes first means "\Docs" gives the pattern "\Docs\*.*".
		If TalleraCETPx1.GetFileList(CurrentDir & "\*.*", fileList, typeList, fileCount) = True Then
            For i = 0 To fileCount - 1
                'UPGRADE_WARNING: Couldn't resolve default property of object typeList(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-A8B2-2EC21AE2ECD9"'
                If typeList(i) = 0 Then
                    lstFiles.Items.Add(fileList(i))
                End If
            Next
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
		FileClose(1)
		savedPath = txtSphonePath.Text
		'UPGRADE_WARNING: Couldn't resolve default property of object savedPath. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-A8B2-2EC21AE2ECD9"'
		frmForm1.txtSPVpath.Text = savedPath
		' The path is written with WriteLine, which quotes it, and read back with Input, which
		' removes the quotes. Form1 ends up with the text as stored in SPDir.txt, and the file
		' keeps it.
		FileOpen(1, Compatibility.VB6.Support.GetPath & "\SPDir.txt", OpenMode.Output)
		WriteLine(1, frmForm1.txtSPVpath.Text)
		FileClose(1)
		FileOpen(1, Compatibility.VB6.Support.GetPath & "\SPDir.txt", OpenMode.Input)
		Input(1, savedPath)
		FileClose(1)
		frmForm1.txtSPVpath.Text = savedPath
        Me.Cursor = Cursors.Default
    End Sub


	''' <summary>
	''' Moves List1 to the parent of the path in txtSphonePath. The label then shows the parent
	''' without its trailing backslash, so the next Up call can find the next separator.
	''' </summary>
	Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
		Dim fileList As Object
		Dim typeList As Object
        Me.Cursor = Cursors.WaitCursor

		Dim i As Integer
		Dim ind, pos As Object
		Dim parentPath As String
		Dim CurrentDir, currentPath As String
        Dim frmForm1 As Form1 = Me.Owner
        Dim fileCount As Object
        currentPath = txtSphonePath.Text
        ' Example: "\Storage\Docs" has its last backslash at 9, so parentPath is "\Storage\". A
        ' path without a backslash gives 0 and an empty parentPath.
        ind = InStrRev(currentPath, "\")
        parentPath = VB.Left(currentPath, ind)
        txtSphonePath.Text = parentPath
        frmForm1.txtSPVpath.Text = txtSphonePath.Text
		List1.Items.Clear()
		CurrentDir = Replace(parentPath, "\\", "\")
		' parentPath already ends in a backslash, so no extra one is added.
		If TalleraCETPx1.GetFileList(CurrentDir & "*.*", fileList, typeList, fileCount) = True Then
            For i = 0 To fileCount - 1
                If typeList(i) = 0 Then
                    List1.Items.Add(fileList(i), 0)
                End If
            Next i
        Else
            List1.Items.Add("Unable to Get File List.")
            List1.Items.Add("Make sure device is properly connected.")
        End If
		' A parent of "\" means the root was reached, and an empty parent means the path had no
		' separator. In both cases the label keeps parentPath as is and Up is turned off.
		If txtSphonePath.Text = "\" Then
			Me.cmdUp.Enabled = False
		ElseIf txtSphonePath.Text = "" Then 
			Me.cmdUp.Enabled = False
		Else 
			Me.cmdUp.Enabled = True
			' Drops the trailing backslash: "\Storage\" has length 9, so 8 characters give
			' "\Storage".
			pos = Len(parentPath) - 1
			'UPGRADE_WARNING: Couldn't resolve default property of object pos. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-A8B2-2EC21AE2ECD9"'
			txtSphonePath.Text = VB.Left(parentPath, pos)
			frmForm1.txtSPVpath.Text = VB.Left(parentPath, pos)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmSphoneDir_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    ''' <summary>
    ''' Does the same as the lstFiles double-click for List1, using the focused item's text as the
    ''' full path of the new directory.
    ''' </summary>
    Private Sub List1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.DoubleClick
        Dim fileList As Object
        Dim typeList As Object
        Me.Cursor = Cursors.WaitCursor
        Me.cmdUp.Enabled = True
        Dim i As Integer
        Dim CurrentDir, fn As String
        Dim savedPath As Object
        Dim frmForm1 As Form1 = Me.Owner
        Dim fileCount As Object
        ' FocusedItem is Nothing when no item has focus, and reading its Text then throws.
        Dim itemText As Object = List1.FocusedItem.Text
        fn = Replace(itemText, "\\", "\")
        txtSphonePath.Text = Replace(fn, "\\", "\")
        frmForm1.txtSPVpath.Text = txtSphonePath.Text
        frmForm1.txtSPVpath.Text = fn

        CurrentDir = Replace(txtSphonePath.Text, "\\", "\")
        List1.Items.Clear()
        ' Only List1 is refreshed here. lstFiles keeps its earlier listing.
        If TalleraCETPx1.GetFileList(CurrentDir & "\*.*", fileList, typeList, fileCount) = True Then
            For i = 0 To fileCount - 1
                If typeList(i) = 0 Then
                    List1.Items.Add(fileList(i), 0)
                End If
            Next
        Else
            List1.Items.Add("Unable to Get File List.")
            List1.Items.Add("Make sure device is properly connected.")
        End If
        FileClose(1)
        savedPath = txtSphonePath.Text
        'UPGRADE_WARNING: Couldn't resolve default property of object savedPath. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-A8B2-2EC21AE2ECD9"'
        frmForm1.txtSPVpath.Text = savedPath
        ' Saves and reloads the path the same way as the lstFiles double-click, so SPDir.txt
        ' always holds the folder opened last.
        FileOpen(1, Compatibility.VB6.Support.GetPath & "\SPDir.txt", OpenMode.Output)
        WriteLine(1, frmForm1.txtSPVpath.Text)
        FileClose(1)
        FileOpen(1, Compatibility.VB6.Support.GetPath & "\SPDir.txt", OpenMode.Input)
        Input(1, savedPath)
        FileClose(1)
        frmForm1.txtSPVpath.Text = savedPath
        Me.Cursor = Cursors.Default
    End Sub

End Class

' A form for browsing folders on a connected device. It asks TalleraCETPx1.GetFileList for the
' entries in a folder and lists them in lstFiles. Browse lists the top level, double-clicking an
' entry opens it, and Up goes to the parent folder. The current path is held in txtSphonePath and
' copied into frmDirectories' txtSPVpath4. Double-clicking also saves that path to SPDir4.txt and
' reads it back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.ComponentModel

Friend Class frmSphonedir5
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance returned by DefInstance; m_InitializingDefInstance tells the
	''' constructor that the getter is creating it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmSphonedir5
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' The new form becomes the default instance when DefInstance builds it, or when this form's
	''' type declares the assembly entry point; otherwise any existing default instance is kept.
	''' </summary>
	Public Sub New()
		MyBase.New()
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

	Public Shared Property DefInstance() As frmSphonedir5
		Get
			' A closed and disposed form is rebuilt here, so callers after Close get a fresh
			' instance rather than a dead one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSphonedir5()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSphonedir5)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub frmSphonedir5_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
	End Sub
	
	'creates the column headers in a listview
	Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
		Dim i As Integer
		
		' Clearing first means a repeat call replaces the columns. header_info is read in triples
		' of text, width and alignment, so its length must be a multiple of three; Load passes one
		' triple and gets one column.
		lvw.Columns.Clear()
		For i = LBound(header_info) To UBound(header_info) Step 3
			lvw.Columns.Add(CStr(header_info(i)), CInt(header_info(i + 1)), CType(header_info(i + 2), System.Windows.Forms.HorizontalAlignment))
		Next i
	End Sub
	
	''' <summary>
	''' Lists the top level of the device with the pattern "*.*"; any exception shows a message box,
	''' and the cursor is reset after the Try in both cases.
	''' </summary>
	Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim FileList As Object
        Dim fileCount As Object
        Dim typeList As Object
        Try
            lstFiles.Items.Clear()
            ' On True, the loop reads FileList and typeList as 0-based arrays of fileCount
            ' entries; on False, two explanatory lines are added as list items.
            If TalleraCETPx1.GetFileList("*.*", FileList, typeList, fileCount) Then
                Dim i As Integer
                ' Only entries whose typeList value is 0 are listed.
                For i = 0 To fileCount - 1
                    If typeList(i) = 0 Then
                        lstFiles.Items.Add(FileList(i))
                    End If
                Next i
            Else
                lstFiles.Items.Add("Unable to Get File List.")
                lstFiles.Items.Add("Make sure device is properly connected.")
            End If
        Catch ex As Exception
            MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		
        Me.Close()
		
	End Sub
	
	Private Sub frmSphonedir5_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Up starts disabled because the first listing is already at the top level.
		ListViewMakeColumnHeaders(lstFiles, "Sync Data", 510, Windows.Forms.HorizontalAlignment.Left)
		cmdUp.Enabled = False
	End Sub
    
    ''' <summary>
    ''' Opens the focused entry: its text, with doubled backslashes collapsed, becomes the current
    ''' path, so an entry "\Storage" is listed with "\Storage\*.*".
    ''' </summary>
    Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdUp.Enabled = True
        Dim selectedPath As String
        Dim path As String
        Dim FileList As Object
        Dim fileCount As Object
        Dim typeList As Object
        Dim savedPath As String
        selectedPath = Replace(lstFiles.FocusedItem.Text, "\\", "\")
        txtSphonePath.Text = Replace(selectedPath, "\\", "\")
        frmDirectories.DefInstance.
        txtSPVpath4.Text = txtSphonePath.Text
        path = Replace(txtSphonePath.Text, "\\", "\")
        lstFiles.Items.Clear()
        If TalleraCETPx1.GetFileList(path & "\" & "*.*", FileList, typeList, fileCount) Then
            Dim i As Integer
            For i = 0 To fileCount - 1
                If typeList(i) = 0 Then
                    lstFiles.Items.Add(FileList(i))
                End If
            Next i
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        FileClose(1)
        frmDirectories.DefInstance.txtSPVpath4.Text = txtSphonePath.Text
        ' WriteLine stores the text in quotes and Input removes them, so txtSPVpath4 ends up
        ' holding the same path as was stored in the file.
        FileOpen(1, VB6.GetPath & "\SPDir4.txt", OpenMode.Output)
        WriteLine(1, frmDirectories.DefInstance.txtSPVpath4.Text)
        FileClose(1)
        FileOpen(1, VB6.GetPath & "\SPDir4.txt", OpenMode.Input)
        Input(1, savedPath)
        FileClose(1)
        frmDirectories.DefInstance.txtSPVpath4.Text = savedPath
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
	
	Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim lastpath As String
        Dim path As String
        Dim FileList As Object
        Dim fileCount As Object
        Dim typeList As Object
        Dim lastSlash, parentLength As Object
        Dim parentPath As String
        lastpath = txtSphonePath.Text
        ' For "\Storage\Docs", lastSlash = 9 and parentPath = "\Storage\", and the listing uses
        ' "\Storage\*.*".
        lastSlash = InStrRev(lastpath, "\")
        ' VB.Left keeps the trailing backslash, which is why the listing below appends "*.*" with
        ' no separator.
        parentPath = VB.Left(lastpath, lastSlash)
        txtSphonePath.Text = parentPath
        frmDirectories.DefInstance.
        txtSPVpath4.Text = txtSphonePath.Text
        lstFiles.Items.Clear()
        path = Replace(parentPath, "\\", "\")
        If TalleraCETPx1.GetFileList(path & "*.*", FileList, typeList, fileCount) Then
            Dim i As Integer
            For i = 0 To fileCount - 1
                If typeList(i) = 0 Then
                    lstFiles.Items.Add(FileList(i))
                End If
            Next i
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        ' For "\Storage", lastSlash is 1 and parentPath is "\", so Up is disabled at the top
        ' level; a path with no backslash gives lastSlash 0 and an empty parentPath, which also
        ' disables it.
        If txtSphonePath.Text = "\" Then
            cmdUp.Enabled = False
        ElseIf txtSphonePath.Text = "" Then
            cmdUp.Enabled = False
        Else
            cmdUp.Enabled = True
            ' The trailing backslash is dropped for display, so "\Storage\" becomes "\Storage" and
            ' the next Up finds the slash at position 1 and reaches the top level.
            parentLength = Len(parentPath) - 1
            txtSphonePath.Text = VB.Left(parentPath, parentLength)
            frmDirectories.DefInstance.
            txtSPVpath4.Text = VB.Left(parentPath, parentLength)
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
	
	Private Sub frmSphonedir5_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Re-enables the directories window.
        frmDirectories.DefInstance.Enabled = True
	End Sub
	
	Private Sub txtSphonePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSphonePath.TextChanged
        ' Copies every edit into the owner's txtSPVpath4, so the form must be shown with a
        ' frmDirectories owner; an owner of another type makes CType throw InvalidCastException.
        CType(Me.Owner, frmDirectories).txtSPVpath4.Text = Me.txtSphonePath.Text
    End Sub
End Class

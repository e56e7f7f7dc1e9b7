' A dialog for browsing folders on a connected device through TalleraCETPx1.GetFileList. It lists
' only the entries whose flag is 0. Double-clicking an entry moves into it, and Up moves to the
' parent folder. The current folder is kept in txtSphonePath and copied to text boxes on
' frmDLoadFromWeb. A double-click also writes the folder to WWWDevicePath.txt and reads it back.
Imports Microsoft.VisualBasic.Compatibility
Public Class frmSphoneDir7
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' A new frmDLoadFromWeb instance is created with this form, and only cmdUp_Click writes to it.
	''' </summary>
	Private WebDload As frmDLoadFromWeb = New frmDLoadFromWeb()
	
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmSphoneDir7
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form when none exists or the last one was disposed, so asking again after the
	''' dialog is closed gives a fresh form.
	''' </summary>
	Public Shared Property DefInstance() As frmSphoneDir7
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSphoneDir7
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSphoneDir7)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' header_info is read in groups of three: title, width and alignment. For example, ("Name",
	''' 120, HorizontalAlignment.Left, "Size", 60, HorizontalAlignment.Right) gives two columns.
	''' DirectCast needs a boxed Integer width and a HorizontalAlignment value.
	''' </summary>
	Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
		'   Set up the columns.
		
		lvw.Columns.Clear()
		Dim i As Integer
		For i = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 3
			lvw.Columns.Add(DirectCast(header_info(i), String), DirectCast(header_info(i + 1), Integer), DirectCast(header_info(i + 2), HorizontalAlignment))
		Next i
	End Sub
	
	Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
		Try

			
			Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
			
			Dim fileCount As Object
			Dim vaFileList As Object
			Dim vaFlags As Object
			Dim i As Integer
			lstFiles.Items.Clear()
			
			' GetFileList fills the three ByRef Object variables, and this first listing passes
			' "*.*" with no folder prefix.
			If TalleraCETPx1.GetFileList("*.*", vaFileList, vaFlags, fileCount) Then
				' fileCount holds the entry count returned by GetFileList, so the loop covers
				' indexes 0 to count - 1.
				For i = 0 To fileCount - 1
					'       It flagged as a folder.
					If (vaFlags(i) = 0) Then
						lstFiles.Items.Add(vaFileList(i))
					End If
				Next i
			Else
				lstFiles.Items.Add("Unable to Get File List.")
				lstFiles.Items.Add("Make sure device is properly connected.")
			End If
		Catch Ex As Exception
			MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")
		End Try

		' This sits after the Try block, so the cursor is reset whether the listing worked or an
		' exception was caught.
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

		' The Closing handler also copies this path into TBox1 and re-enables that box's form.
		frmDLoadFromWeb.TBox1.Text = txtSphonePath.Text
		
		Me.Close()
		
	End Sub
	
	Private Sub frmSphonedir7_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Up stays disabled until a double-click enters a folder.
		cmdUp.Enabled = False
	End Sub
	
	Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick
	
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		cmdUp.Enabled = True
		
		Dim webForm As frmDLoadFromWeb
		Dim newSphonePath As String
		
		' Replace works on non-overlapping pairs, so four backslashes become two here and one
		' after the second Replace below.
		newSphonePath = Replace(lstFiles.Text, "\\", "\")
		
		txtSphonePath.Text = Replace(newSphonePath, "\\", "\")
		
		Dim sphonePath As String
		' FindForm returns the form that holds TBox1, and its txtBrowseDevice box receives the
		' path.
		webForm = frmDLoadFromWeb.TBox1.FindForm()
		webForm.txtBrowseDevice.Text = txtSphonePath.Text
		
		sphonePath = Replace(txtSphonePath.Text, "\\", "\")
		
		lstFiles.Items.Clear()
		
		Dim fileCount As Object
		Dim vaFileList As Object
		Dim vaFlags As Object
		Dim i As Integer
		If TalleraCETPx1.GetFileList(sphonePath & "\*.*", vaFileList, vaFlags, fileCount) Then
			For i = 0 To fileCount - 1
				'       It flagged as a folder.
				If (vaFlags(i) = 0) Then
					lstFiles.Items.Add(vaFileList(i))
				End If
			Next i
		Else
			lstFiles.Items.Add("Unable to Get File List.")
			lstFiles.Items.Add("Make sure device is properly connected.")
		End If
		' Frees file number 1 before it is reopened for output.
		FileClose(1)
		Dim savedPath As Object
		webForm.txtBrowseDevice.Text = txtSphonePath.Text
		
		FileOpen(1, VB6.GetPath() & "\WWWDevicePath.txt", OpenMode.Output)
		' WriteLine stores the text in quotes, and Input strips them when reading, so the box ends
		' up holding the same path after the round trip.
		WriteLine(1, webForm.txtBrowseDevice.Text)
		FileClose(1)
		FileOpen(1, VB6.GetPath() & "\WWWDevicePath.txt", OpenMode.Input)
		Input(1, savedPath)
		FileClose(1)
		
		webForm.txtBrowseDevice.Text = CStr(savedPath)
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Dim fileCount As Object
		Dim vaFileList As Object
		Dim vaFlags As Object
		Dim i As Integer
		Dim parentLength As Object
		Dim lastSlash As Object
		Dim parentPath As String
		
		Dim currentPath As String
		currentPath = Me.txtSphonePath.Text
		' For "\Storage\Data" this is 9, so parentPath becomes "\Storage\", with the backslash kept
		' for the "*.*" listing. With no backslash it is 0 and parentPath is empty.
		lastSlash = InStrRev(currentPath, "\")
		' Left keeps the trailing backslash, so the parent listing can append "*.*" directly.
		parentPath = Microsoft.VisualBasic.Left(currentPath, lastSlash)
		txtSphonePath.Text = parentPath
		WebDload.Text = txtSphonePath.Text
		lstFiles.Items.Clear()
		Dim newsphonedir As String
		newsphonedir = Replace(parentPath, "\\", "\")
		
		If TalleraCETPx1.GetFileList(newsphonedir & "*.*", vaFileList, vaFlags, fileCount) Then
			For i = 0 To fileCount - 1
				'       It flagged as a folder.
				If (vaFlags(i) = 0) Then
					lstFiles.Items.Add(vaFileList(i))
				End If
			Next i
		Else
			lstFiles.Items.Add("Unable to Get File List.")
			lstFiles.Items.Add("Make sure device is properly connected.")
		End If
		
		' For "\Storage", lastSlash is 1 and parentPath is "\", the root, so Up is disabled. An
		' empty path also disables it.
		If txtSphonePath.Text = "\" Then
			cmdUp.Enabled = False
		ElseIf txtSphonePath.Text = "" Then 
			cmdUp.Enabled = False
		Else
			cmdUp.Enabled = True
			' For "\Storage\Data\", parentLength is 13, which gives "\Storage\Data". That trimmed
			' form is what the next Up splits on InStrRev.
			parentLength = Len(parentPath) - 1
			txtSphonePath.Text = Microsoft.VisualBasic.Left(parentPath, parentLength)
			WebDload.txtBrowseDevice.Text = Microsoft.VisualBasic.Left(parentPath, parentLength)
		End If
		Me.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
	
	Private Sub frmsphonedir7_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' The folder goes to the web form that opened this dialog (its box is TBox1).
		frmDLoadFromWeb.TBox1.FindForm().Enabled = True
		' This also runs when Command1 closes the dialog, so TBox1 receives the path a second
		' time.
		frmDLoadFromWeb.TBox1.Text = txtSphonePath.Text
	End Sub
	
End Class

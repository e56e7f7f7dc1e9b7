' Lets the user browse folders on a connected device through TalleraCETPx1.GetFileList, listing in
' lstFiles only the entries whose attribute is 0. The chosen folder is kept in txtSphonePath and
' copied into txtSPVpath5 on frmDirectories. Double-clicking an item opens it as a folder, and
' cmdUp goes to its parent by cutting the path at the last backslash. A double-click also writes
' the path to SPDir5.txt in the application folder and reads it back into txtSPVpath5. The owner
' of this form must be a frmDirectories, because every text change in txtSphonePath is cast to
' that type and copied there.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmSphonedir6
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' The first instance becomes the shared default when DefInstance is creating it or when
		' this form is the program's start-up type. Any other instance stays separate.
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
	Private Shared m_vb6FormDefInstance As frmSphonedir6
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' The getter makes a new form if none exists or the last one was disposed, for example after
	''' Close. The flag makes the constructor adopt that new object as the default.
	''' </summary>
	Public Shared Property DefInstance() As frmSphonedir6
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSphonedir6()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSphonedir6)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
        Dim FileCount As Object
        Dim x As Integer
        Dim FileNameList As Object
        Dim FileAttrList As Object

        Try
            Me.Cursor = Cursors.WaitCursor

            lstFiles.Items.Clear()
            ' GetFileList fills the name array, the attribute array and the count, and returns
            ' whether it succeeded. Entries are added with image index 0.
            If TalleraCETPx1.GetFileList("*.*", FileNameList, FileAttrList, FileCount) Then
                ' A count of 0 gives the range 0 To -1, so no entry is added.
                For x = 0 To FileCount - 1
                    If FileAttrList(x) = 0 Then
                        lstFiles.Items.Add(CStr(FileNameList(x)), 0)
                    End If
                Next

            Else
                lstFiles.Items.Add("Unable to Get File List.")
                lstFiles.Items.Add("Make sure device is properly connected.")
            End If
        Catch ex As Exception
            ' Any exception shows this message instead. The cursor is reset after the Try in every
            ' case.
            MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub
    Private Sub frmSphonedir6_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        cmdUp.Enabled = False
        ' The arguments come in groups of name, width and alignment. Here that makes one column,
        ' "Sync Data", 510 pixels wide.
        ListViewMakeColumnHeaders(lstFiles, "Sync Data", 510, HorizontalAlignment.Left)
    End Sub
    Private Sub ListViewMakeColumnHeaders( _
    ByVal lvw As ListView, ByVal ParamArray header_info() As Object)
        ' Create the Details view columns.
        lvw.Columns.Clear()
        Dim i As Integer
        ' Step 3 moves one group at a time, so the number of arguments must be a multiple of
        ' three.
        For i = header_info.GetLowerBound(0) To _
            header_info.GetUpperBound(0) Step 3
            lvw.Columns.Add(CStr(header_info(i)), _
                CType(header_info(i + 1), Integer), _
                CType(header_info(i + 2), HorizontalAlignment))
        Next i
    End Sub

    Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick

        Dim folderPath As String
        Dim FileCount As Object
        Dim selectedPath As String
        Dim FileNameList As Object
        Dim FileAttrList As Object
        Dim x As Integer
        Me.Cursor = Cursors.WaitCursor
        ' Going into a folder always leaves a parent to return to.
        cmdUp.Enabled = True

        ' Replace turns each doubled backslash into one, so "\\Storage" becomes "\Storage".
        selectedPath = Replace(lstFiles.FocusedItem.Text, "\\", "\")
        txtSphonePath.Text = Replace(selectedPath, "\\", "\")
        frmDirectories.DefInstance.txtSPVpath5.Text = txtSphonePath.Text()
        folderPath = Replace(txtSphonePath.Text, "\\", "\")
        lstFiles.Items.Clear()
        ' The path has no trailing backslash, so "\*.*" is added: "\Storage" lists "\Storage\*.*".
        If TalleraCETPx1.GetFileList(folderPath & "\*.*", FileNameList, FileAttrList, FileCount) Then
            For x = 0 To FileCount - 1
                If FileAttrList(x) = 0 Then
                    lstFiles.Items.Add(CStr(FileNameList(x)), 0)
                End If
            Next
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        FileClose(1)

        frmDirectories.DefInstance.txtSPVpath5.Text = txtSphonePath.Text()

        FileOpen(1, VB6.GetPath & "\SPDir5.txt", OpenMode.Output)
        WriteLine(1, frmDirectories.DefInstance.txtSPVpath5.Text())
        FileClose(1)

        FileOpen(1, VB6.GetPath & "\SPDir5.txt", OpenMode.Input)
        Dim savedPath As Object
        Input(1, savedPath)
        FileClose(1)
        frmDirectories.DefInstance.txtSPVpath5.Text = CStr(savedPath)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Dim folderPath As String
        Dim FileCount As Object
        Dim FileNameList As Object
        Dim FileAttrList As Object
        Dim x As Integer
        Dim parentPath As String
        Dim lastSlash, parentLength As Object
        Me.Cursor = Cursors.WaitCursor
        Dim currentPath As String
        currentPath = txtSphonePath.Text()
        ' InStrRev gives the position of the last backslash, and Left keeps everything up to and
        ' including it. For "\Storage\Docs", lastSlash is 9 and parentPath is "\Storage\". If
        ' there is no backslash, the result is "".
        lastSlash = InStrRev(currentPath, "\", -1, CompareMethod.Binary)
        parentPath = Strings.Left(currentPath, CInt(lastSlash))
        txtSphonePath.Text = parentPath
        frmDirectories.DefInstance.txtSPVpath5.Text = txtSphonePath.Text
        lstFiles.Items.Clear()
        folderPath = Replace(parentPath, "\\", "\")
        ' parentPath already ends in a backslash, so only "*.*" is appended here. For example,
        ' "\Storage\" lists "\Storage\*.*".
        If TalleraCETPx1.GetFileList(folderPath & "*.*", FileNameList, FileAttrList, FileCount) Then
            For x = 0 To FileCount - 1
                If FileAttrList(x) = 0 Then
                    lstFiles.Items.Add(CStr(FileNameList(x)), 0)
                End If
            Next
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If

        ' At the root "\" or with an empty path there is no parent, so Up is disabled.
        If txtSphonePath.Text = "\" Then
            cmdUp.Enabled = False
        ElseIf txtSphonePath.Text = "" Then
            cmdUp.Enabled = False
        Else
            cmdUp.Enabled = True
            ' The trailing backslash is removed: "\Storage\" has length 9, Left(8) gives
            ' "\Storage". This matches the form a double-click produces.
            parentLength = Len(parentPath) - 1
            txtSphonePath.Text = Strings.Left(parentPath, CInt(parentLength))
            frmDirectories.DefInstance.txtSPVpath5.Text = Strings.Left(parentPath, CInt(parentLength))

        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub frmSphonedir6_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The settings form is enabled again on every close.
        frmDirectories.DefInstance.Enabled = True
    End Sub


    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub txtSphonePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSphonePath.TextChanged
        ' This runs on every change, including changes made in code. A missing owner or an owner
        ' of another type makes this line throw.
        CType(Me.Owner, frmDirectories).txtSPVpath5.Text() = txtSphonePath.Text
    End Sub
End Class

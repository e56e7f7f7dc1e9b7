' Browses a connected smartphone's folders through TalleraCETPx1.GetFileList and lists, in
' lstFiles, only the entries whose attribute value is 0. Browse lists the top level,
' double-clicking an item opens the path named by its text, and cmdUp moves to the parent. The
' path shown in txtSphonePath is copied into frmDirectories' txtSPVpath1, both directly and
' through the TextChanged handler via the Owner form. The double-click handler also saves that
' path to SPDir1.txt in the application folder. A shared default instance lets other code reach
' the form through DefInstance.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmSphonedir2
	Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        ' An instance becomes the default only when none exists yet, and only if the DefInstance
        ' getter is creating it (flag set) or this form type declares the assembly's entry point.
        ' Any failure of the reflection check is swallowed by the empty Catch.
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
	Private Shared m_vb6FormDefInstance As frmSphonedir2
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmSphonedir2
		Get
			' A new form is built when none is held or the held one is disposed. Setting the flag
			' around New makes the constructor store itself as the default. Assigning Nothing
			' through the setter makes the next Get create a fresh form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSphonedir2
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSphonedir2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

    Private Sub frmSphonedir2_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub

    Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
        Dim fileCount As Object
        Dim filenames As Object
        Dim attribs As Object
        Dim i As Integer

        Try
            Me.Cursor = Cursors.WaitCursor
            'set cursor
            lstFiles.Items.Clear()

            ' A True result means the three Object variables hold the listing and are read
            ' afterwards. On False, two message lines take the place of a listing. An exception
            ' shows a message box instead, and the cursor is restored after the Try either way.
            If TalleraCETPx1.GetFileList("*.*", filenames, attribs, fileCount) Then
                'For loop to get plain file names into the list
                For i = 0 To fileCount - 1
                    ' Only entries whose attribute value is 0 are listed. When fileCount is 0 the
                    ' list stays empty.
                    If attribs(i) = 0 Then
                        lstFiles.Items.Add(filenames(i), 0)
                    End If
                Next

            Else
                lstFiles.Items.Add("Unable to Get File List.")
                lstFiles.Items.Add("Make sure device is properly connected.")
            End If
        Catch My_Exception As Exception

            MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")

        End Try

        Me.Cursor = Cursors.Default 'set cursor back to default


    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Closing raises the Closing event, whose handler re-enables frmDirectories.
        Me.Close()
    End Sub

    Private Sub frmSphonedir2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        cmdUp.Enabled = False
        ' Arguments come in triples of text, width and alignment, so this builds one column, "Sync
        ' Data", 510 wide.
        ListViewMakeColumnHeaders(lstFiles, "Sync Data", 510, HorizontalAlignment.Left)

    End Sub

    Private Sub lstFiles_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick

        Dim fileCount As Object
        Dim filenames As Object
        Dim attribs As Object
        Dim i As Integer
        Dim selectedPath As String
        Dim CURRENT_FILESPEC As String
        Dim savedpath As Object

        Me.Cursor = Cursors.WaitCursor
        cmdUp.Enabled = True

        ' Doubled backslashes collapse to one, so "\\Storage" becomes "\Storage". The item text is
        ' taken as the full path to open.
        selectedPath = Replace(lstFiles.FocusedItem.Text, "\\", "\")
        txtSphonePath.Text = Replace(selectedPath, "\\", "\")

        frmDirectories.DefInstance.txtSPVpath1.Text = txtSphonePath.Text


        CURRENT_FILESPEC = Replace(txtSphonePath.Text, "\\", "\")

        lstFiles.Items.Clear()


        ' "\*.*" is appended, so "\Storage" is listed as "\Storage\*.*".
        If TalleraCETPx1.GetFileList(CURRENT_FILESPEC & "\*.*", filenames, attribs, fileCount) Then
            'For loop to get plain file names into the list
            For i = 0 To fileCount - 1
                If attribs(i) = 0 Then
                    lstFiles.Items.Add(filenames(i), 0)
                End If
            Next

        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If


        ' File number 1 is closed first so that the FileOpen calls below can reuse the number.
        FileClose(1)
        frmDirectories.DefInstance.txtSPVpath1.Text = txtSphonePath.Text

        ' WriteLine stores the path in quotes, and Input reads it back without them. The round
        ' trip leaves SPDir1.txt holding the path and copies the value read back into txtSPVpath1.
        FileOpen(1, VB6.GetPath() & "\SPDir1.txt", OpenMode.Output)
        WriteLine(1, frmDirectories.DefInstance.txtSPVpath1.Text)
        FileClose(1)

        FileOpen(1, VB6.GetPath() & "\SPDir1.txt", OpenMode.Input)
        Input(1, savedpath)
        FileClose(1)

        frmDirectories.DefInstance.txtSPVpath1.Text = savedpath
        Me.Cursor = Cursors.Default 'set cursor back to default

    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click

        'DO ACTUAL UP TO PARENT DIRECTORY COMMAND
        Dim fileCount As Object
        Dim filenames As Object
        Dim attribs As Object
        Dim i As Integer
        Dim CURRENT_FILESPEC As String
        Dim parentPath As String
        Dim lastSlash As Object
        Dim parentLength As Object
        Dim currentPath As String

        Me.Cursor = Cursors.WaitCursor

        currentPath = txtSphonePath.Text


        ' InStrRev returns 0 when the path has no backslash.
        lastSlash = InStrRev(currentPath, "\")

        ' Keeps everything up to and including the last backslash. For "\Storage\Docs", lastSlash is
        ' 9, parentPath is "\Storage\" and the listing spec is "\Storage\*.*". With no backslash,
        ' parentPath is "" and the spec is "*.*".
        parentPath = Microsoft.VisualBasic.Left(currentPath, lastSlash)
        txtSphonePath.Text = (parentPath)
        frmDirectories.DefInstance.txtSPVpath1.Text = txtSphonePath.Text

        lstFiles.Items.Clear()

        CURRENT_FILESPEC = Replace(parentPath, "\\", "\")


        If TalleraCETPx1.GetFileList(CURRENT_FILESPEC & "*.*", filenames, attribs, fileCount) Then
            'For loop to get plain file names into the list
            For i = 0 To fileCount - 1
                If attribs(i) = 0 Then
                    lstFiles.Items.Add(filenames(i), 0)
                End If

            Next

        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If

        ' At the root "\" or at an empty path there is no parent left, so Up is disabled.
        If txtSphonePath.Text = "\" Then
            cmdUp.Enabled = False
        ElseIf txtSphonePath.Text = "" Then
            cmdUp.Enabled = False
        Else
            cmdUp.Enabled = True

            ' The trailing backslash is dropped from the shown path. From "\Storage\Docs",
            ' parentPath is "\Storage\" (length 9), so "\Storage" is shown. Without this trim, the
            ' next InStrRev would find the trailing slash and Up would stay in the same folder.
            ' The next click then gives "\" and disables Up.
            parentLength = Len(parentPath) - 1

            txtSphonePath.Text = Microsoft.VisualBasic.Left(parentPath, parentLength)
            frmDirectories.DefInstance.txtSPVpath1.Text = Microsoft.VisualBasic.Left(parentPath, parentLength)
        End If


        Me.Cursor = Cursors.Default 'set cursor back to default


    End Sub

    ''' <summary>
    ''' Existing columns are removed first. header_info is then read three items at a time from its
    ''' lower bound, each triple adding one column.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
        lvw.Columns.Clear()
        Dim i As Integer
        For i = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 3
            lvw.Columns.Add(DirectCast(header_info(i), String), DirectCast(header_info(i + 1), Integer), DirectCast(header_info(i + 2), System.Windows.Forms.HorizontalAlignment))
        Next i
    End Sub

    Private Sub frmSphonedir2_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Re-enables the directories window on every close.
        frmDirectories.DefInstance.Enabled = True
    End Sub

    Private Sub txtSphonePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSphonePath.TextChanged

        Dim frmParent As GaldaRo.frmDirectories
        ' Each text change, including those made by the other handlers here, is copied to the
        ' owning frmDirectories form.
        frmParent = CType(Me.Owner, frmDirectories)
        frmParent.txtSPVpath1.Text = txtSphonePath.Text

    End Sub


End Class

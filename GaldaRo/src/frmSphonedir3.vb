' Lets the user browse folders on a connected device and pick one as a sync path. Listings come
' from TalleraCETPx1.GetFileList, which fills a name array, a parallel info array and a count.
' Each handler clears lstFiles and adds only the names whose info value is 0. Double-clicking an
' entry descends into it and Up moves to the parent. Both copy the current path from txtSphonePath
' into frmDirectories' txtSPVpath2, and double-click also saves it to SPDir2.txt.
Imports SymeNo
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmSphonedir3
  Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared default instance handed out by DefInstance; the constructor stores itself here in the
    ''' two cases it handles.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmSphonedir3
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        ' Only the first instance can become the default. That happens when DefInstance's getter
        ' is constructing (the flag is set), or when this form's type declares the program's entry
        ' point. Any error raised by that entry-point check is swallowed.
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

    Public Shared Property DefInstance() As frmSphonedir3
        Get
            ' A disposed form is replaced as well, so callers get a fresh instance after the form
            ' has been closed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag tells the constructor to register itself, so the assignment on the next
                ' line stores the same object.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSphonedir3()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmSphonedir3)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub frmSphonedir3_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
    Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
        Dim filecount As Object
        Dim I As Integer
        Dim FILELIST As Object

        Dim FILEINFO As Object

        Try

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            lstFiles.Items.Clear()

            ' Lists the device root with the pattern *.*. The call fills FILELIST, FILEINFO and
            ' filecount, which are read as indexes 0 to filecount - 1.
            If TalleraCETPx1.GetFileList("*.*", FILELIST, FILEINFO, filecount) Then
                For I = 0 To filecount - 1
                    ' Only entries whose FILEINFO value is 0 are shown.
                    If FILEINFO(I) = 0 Then

                        lstFiles.Items.Add(FILELIST(I), 0)

                    End If
                Next
            Else

                lstFiles.Items.Add("Unable to Get File List.")
                lstFiles.Items.Add("Make sure device is properly connected.")
            End If

        Catch ex As Exception
            MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")

        End Try

        ' Runs after the Try, so the cursor is restored whether the listing succeeded or raised.
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click

        Me.Close()

    End Sub
    Private Sub frmSphonedir3_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ListViewMakeColumnHeaders(lstFiles, "Sync Data", 510, System.Windows.Forms.HorizontalAlignment.Left)
        ' Up stays off until the user has entered a folder by double-click.
        cmdUp.Enabled = False

    End Sub

    ''' <summary>
    ''' header_info must hold a multiple of three values (name, width, alignment), or i + 1 or i + 2
    ''' runs past the array and throws. The Load call passes one group, which yields one column of
    ''' width 510.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As _
        System.Windows.Forms.ListView, ByVal ParamArray header_info() As _
        Object)

        lvw.Columns.Clear()

        ' Each group of three values indicates a column.
        ' Each value indicates a column's name, width,
        ' and alignment.

        Dim i As Integer
        For i = header_info.GetLowerBound(0) To _
            header_info.GetUpperBound(0) Step 3

            lvw.Columns.Add(DirectCast(header_info(i), String), _
                DirectCast(header_info(i + 1), Integer), _
                DirectCast(header_info(i + 2), _
                System.Windows.Forms.HorizontalAlignment))
        Next
    End Sub
    Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick
        Dim filecount As Object
        Dim I As Integer
        Dim folderPath As String
        Dim FILELIST As Object
        Dim FILEINFO As Object
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdUp.Enabled = True
        Dim dirViewString As String

        ' The focused entry's text is taken as the full folder path, with doubled backslashes
        ' collapsed to single ones.
        dirViewString = Replace(lstFiles.FocusedItem.Text, "\\", "\")

        ' Setting Text raises TextChanged, which also copies the path into the Owner form's
        ' txtSPVpath2.
        txtSphonePath.Text = Replace(dirViewString, "\\", "\")
        frmDirectories.DefInstance.txtSPVpath2.Text = txtSphonePath.Text

        folderPath = Replace(txtSphonePath.Text, "\\", "\")

        lstFiles.Items.Clear()

        ' For "\My Documents" the pattern becomes "\My Documents\*.*".
        If TalleraCETPx1.GetFileList((folderPath & "\*.*"), FILELIST, FILEINFO, filecount) Then
            For I = 0 To filecount - 1
                If FILEINFO(I) = 0 Then

                    lstFiles.Items.Add(FILELIST(I), 0)

                End If
            Next
        Else

            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If

        'Write Device Path to File

        FileClose(1)

        frmDirectories.DefInstance.txtSPVpath2.Text = txtSphonePath.Text

        ' File number 1 is closed just before so this open can reuse it. WriteLine quotes the
        ' string and Input strips the quotes on reading, so the value read back is the path
        ' itself, and it then replaces txtSPVpath2.
        FileOpen(1, VB6.GetPath() & "\SPDir2.txt", OpenMode.Output)
        WriteLine(1, (frmDirectories.DefInstance.txtSPVpath2.Text))
        FileClose(1)

        Dim spvpath As Object
        FileOpen(1, VB6.GetPath() & "\SPDir2.txt", OpenMode.Input)
        Input(1, spvpath)
        FileClose(1)

        frmDirectories.DefInstance.txtSPVpath2.Text = spvpath

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim filecount As Object
        Dim I As Integer
        Dim lastSlash As Object
        Dim parentLength As Object
        Dim NewDir As String
        Dim FILEINFO As Object
        Dim SphonePath As String
        Dim FILELIST As Object
        Dim FILESPECs As String

        SphonePath = txtSphonePath.Text

        ' lastSlash is the position of the last backslash, or 0 if there is none. For "\My
        ' Documents\Sync", lastSlash = 14 and NewDir = "\My Documents\".
        lastSlash = InStrRev(SphonePath, "\")
        NewDir = Strings.Left(SphonePath, lastSlash)

        txtSphonePath.Text = NewDir

        frmDirectories.DefInstance.txtSPVpath2.Text = txtSphonePath.Text

        lstFiles.Items.Clear()

        ' NewDir keeps its trailing backslash, so *.* is appended directly.
        FILESPECs = Replace(NewDir, "\\", "\")

        If TalleraCETPx1.GetFileList((FILESPECs & "*.*"), FILELIST, FILEINFO, filecount) Then
            For I = 0 To filecount - 1
                If FILEINFO(I) = 0 Then

                    lstFiles.Items.Add(FILELIST(I), 0)

                End If
            Next
        Else

            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If

        ' Up is turned off at the root "\" or when no backslash was found and NewDir is empty.
        If txtSphonePath.Text = "\" Then

            cmdUp.Enabled = False

        ElseIf txtSphonePath.Text = "" Then

            cmdUp.Enabled = False

        Else

            cmdUp.Enabled = True

            ' Otherwise the trailing backslash is dropped for display: "\My Documents\" (length
            ' 14) keeps 13 characters and becomes "\My Documents".
            parentLength = Len(NewDir) - 1

            txtSphonePath.Text = Strings.Left(NewDir, parentLength)
            frmDirectories.DefInstance.txtSPVpath2.Text = Strings.Left(NewDir, parentLength)

        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
    Private Sub frmSphonedir3_Closing(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' frmDirectories is re-enabled on every close, whether by Save And Close or the close box.
        frmDirectories.DefInstance.Enabled = True
    End Sub

    Private Sub txtSphonePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSphonePath.TextChanged

        Dim frmdire As frmDirectories
        ' Owner is assigned to a frmDirectories variable, so this handler expects the form to be
        ' shown with a frmDirectories owner.
        frmdire = Owner
        frmdire.txtSPVpath2.Text = Me.txtSphonePath.Text

    End Sub
End Class

' Lets the user browse folders on a connected device through the TalleraCETPx1 control and hands
' the chosen path back to download forms. Browsing starts from a root listing. Double-clicking an
' item descends into it, and Up climbs one level. Each step refills lstFiles with only the entries
' whose type code is 0. The current path lives in txtSphonePath, and its TextChanged handler
' copies every change to the owner form's txtBrowseDevice.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Public Class frmSphoneDir8
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A separate frmDloadFilesFromWeb instance created with this form; the Up and Closing handlers
    ''' write the current path into it.
    ''' </summary>
    Dim WebDload As New frmDloadFilesFromWeb

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmSphoneDir8
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form when none exists or the last one was disposed, so the getter never
    ''' returns a disposed instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmSphoneDir8
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSphoneDir8()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmSphoneDir8)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

	''' <summary>
	''' Arguments come in triples of caption, width and alignment, one column per triple. The Load
	''' handler passes one triple, giving a single 510-wide "Sync Data" column.
	''' </summary>
	Private Sub ListViewMakeColumnHeaders(ByVal lvw As ListView, ByVal ParamArray header_info() As Object)
		Dim i As Integer

		lvw.Columns.Clear()
		For i = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 3
			lvw.Columns.Add(CStr(header_info(i)), CInt(header_info(i + 1)), CType(header_info(i + 2), HorizontalAlignment))
		Next i
	End Sub

	Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
		Dim i As Integer
		Dim fileList, fileCount, typeList As Object
		
		Try
			' The cursor is reset after the Try block, so it returns to default even when the
			' catch shows its message.
			Me.Cursor = Cursors.WaitCursor
			lstFiles.Items.Clear()
			' When GetFileList returns False, two message lines take the place of the listing.
			If TalleraCETPx1.GetFileList("*.*", fileList, typeList, fileCount) Then
				For i = 0 To fileCount - 1
					If typeList(i) = 0 Then
						lstFiles.Items.Add(CStr(fileList(i)), 0) ' the index will be automatically assigned when sorting
                    End If
				Next i
			Else
				lstFiles.Items.Add("Unable to Get File List.")
				lstFiles.Items.Add("Make sure device is properly connected.")
			End If
		Catch ex As Exception
			MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")
		End Try
		Me.Cursor = Cursors.Default
	End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' Referring to the class name targets the default instance of frmDloadFilesFromWeb, not
        ' WebDload.
        frmDloadFilesFromWeb.TextB1.Text = txtSphonePath.Text

        Me.Close()
    End Sub

	Private Sub frmSphonedir8_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		cmdUp.Enabled = False
		ListViewMakeColumnHeaders(lstFiles, "Sync Data", 510, HorizontalAlignment.Left)
    End Sub

    Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick
        Dim selectedPath, folderPath As String
        Dim fileList, fileCount As Object
        Dim i As Integer
        Dim typeList As Object
        Me.Cursor = Cursors.WaitCursor
        cmdUp.Enabled = True
        ' The focused item's text becomes the new folder path, with doubled backslashes collapsed.
        selectedPath = Replace(lstFiles.FocusedItem.Text, "\\", "\")


        txtSphonePath.Text = Replace(selectedPath, "\\", "\")

        Dim webForm As New frmDLoadFromWeb
        webForm.txtBrowseDevice.Text = txtSphonePath.Text


        folderPath = Replace(txtSphonePath.Text, "\\", "\")
        lstFiles.Items.Clear()
        If TalleraCETPx1.GetFileList(folderPath & "\*.*", fileList, typeList, fileCount) Then


            For i = 0 To fileCount - 1
                If typeList(i) = 0 Then
                    lstFiles.Items.Add(CStr(fileList(i)), 0) ' the index will be automatically assigned when sorting
                End If
            Next i
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        ' Closes file number 1 if it is still open, since the same number is reused for the write
        ' and read below.
        FileClose(1)

        Dim savedPath As String


        webForm.txtBrowseDevice.Text = txtSphonePath.Text


        ' OpenMode.Output truncates WWWINDDevicePath.txt, so it only ever holds the last opened path.
        ' WriteLine quotes the string and Input strips the quotes when reading it back.
        FileOpen(1, Compatibility.VB6.Support.GetPath + "\WWWINDDevicePath.txt", OpenMode.Output)

        WriteLine(1, webForm.txtBrowseDevice.Text)

        FileClose(1)

        FileOpen(1, Compatibility.VB6.Support.GetPath + "\WWWINDDevicePath.txt", OpenMode.Input)
        Input(1, savedPath)
        FileClose(1)


        ' savedPath holds the text just written, so the box ends with the same path after the
        ' round trip through the file.
        webForm.txtBrowseDevice.Text = savedPath

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Me.Cursor = Cursors.WaitCursor
        Dim parentPath, folderPath, currentPath As String
        Dim fileList, fileCount As Object
        Dim i, lastSlash As Integer
        Dim typeList As Object
        currentPath = txtSphonePath.Text

        ' Worked example: "\Storage\Data" gives lastSlash = 9, so parentPath is "\Storage\" with its
        ' trailing backslash kept. With no backslash lastSlash is 0 and the result is "".
        lastSlash = InStrRev(currentPath, "\")
        parentPath = Microsoft.VisualBasic.Left(currentPath, lastSlash)

        ' Assigning the text fires txtSphonePath_TextChanged, which copies this parent path,
        ' trailing backslash included, to the owner form.
        txtSphonePath.Text = parentPath

        WebDload.Text = txtSphonePath.Text

        lstFiles.Items.Clear()
        
        folderPath = Replace(parentPath, "\\", "\")
        ' parentPath already ends in "\", so only "*.*" is appended here. The double-click
        ' handler appends "\*.*" instead.
        If TalleraCETPx1.GetFileList(folderPath & "*.*", fileList, typeList, fileCount) Then
            For i = 0 To fileCount - 1
                If typeList(i) = 0 Then
                    lstFiles.Items.Add(CStr(fileList(i)), 0) ' the index will be automatically assigned when sorting
                End If
            Next i
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If


        ' At the root ("\") or with an empty path, Up is disabled and the text is left as is.
        If txtSphonePath.Text = "\" Then

            cmdUp.Enabled = False
        ElseIf txtSphonePath.Text = "" Then

            cmdUp.Enabled = False
        Else

            cmdUp.Enabled = True
            Dim parentLength As Object
            ' Drops the trailing backslash: "\Storage\" has length 9, so its first 8 characters,
            ' "\Storage", become the shown path and WebDload's path. This fires TextChanged a
            ' second time.
            parentLength = Len(parentPath) - 1
            txtSphonePath.Text = Microsoft.VisualBasic.Left(parentPath, parentLength)


            WebDload.txtBrowseDevice.Text = Microsoft.VisualBasic.Left(parentPath, parentLength)

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub frmsphonedir8_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Re-enables WebDload and hands it the final path whenever this form closes, whatever
        ' closed it.
        WebDload.Enabled = True
        WebDload.txtBrowseDevice.Text = txtSphonePath.Text
    End Sub

    Private Sub txtSphonePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSphonePath.TextChanged
        ' The owner must be a frmDloadFilesFromWeb, or DirectCast throws. Every change to the
        ' path, including changes made by code, is mirrored into its txtBrowseDevice.
        Dim dload As frmDloadFilesFromWeb = DirectCast(Me.Owner, frmDloadFilesFromWeb)
        dload.txtBrowseDevice.Text = txtSphonePath.Text
    End Sub
End Class

Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmSphonedir4
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmSphonedir4
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmSphonedir4
        Get
            ' Builds a fresh form on first use or after the last one was disposed. The flag tells
            ' the constructor to record itself as the default instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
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

    Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
        lvw.Columns.Clear()
        Dim i As Integer
        ' Arguments are read in triples of text, width and alignment. A count that is not a
        ' multiple of three throws on header_info(i + 1).
        For i = header_info.GetLowerBound(0) To header_info.GetUpperBound(0) Step 3
            lvw.Columns.Add(CStr(header_info(i)), CInt(header_info(i + 1)), _
                CType(header_info(i + 2), System.Windows.Forms.HorizontalAlignment))
        Next i
    End Sub
    Private Sub frmSphonedir4_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
    End Sub
    Private Sub cmdBrowseSphone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowseSphone.Click
        Dim var As Object
        Dim nFile, file As String
        Dim FL, Att As Object
        Dim x As Integer
        Dim ss As String
        Try
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            nFile = Replace(lstFiles.Text, "\\", "\")
            file = "*.*"
            ss = VB.Replace(file, "\\", "\")
            lstFiles.Items.Clear()
            ' The extra parentheses pass a copy of the pattern. FL, Att and var come back filled,
            ' and var holds the entry count. Only entries whose attribute is 0 are listed.
            If TalleraCETPx1.GetFileList((file), FL, Att, var) Then
                For x = 0 To var - 1
                    If Att(x) = 0 Then
                        lstFiles.Items.Add(FL(x), 0)
                    End If
                Next x
            Else
                lstFiles.Items.Add("Unable to Get File List.")
                lstFiles.Items.Add("Make sure device is properly connected.")
            End If
        Catch ex As Exception
            MsgBox("Please Ensure Your Smartphone Device Is Connected To Your PC")
        End Try
        ' This sits outside the Try so the cursor is restored even after the connection error is
        ' caught.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub frmSphonedir4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ListViewMakeColumnHeaders(lstFiles, "Sync Data", 510, HorizontalAlignment.Left)
        ' Stays disabled until a folder has been opened, because there is no path to go up from
        ' yet.
        cmdUp.Enabled = False
    End Sub
    Private Sub lstFiles_doubleclick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFiles.DoubleClick
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdUp.Enabled = True
        Dim var As Object
        Dim FL As Object
        Dim x As Integer
        Dim nFile As String
        Dim zFile As String
        Dim zAtt As Object
        nFile = Replace(lstFiles.FocusedItem.Text, "\\", "\")
        txtSphonePath.Text = Replace(nFile, "\\", "\")
        frmDirectories.DefInstance.txtSPVpath3.Text = txtSphonePath.Text
        zFile = Replace(txtSphonePath.Text, "\\", "\")
        lstFiles.Items.Clear()
        If TalleraCETPx1.GetFileList((zFile & "\*.*"), FL, zAtt, var) Then
            For x = 0 To var - 1
                If zAtt(x) = 0 Then
                    lstFiles.Items.Add(FL(x), 0)
                End If
            Next x
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        ' Frees file number 1 in case it is still open, so the FileOpen below can use it.
        FileClose(1)
        var = txtSphonePath.Text
        frmDirectories.DefInstance.txtSPVpath3.Text = var
        ' WriteLine stores the path as a quoted string and Input strips the quotes, so the text
        ' read back matches what was written.
        FileOpen(1, VB6.GetPath & "\SPDir3.txt", OpenMode.Output)
        WriteLine(1, frmDirectories.DefInstance.txtSPVpath3.Text)
        FileClose(1)
        FileOpen(1, VB6.GetPath & "\SPDir3.txt", OpenMode.Input)
        Input(1, var)
        FileClose(1)
        frmDirectories.DefInstance.txtSPVpath3.Text = var
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim var, n, str1, str2 As Object
        Dim ope, leo, tro As Object
        Dim FL As Object
        Dim x As Integer
        Dim zFile As String
        Dim st As String
        str2 = txtSphonePath.Text
        ' For example, "\Storage\Data" gives 9, and Left keeps "\Storage\". The trailing backslash
        ' lets "*.*" be appended directly. With no backslash the result is "" and Up is disabled.
        ope = InStrRev(str2, "\")
        st = VB.Left(str2, ope)
        txtSphonePath.Text = st
        frmDirectories.DefInstance.txtSPVpath3.Text = txtSphonePath.Text
        lstFiles.Items.Clear()
        zFile = st
        zFile = Replace(st, "\\", "\")
        If TalleraCETPx1.GetFileList((zFile & "*.*"), FL, var, n) Then
            For x = 0 To n - 1
                If var(x) = 0 Then
                    lstFiles.Items.Add(FL(x), 0)
                End If
            Next x
        Else
            lstFiles.Items.Add("Unable to Get File List.")
            lstFiles.Items.Add("Make sure device is properly connected.")
        End If
        ' The text still equals st here, so a root of "\" or an empty path ends navigation.
        If txtSphonePath.Text = "\" Then
            cmdUp.Enabled = False
        ElseIf txtSphonePath.Text = "" Then
            cmdUp.Enabled = False
        Else
            cmdUp.Enabled = True
            tro = st
            leo = Len(tro)
            str1 = leo - 1
            ' Drops the trailing backslash, so "\Storage\" becomes "\Storage" and matches the form
            ' used when opening a folder.
            str2 = VB.Left(st, str1)
            txtSphonePath.Text = str2
            frmDirectories.DefInstance.txtSPVpath3.Text = VB.Left(st, str1)
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub frmSphonedir4_Closing(ByVal eventSender As Object, ByVal eventArgs As CancelEventArgs) Handles MyBase.Closing
        ' Cancel is passed through unchanged. The only effect is to re-enable the settings form on
        ' every close.
        Dim Cancel As Short = IIf(eventArgs.Cancel, 1, 0)
        frmDirectories.DefInstance.Enabled = True
        eventArgs.Cancel = Cancel <> 0
    End Sub

    Private Sub txtSphonePath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSphonePath.TextChanged
        ' Owner must be a frmDirectories. This also runs whenever the path is set in code above.
        Dim f As frmDirectories = Owner
        f.txtSPVpath3.Text = txtSphonePath.Text
    End Sub


End Class

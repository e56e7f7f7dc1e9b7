' Keeps a list of web URLs plus a PC folder and a device folder, persisting them in three text
' files beside the executable. On load it disables the owner's Sync control, reads the first line
' of each path file, substitutes prompts for empty paths, and fills the list from the URL file,
' skipping blank lines. On closing it empties the URL file, appends each list entry in order,
' rewrites both paths and re-enables Sync. The owner must be a Form1, since Load and Closing
' assign Me.Owner to one.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class frmDloadFilesFromWeb
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set to the device-path box just before the device browser opens, exposing that box through
    ''' the class rather than an instance.
    ''' </summary>
    Public Shared TextB1 As TextBox

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Always empties the URL list file under StartupPath by opening it with append off and writing
    ''' nothing.
    ''' </summary>
    Public Function ClearFile(ByVal FileName As String) As Object
        System.Windows.Forms.Application.DoEvents()
        Dim FilePath As String = System.Windows.Forms.Application.StartupPath & "\WWWINDFiles.txt"
        Dim objWriter As New System.IO.StreamWriter(FilePath, False)
        objWriter.Write("")
        objWriter.Close()
        Application.DoEvents()
    End Function
    ''' <summary>
    ''' Splits only on CRLF, so a trailing newline yields a final empty element, for example
    ''' "a\r\nb\r\n" gives {"a","b",""}, which Load filters out.
    ''' </summary>
    Public Function FileToArray(ByVal filePath As String) As String()
        System.Windows.Forms.Application.DoEvents()
        Using sr As StreamReader = New StreamReader(filePath)
            Return Regex.Split(sr.ReadToEnd(), "\r\n")
        End Using
    End Function
    ''' <summary>
    ''' Returns True once written and False on any exception; each write adds a CRLF, so with Append
    ''' off the file holds one line that Load's ReadLine reads back.
    ''' </summary>
    Public Function SaveTextFile(ByVal FilePath As String, ByVal FileContent As String, Optional ByVal Append As Boolean = False) As Boolean
        Dim objWriter As System.IO.StreamWriter
        Try
            objWriter = New System.IO.StreamWriter(FilePath, Append)
            objWriter.Write(FileContent & vbCrLf)
            Return True
        Catch ex As Exception
            Return False
        Finally
            If Not objWriter Is Nothing Then
                objWriter.Close()
            End If
        End Try
    End Function
    Private Sub WriteStringToFile(ByVal strFilePath As String, ByVal strText As String)
        Dim objWriter As System.IO.StreamWriter
        objWriter = System.IO.File.AppendText(strFilePath)
        objWriter.Write(strText & vbCrLf)
        objWriter.Close()
    End Sub
    Private Sub btnDownloadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadFile.Click


    End Sub

    Private Sub btnSaveURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveURL.Click

        ' Skips the untouched prefix template and empty input, comparing case-insensitively, then
        ' resets the box to the prefix for the next entry.
        If UrlTextBox.Text.ToLower <> "http://www." And UrlTextBox.Text.ToLower <> "" Then
            ListBox1.Items.Add(UrlTextBox.Text)
            UrlTextBox.Text = "http://www."
        End If


    End Sub

    Private Sub btnBrowseForDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseForDir.Click

        Dim dr As DialogResult = FolderBrowserDialog1.ShowDialog()
        If dr = DialogResult.OK Then
            txtLocationOnHD.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub btnBrowseDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDevice.Click

        TextB1 = Me.txtBrowseDevice
        Dim objfrmSphoneDir8 As New frmSphoneDir8
        objfrmSphoneDir8.Owner = Me
        objfrmSphoneDir8.ShowDialog()

    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        ' An index of -1 means nothing is selected, so RemoveAt is only reached with a valid
        ' index.
        If ListBox1.SelectedIndex <> -1 Then
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        End If

    End Sub

    Private Sub frmDloadFilesFromWeb_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Emptying first and then appending every item makes the file mirror the list; appending
        ' alone would duplicate entries on each close.
        ClearFile(System.Windows.Forms.Application.StartupPath & "\WWWINDFiles.txt")
        Dim x As Integer
        For x = 0 To ListBox1.Items.Count - 1
            SaveTextFile(System.Windows.Forms.Application.StartupPath & "\WWWINDFiles.txt", ListBox1.Items.Item(x), True)
        Next x
        ' These run on every close, so if no folder was picked the prompt text is saved and shown
        ' again on the next load.
        SaveTextFile(System.Windows.Forms.Application.StartupPath & "\WWWINDDevicePath.txt", txtBrowseDevice.Text)
        SaveTextFile(System.Windows.Forms.Application.StartupPath & "\WWWINDPCPath.txt", txtLocationOnHD.Text)
        Dim objJalratixDataForm As Form1
        objJalratixDataForm = Me.Owner
        ' Restores the Sync control that Load disabled for as long as this form is open.
        objJalratixDataForm.Sync.Enabled = True
    End Sub

    Private Sub frmDloadFilesFromWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objJalratixDataForm As Form1
        objJalratixDataForm = Me.Owner
        objJalratixDataForm.Sync.Enabled = False
        UrlTextBox.Text = "http://www."
        btnRemove.Enabled = False

        Dim sr As New StreamReader(System.Windows.Forms.Application.StartupPath & "\WWWINDPCPath.txt")
        txtLocationOnHD.Text = sr.ReadLine()
        sr.Close()

        Dim sr1 As New StreamReader(System.Windows.Forms.Application.StartupPath & "\WWWINDDevicePath.txt")
        txtBrowseDevice.Text = sr1.ReadLine()
        sr1.Close()


        ' An empty path file makes ReadLine return Nothing, which VB treats as equal to "", so the
        ' prompt appears.
        If txtLocationOnHD.Text = "" Then txtLocationOnHD.Text = "Please Click On The Browse Button To Select A Directory On The PC"
        If txtBrowseDevice.Text = "" Then txtBrowseDevice.Text = "Please Click On The Browse Button To Select A Directory On The Device"

        Dim FileLines() As String = FileToArray(System.Windows.Forms.Application.StartupPath & "\WWWINDFiles.txt")
        For Each Line As String In FileLines
            If Line <> "" Then
                ListBox1.Items.Add(Line)
            End If
        Next

    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click

        ' Close raises the Closing handler, which writes these same paths again along with the URL
        ' list.
        SaveTextFile(System.Windows.Forms.Application.StartupPath & "\WWWINDDevicePath.txt", txtBrowseDevice.Text)
        SaveTextFile(System.Windows.Forms.Application.StartupPath & "\WWWINDPCPath.txt", txtLocationOnHD.Text)
        Me.Close()

    End Sub

    Private Sub ListBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.GotFocus

        ' Once enabled it stays enabled; btnRemove_Click itself checks that an item is selected.
        btnRemove.Enabled = True

    End Sub
End Class

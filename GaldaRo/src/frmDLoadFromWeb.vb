Option Strict Off
Option Explicit On
Imports System.Text
Imports System.Text.RegularExpressions


Public Class frmDLoadFromWeb
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared so code outside this instance can reach the device-path text box;
    ''' btnBrowseDevice_Click points it at txtBrowseDevice just before showing frmSphoneDir7.
    ''' </summary>
    Public Shared TBox1 As TextBox
    Dim SphoneDir7 As frmSphoneDir7
    ''' <summary>
    ''' Address of the list entry whose saved page is being parsed; WP_MatchFound puts it and a
    ''' slash in front of each relative link.
    ''' </summary>
    Dim MyFileName As String
    ''' <summary>
    ''' Set once per list entry in btnSaveUrls_Click, so when that method's parsing pass runs it
    ''' holds the last non-empty entry.
    ''' </summary>
    Public Shared BaseUrl As String
    Dim _mht As New MhtBuilder
    ''' <summary>
    ''' Full path of the .htm file most recently built by AutoGenerateFilename; the target of every
    ''' SaveUrl call and of ViewCompleteButton.
    ''' </summary>
    Dim SafeFileName As String
    ''' <summary>
    ''' WithEvents lets WP_MatchFound receive the parser's MatchFound event.
    ''' </summary>
    Private WithEvents WP As New WebParser

    Private Shared m_vb6FormDefInstance As frmDLoadFromWeb
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns one shared form, creating a new one when none exists or the previous one was
    ''' disposed, so the form can be shown again after closing; m_InitializingDefInstance is True
    ''' only while that constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As frmDLoadFromWeb
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmDLoadFromWeb
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmDLoadFromWeb)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Function PassValue(ByVal MyTextToPass As String)
        Me.txtBrowseDevice.Text = MyTextToPass
    End Function

    ' must add html tag after file -> doesn't work without it
    Private Sub BuildFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        _mht.SourceUrl = Me.UrlTextBox.Text
        Cursor.Current = Cursors.WaitCursor
        ' Saves to whatever SafeFileName was generated last; the name is not rebuilt from
        ' UrlTextBox here.
        _mht.SaveUrl(SafeFileName)
        Cursor.Current = Cursors.Default
        Me.ViewCompleteButton.Enabled = True
    End Sub

    Private Function MakeSafeFilename(ByVal strAny As String) As String
        strAny = Regex.Replace(strAny, "^http://", "", RegexOptions.IgnoreCase)
        strAny = Regex.Replace(strAny, "/$", "")
        Return Regex.Replace(strAny, "[\/\\\:\*\?\""\<\>\|]", "_")
    End Function

    Private Sub AutoGenerateFilename(ByVal URLtoParse As String)
        ' The safe name is appended to the application base directory string as is, with no
        ' separator added, and ".htm" follows.
        Dim tempName As String = Convert.ToString(AppDomain.CurrentDomain.GetData("APPBASE")) & MakeSafeFilename(URLtoParse)
        SafeFileName = tempName & ".htm"
    End Sub

    Public Function ClearFile()
        Application.DoEvents()
        Dim FilePath As String = Application.StartupPath & "\WWW.txt"

        ' Create an instance of StreamWriter to overwrite the text in the file .
        Dim sw As New System.IO.StreamWriter(FilePath, False)
        sw.Write("")
        sw.Close()
        Application.DoEvents()

    End Function

    Private Sub frmDLoadFromWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'read in last path
        Dim FilePath As String = Application.StartupPath & "\WWWPCPath.txt"
        ' Each of the three files must exist, since opening a missing file throws and the rest of
        ' the load does not run.
        Dim sr As New System.IO.StreamReader(FilePath)
        Dim textLine As String = sr.ReadLine()
        Me.txtLocationOnHD.Text = textLine
        sr.Close()

        'read in last device path
        Dim FilePath2 As String = Application.StartupPath & "\WWWDevicePath.txt"
        Dim sr2 As New System.IO.StreamReader(FilePath2)
        Dim textLine2 As String = sr2.ReadLine()
        Me.txtBrowseDevice.Text = textLine2
        sr2.Close()

        'Method for reading text files
        Dim path As String = Application.StartupPath & "\WWW.txt"
        ' Every entry was written with a trailing CRLF, so the split ends in an empty element; the
        ' empty check drops it and any blank lines.
        Dim readText() As String = FileToArray(path)
        Dim line As String
        For Each line In readText
            If Not line = "" Then
                ListBox1.Items.Add(line)
            End If
        Next line

    End Sub

    Private Sub ViewUrlButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start(Me.UrlTextBox.Text)
    End Sub

    'method to read in file , sample call >  FileToArray(Application.StartupPath & "\abc.txt")
    Public Function FileToArray(ByVal filePath As String) As String()
        ' Splits only on CRLF, so a file with bare LF endings comes back as one element; if the
        ' constructor throws, sr stays Nothing, Finally skips Close and the exception reaches the
        ' caller.
        Dim sr As System.IO.StreamReader
        Try
            sr = New System.IO.StreamReader(filePath)
            FileToArray = System.Text.RegularExpressions.Regex.Split(sr.ReadToEnd(), "\r\n")
        Finally
            If (Not sr Is Nothing) Then
                sr.Close()
            End If
        End Try
    End Function

    'method to save a text file , sample call >  SaveTextFile(Application.StartupPath & "\abc.txt", "this is a test")
    Public Function SaveTextFile(ByVal FilePath As String, ByVal FileContent As String, Optional ByVal Append As Boolean = False) As Boolean
        Dim sw As System.IO.StreamWriter
        ' Any failure to open or write returns False instead of throwing, and Finally closes the
        ' writer even after Return True. Each call adds one CRLF, so repeated appends give one
        ' line per entry.
        Try
            sw = New System.IO.StreamWriter(FilePath, Append)
            sw.Write(FileContent & Chr(13) & Chr(10))
            Return True
        Catch ex As Exception
            Return False
        Finally
            If (Not sw Is Nothing) Then
                sw.Close()
            End If
        End Try
    End Function

    Private Sub WriteStringToFile(ByVal strFilePath As String, ByVal strText As String)
        Dim objSW As System.IO.StreamWriter

        objSW = System.IO.File.AppendText(strFilePath & vbCrLf)
        objSW.Write(strText)
        objSW.Close()
    End Sub

    Private Sub ViewCompleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewCompleteButton.Click
        ' After btnSaveUrls_Click this can be a linked page saved from WP_MatchFound rather than a
        ' list entry.
        System.Diagnostics.Process.Start(SafeFileName)
    End Sub

    Private Sub btnSaveURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveURL.Click
        ' Duplicates and the bare prefix are accepted as they are; entries persist through the
        ' Closing handler.
        ListBox1.Items.Add(UrlTextBox.Text)
        UrlTextBox.Text = "http://www."
    End Sub

    Private Sub frmDLoadFromWeb_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Handles the clean up of saving all URLs to a file to be re used at the next visit
        'empty file
        ClearFile()
        Dim i As Integer
        'save contents of list box
        For i = 0 To (ListBox1.Items.Count - 1)
            ' After ClearFile, one append per item leaves the file holding exactly the list's
            ' entries, each followed by CRLF.
            SaveTextFile(Application.StartupPath & "\WWW.txt", ListBox1.Items.Item(i), True)
        Next
        'save last used device path
        SaveTextFile(Application.StartupPath & "\WWWDevicePath.txt", txtBrowseDevice.Text)
        'save last used pc path
        SaveTextFile(Application.StartupPath & "\WWWPCPath.txt", txtLocationOnHD.Text)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' -1 means nothing is selected; GotFocus enables this button even without a selection, so
        ' the check is needed.
        If ListBox1.SelectedIndex <> -1 Then
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Download errors are swallowed so one failing link does not stop the loop in WP_MatchFound;
    ''' an empty address does nothing.
    ''' </summary>
    Private Function SaveHTMLToFiles(ByVal SourceURL As String)
        If SourceURL <> "" Then

            _mht.SourceUrl = SourceURL
            AutoGenerateFilename(SourceURL)
            If InStr(SafeFileName, "./") <> 0 Then
                SafeFileName = SafeFileName.Replace("./", "")
            End If
            Try
                _mht.SaveUrl(SafeFileName)  ' then save it to disk
            Catch ex As Exception
            End Try
        End If
    End Function

    Private Sub btnSaveUrls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveUrls.Click
        Dim X As Integer
        Dim z As Integer

        For X = 0 To (ListBox1.Items.Count - 1)
            If ListBox1.Items.Item(X) = "" Then
            Else
                ' During the parsing pass below, this holds the last non-empty entry, not the page
                ' being parsed.
                BaseUrl = ListBox1.Items.Item(X)   'set this so the WpClass knows where to start chang html links
                _mht.SourceUrl = ListBox1.Items.Item(X)
                Cursor.Current = Cursors.WaitCursor
                AutoGenerateFilename(ListBox1.Items.Item(X))

                Try
                    _mht.SaveUrl(SafeFileName)  ' then save it to disk
                Catch ex As Exception
                End Try

                Cursor.Current = Cursors.Default
                Me.ViewCompleteButton.Enabled = True
            End If
        Next

        ' Runs only after every entry has been downloaded; the path is rebuilt from
        ' Application.StartupPath with the same MakeSafeFilename rule, so the check finds a page
        ' only when that folder is where AutoGenerateFilename placed it.
        For z = 0 To (ListBox1.Items.Count - 1)
            ' An address whose page was not saved above is passed over.
            Dim page As String = Application.StartupPath & "/" & MakeSafeFilename(ListBox1.Items.Item(z)) & ".htm"
            If Not IO.File.Exists(page) Then Continue For
            ' Must be set before ParseLinks so relative links reported for this page resolve
            ' against its address.
            MyFileName = ListBox1.Items.Item(z)
            WP.TextToParse = TextFromFile(page)
            WP.ThreadName = "my parser"
            WP.ParseLinks()

            ' The text is reloaded for ParseLinksAfter, which gets the page path and the safe name
            ' plus an underscore, for example "host_a_b_".
            WP.TextToParse = TextFromFile(page)
            WP.ThreadName = "my parser2"
            WP.ParseLinksAfter(page, MakeSafeFilename(ListBox1.Items.Item(z)) & "_")
        Next


    End Sub

    Private Sub btnBrowseForDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseForDir.Click
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If (result = DialogResult.OK) Then
            Me.txtLocationOnHD.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnBrowseDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDevice.Click
        'your current text box Me.txtBrowseDevice.text
        TBox1 = txtBrowseDevice
        ' Shows the shared frmSphoneDir7 instance modally, so this handler waits until that dialog
        ' closes.
        frmSphoneDir7.DefInstance.ShowDialog()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.txtBrowseDevice.Text = "changed"

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'save last used device path
        SaveTextFile(Application.StartupPath & "\WWWDevicePath.txt", txtBrowseDevice.Text)
        'save last used pc path
        SaveTextFile(Application.StartupPath & "\WWWPCPath.txt", txtLocationOnHD.Text)
        ' Close raises Closing, which saves these two paths again together with the URL list.
        Me.Close()
    End Sub

    Private Sub ListBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.GotFocus

        btnRemove.Enabled = True
    End Sub

    Private Function TextFromFile(ByVal sFile As String) As String
        ' Create a FileStream class to attach to the file. 
        Dim rfile As New IO.FileStream(sFile, IO.FileMode.Open, IO.FileAccess.Read)
        Dim sText As String
        ' Create a .NET file reader class and assign it to our FileStream object. 
        Dim oreader As New IO.StreamReader(rfile)
        ' Reset the sreader to the beginning of the FileStream 
        oreader.BaseStream.Seek(0, IO.SeekOrigin.Begin)

        ' Read the stream (ie, from the beginning until the end). 
        sText = oreader.ReadToEnd()
        oreader.Close()
        Return sText

    End Function

    Private Sub WP_MatchFound(ByVal sItems() As String) Handles WP.MatchFound
        Dim X As Integer
        For X = sItems.GetLowerBound(0) To sItems.GetUpperBound(0) Step 1
            ' In VB a string compared with Nothing equals an empty string, so Nothing and ""
            ' entries stay out of lstParsedLinks and, by the "" test below, are not downloaded.
            If sItems(X) <> Nothing Then
                lstParsedLinks.Items.Add(sItems(X))
            End If
            If InStr(sItems(X), "http://") > 0 Then
                SaveHTMLToFiles(sItems(X))
            Else
                If sItems(X) = "" Then
                Else
                    SaveHTMLToFiles(MyFileName & "/" & sItems(X))
                End If
            End If

        Next
    End Sub

End Class

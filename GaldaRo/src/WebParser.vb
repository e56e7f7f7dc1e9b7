' Finds regular-expression matches in TextToParse, and either reports each one or rewrites link
' targets inside a file. Each Parse method resets the count and abort flag and stores an
' expression and group count in fields. It then starts a worker thread that reads those fields.
' Join follows Start at once, so the caller waits until the scan ends, and every event is raised
' on the worker thread. ParseLinksAfter reads the file at FilePath for each link, points matching
' hrefs at a local .htm name and writes the file back.
Imports System.IO
Imports System.Threading
Imports System.Text.RegularExpressions

Public Class WebParser

    Public Event MatchFound(ByVal sItems() As String)
    Public Shared Event ParseStarted()
    Public Shared Event ParseFinished()
    Private m_NumberFound As Integer 
    Private m_TextToParse As String 
    Private m_CurrentExpression As String
    Private m_NumberOfGroups As Integer
    Private m_Abort As Boolean 
    Private ClientThread As Thread
    Private m_ThreadName As String
    Public m_MyPath   As String 
    Public m_UrlName

    'Expressions
    Private Const HTMLEXP As String = "<[^>]*>"
    ''' <summary>
    ''' Group 1 is the href target and group 2 the link text, so &lt;a
    ''' href="x.htm"&gt;Home&lt;/a&gt; gives "x.htm" and "Home"; link text that contains a tag is
    ''' not matched.
    ''' </summary>
    Private Const LinksEXP As String = "<a[^>]*?href\s*=\s*[""' ]?([^'"">]+?)[ '""]?>([^>]*)</A>"
    Private Const MailsEXP As String = "<a[^>]*?href\s*=\s*[""' ]?(mailto:[^'"">]+?)[ '""]?>([^>]*)</A>"
    ''' <summary>
    ''' Only group 1, the src value, is captured, so ParseImages sets one group.
    ''' </summary>
    Private Const ImageEXP As String = "<img[^>]*?src\s*=\s*[""' ]?([^'"">]+?)[ '""]?>"


    ''' <summary>
    ''' DefaultValueAttribute is designer metadata only, and the field stays Nothing until it is
    ''' set.
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(GetType(String), "ParseThread")> Public Property ThreadName() As String
        Get
            Return m_ThreadName
        End Get
        Set(ByVal Value As String)
            m_ThreadName = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValueAttribute(GetType(String), "")> Public Property TextToParse() As String
        Get
            Return m_TextToParse
        End Get
        Set(ByVal Value As String)
            m_TextToParse = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValueAttribute(GetType(Integer), "0")> Public ReadOnly Property NumberFound() As Integer
        Get
            Return m_NumberFound
        End Get
    End Property


    <System.ComponentModel.DefaultValueAttribute(GetType(Boolean), "False")> Public Property Abort() As Boolean
        Get
            Return m_Abort
        End Get
        Set(ByVal Value As Boolean)
            m_Abort = Value
        End Set
    End Property


    Public Sub ParseHTML()
        m_NumberFound = 0
        m_Abort = False
        m_CurrentExpression = HTMLEXP
        m_NumberOfGroups = 1

        StartThread()

    End Sub


    Public Sub ParseLinks()
        m_NumberFound = 0
        m_Abort = False
        m_CurrentExpression = LinksEXP
        m_NumberOfGroups = 2

        StartThread()

    End Sub


    Public Sub ParseLinksAfter(ByVal FilePath As String, ByVal URLName As String)
        m_NumberFound = 0
        m_Abort = False
        m_CurrentExpression = LinksEXP
        m_NumberOfGroups = 2
        m_MyPath = FilePath
        m_UrlName = URLName
        StartChangeLinksThread()
    End Sub

    Public Sub ParseEmails()
        m_NumberFound = 0
        m_Abort = False
        m_CurrentExpression = MailsEXP
        m_NumberOfGroups = 2

        StartThread()
    End Sub


    Public Sub ParseImages()
        m_NumberFound = 0
        m_Abort = False
        m_CurrentExpression = ImageEXP
        m_NumberOfGroups = 1

        StartThread()
    End Sub


    Public Sub ParseCustom(ByVal sRegEXP As String, ByVal NumOfGroups As Integer)
        m_NumberFound = 0
        m_Abort = False
        m_CurrentExpression = sRegEXP
        ' The array bound is an upper index and groups are numbered from 1, so NumOfGroups 3
        ' gives sItems(0 To 3), as ParseLinks sets 2 for its two groups.
        m_NumberOfGroups = NumOfGroups

        StartThread()
    End Sub


    Private Sub StartThread()
        ClientThread = New Thread(AddressOf DoParse)
        ClientThread.Name = m_ThreadName
        ClientThread.Start()
        ' Join blocks the caller until DoParse returns, so NumberFound is final when a Parse
        ' method returns.
        ClientThread.Join()
    End Sub


    Private Sub StartChangeLinksThread()
        ClientThread = New Thread(AddressOf DoParseAfter)
        ClientThread.Name = m_ThreadName
        ClientThread.Start()
        ClientThread.Join()
    End Sub


    Private Sub DoParse()

        Dim RegularExpressionObj As Regex
        Dim SearchMatch As Match
        Dim iIndex As Integer

        ' ParseStarted and ParseFinished are Shared, so their handlers see the runs of every
        ' instance.
        RaiseEvent ParseStarted()

        ' IgnoreCase lets upper-case tags such as <A HREF> and the closing </A> match.
        RegularExpressionObj = New Regex(m_CurrentExpression, RegexOptions.IgnoreCase)

        SearchMatch = RegularExpressionObj.Match(m_TextToParse)

        ' One array is reused for every match and overwritten by the next, so a MatchFound handler
        ' must copy any values it keeps.
        Dim sItems(m_NumberOfGroups) As String

        While SearchMatch.Success

            ' Abort is checked before each match is counted, so a MatchFound handler that sets
            ' Abort stops the scan before the next match is counted.
            If m_Abort Then Exit While
            m_NumberFound += 1

            For iIndex = 1 To 1
                sItems(iIndex) = SearchMatch.Groups(iIndex).ToString
            Next

            RaiseEvent MatchFound(sItems)

            SearchMatch = SearchMatch.NextMatch
        End While

        RaiseEvent ParseFinished()

        m_TextToParse = 1
    End Sub


    Private Sub DoParseAfter()

        Dim RegularExpressionObj As Regex
        Dim SearchMatch As Match
        Dim iIndex As Integer

        RaiseEvent ParseStarted()

        RegularExpressionObj = New Regex(m_CurrentExpression, RegexOptions.IgnoreCase)

        SearchMatch = RegularExpressionObj.Match(m_TextToParse)

        Dim sItems(m_NumberOfGroups) As String

        While SearchMatch.Success

            If m_Abort Then Exit While
            m_NumberFound += 1

            For iIndex = 1 To 1
                sItems(iIndex) = SearchMatch.Groups(iIndex).ToString
                Try
                    ' No MatchFound is raised on this path. The file is read and rewritten once
                    ' per matched link, and an exception for one link is discarded so the loop
                    ' goes on with the next.
                    WriteStringToFile(m_MyPath, sItems(iIndex))
                Catch ex As Exception
                End Try
            Next

            SearchMatch = SearchMatch.NextMatch
        End While

        RaiseEvent ParseFinished()

        m_TextToParse = 1
    End Sub

    Private Sub WriteStringToFile(ByVal strFilePath As String, ByVal strStringToFind As String)
        Dim ReadFile As StreamReader = File.OpenText(strFilePath)
        Dim strContents As String = ReadFile.ReadToEnd
        ReadFile.Close()
        Dim sNewStringBuildFromURL As String = MakeSafeFilename(strStringToFind)
        Dim safeName As String = sNewStringBuildFromURL.Replace(strStringToFind, sNewStringBuildFromURL)
        ' InStr gives 0 when m_UrlName does not occur in safeName, so such names are prefixed with
        ' m_UrlName; names that already hold it only get .htm appended.
        If InStr(safeName, m_UrlName) <= 0 Then
            If safeName <> "" Then
                ' Only an href whose whole target is this link changes, not other text or a
                ' longer target that holds it.
                strContents = HrefTo(strStringToFind).Replace(strContents, "${1}" & (m_UrlName & safeName & ".htm").Replace("$", "$$"))
            End If
        Else
            ' Doubling $ keeps any dollar sign in the name literal in the replacement, while ${1}
            ' puts back the matched href= and quote.
            strContents = HrefTo(strStringToFind).Replace(strContents, "${1}" & (safeName + ".htm").Replace("$", "$$"))
        End If

        ' Write file
        Dim WriteFile As StreamWriter = File.CreateText(strFilePath)
        WriteFile.Write(strContents)
        WriteFile.Close()
    End Sub


    ''' <summary>
    ''' Matches an href whose target is exactly link, with "href=" and its quote as group 1.
    ''' </summary>
    Private Function HrefTo(ByVal link As String) As Regex
        ' Regex.Escape makes characters such as ? and . in the link match literally.
        Return New Regex("(href\s*=\s*[""' ]?)" & Regex.Escape(link) & "(?=[ '"">])", RegexOptions.IgnoreCase)
    End Function

    Private Function MakeSafeFilename(ByVal strAny As String) As String
        strAny = Regex.Replace(strAny, "^http://", "", RegexOptions.IgnoreCase)
        strAny = Regex.Replace(strAny, "/$", "")
        Return Regex.Replace(strAny, "[\/\\\:\*\?\""\<\>\|]", "_")
    End Function

End Class

''' <summary>
''' Saves the page at SourceUrl into a file.
''' </summary>
Public Class MhtBuilder

    Public SourceUrl As String

    Public Sub SaveUrl(ByVal file As String)
        Using client As New System.Net.WebClient
            client.Encoding = System.Text.Encoding.UTF8
            System.IO.File.WriteAllText(file, client.DownloadString(SourceUrl))
        End Using
    End Sub

End Class

Public Class MhtBuilder
    Public SourceUrl As String
    Public Sub SaveUrl(ByVal file As String)
    End Sub
End Class

Public Class RecycleBin
    Public Shared Sub Recycle(ByVal file As String)
    End Sub
    Public Shared Sub DeleteFolder(ByVal folder As String, ByVal a As Boolean, ByVal b As Boolean)
    End Sub
End Class

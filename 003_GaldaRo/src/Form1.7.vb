Partial Public Class Form1
    Private s_Pos(6, 0) As Object
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As System.Windows.Forms.ListView, ByVal ParamArray header_info() As Object)
    End Sub
    Private Sub SetProgressBackColor(ByVal bar As ProgressBar, ByVal color As Color)
    End Sub
    Private Sub SetProgressForeColor(ByVal bar As ProgressBar, ByVal color As Color)
    End Sub
    Public Sub ClearFile(ByVal FileName As String)
    End Sub
    Public Sub Writeme(ByVal FileName As String, ByVal Line As String)
    End Sub
    Public Function FileToArray(ByVal filePath As String) As String()
    End Function
    Public Sub FindFiles(ByVal list As ArrayList, ByVal folder As String, ByVal pattern As String, ByVal recurse As Boolean)
    End Sub
    Public Sub FindDirs(ByVal list As ArrayList, ByVal folder As String, ByVal pattern As String, ByVal recurse As Boolean, ByVal listBox As ListBox, ByVal fileName As String)
    End Sub
    Private Sub TimerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
    End Sub
    Public Sub DownloadAFile(ByVal url As String)
    End Sub
End Class

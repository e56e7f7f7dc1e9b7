Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Sends files and folders that a synchronized deletion removes from the PC to the recycle bin.
''' </summary>
Public Class RecycleBin

    Public Shared Sub Recycle(ByVal file As String)
        FileSystem.DeleteFile(file, UIOption.OnlyErrorDialogs, RecycleOption.SendToRecycleBin)
    End Sub

    ''' <summary>
    ''' Removes the folder with everything in it: to the recycle bin when recycle is True, for good
    ''' otherwise; allDialogs shows the shell's progress and confirmation dialogs, else only errors.
    ''' </summary>
    Public Shared Sub DeleteFolder(ByVal folder As String, ByVal recycle As Boolean, ByVal allDialogs As Boolean)
        FileSystem.DeleteDirectory(folder, IIf(allDialogs, UIOption.AllDialogs, UIOption.OnlyErrorDialogs), IIf(recycle, RecycleOption.SendToRecycleBin, RecycleOption.DeletePermanently))
    End Sub

End Class

' Stand-in for Microsoft.VisualBasic.Compatibility.VB6, the VB6 compatibility library, which is not
' to be had here: the module Support with the two members the program calls.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ''' <summary>
        ''' The program's folder.
        ''' </summary>
        Public Function GetPath() As String
            Return System.Windows.Forms.Application.StartupPath
        End Function

        ''' <summary>
        ''' The text of the list's item at index.
        ''' </summary>
        Public Function GetItemString(ByVal list As System.Windows.Forms.ListView, ByVal index As Integer) As String
            Return list.Items(index).Text
        End Function

    End Module

End Namespace

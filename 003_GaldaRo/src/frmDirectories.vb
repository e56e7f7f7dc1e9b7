Friend Class frmDirectories
    Inherits System.Windows.Forms.Form
    Public txtpcdir1, txtPCdir2, txtPCdir3, txtPCdir4, txtPCdir5 As New TextBox
    Public txtSPVpath1, txtSPVpath2, txtSPVpath3, txtSPVpath4, txtSPVpath5 As New TextBox
    Private Shared m_vb6FormDefInstance As frmDirectories
    Public Shared Property DefInstance() As frmDirectories
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_vb6FormDefInstance = New frmDirectories()
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmDirectories)
            m_vb6FormDefInstance = Value
        End Set
    End Property
End Class

Imports System
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.EnterpriseServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class

' Defines the main Windows Forms window's fields and native helpers. It holds one field per
' control, many of them ListBox, MenuItem or TextBox. It also has the constructor and Dispose
' pair, and Win32 declarations for the registry, launching files, finding and closing windows, the
' shell folder picker, progress bar colours and system-menu editing. Shared state includes two
' Shared default-instance fields, a timer from System.Timers, a 7-element table array and a
' web-download form created with each Form1. The controls must exist, through InitializeComponent
' in the constructor, before any code touches them.
Option Strict Off
Option Explicit On 
Imports Microsoft.VisualBasic.Compatibility
Imports System
Imports System.IO
Imports System.Data.SqlClient
Imports mshtml.HTMLDocument
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' Field initializers, including NewWebDload and t3, run after MyBase.New and before
    ''' InitializeComponent, so they are already built when the controls are created.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True when called through Dispose() and False from the finalizer, so the
    ''' components container is only released on an explicit dispose.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when no component was added to the container, so the check
        ' avoids a NullReferenceException.
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases and comes last, after the contained components are
        ' released.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new control to a field
    ''' moves the handlers to it.
    ''' </summary>
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The DirListBox fields are plain ListBox objects, so they bring no directory-listing
    ''' behaviour of their own.
    ''' </summary>
    Friend WithEvents DirListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox16 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox9 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox10 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox11 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox17 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox12 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox13 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox14 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox15 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox16 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox17 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox18 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox15 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox19 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox20 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents ListBox18 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents txtInst1 As System.Windows.Forms.TextBox
    Friend WithEvents DirListBox21 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ListBox14 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents txtInst2 As System.Windows.Forms.TextBox
    Friend WithEvents txtInst3 As System.Windows.Forms.TextBox
    Friend WithEvents txtInst4 As System.Windows.Forms.TextBox
    Friend WithEvents DirListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents lblDaysLeft As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ListBox19 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents DirListBox22 As System.Windows.Forms.ListBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtChkBx As System.Windows.Forms.TextBox
    Friend WithEvents ListBox13 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly, unlike t3.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox12 As System.Windows.Forms.ListBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents DirListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents txtInst5 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox11 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox28 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox27 As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents txtInst6 As System.Windows.Forms.TextBox
    Friend WithEvents txtInst7 As System.Windows.Forms.TextBox
    Friend WithEvents DirListBox26 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox20 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox10 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents DirListBox25 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox9 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox23 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox28 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents DirListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox21 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox27 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DirListBox24 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Sync As System.Windows.Forms.Button
    Friend WithEvents ListBox26 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox25 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Public rather than Friend, so code outside the assembly can reach this ActiveX wrapper.
    ''' </summary>
    Public WithEvents TalleraCETPx1 As AxSymeNo.AxTalleraCETPx
    Friend WithEvents FileProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox22 As System.Windows.Forms.ListBox
    Friend WithEvents ChkLogSync As System.Windows.Forms.CheckBox
    Friend WithEvents StartSmart As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ListBox24 As System.Windows.Forms.ListBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Command1 As System.Windows.Forms.Button
    Friend WithEvents txtPCDir As System.Windows.Forms.TextBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents txtSPVpath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox23 As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' List1 is a ListView despite the name, so it uses Items of ListViewItem, not plain strings.
    ''' </summary>
    Friend WithEvents List1 As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents chkWebDload As System.Windows.Forms.CheckBox
    Friend WithEvents lstWebFiles As System.Windows.Forms.ListBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents lstWebPages As System.Windows.Forms.ListBox
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents WebService1 As System.Web.Services.WebService
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region

    ''' <summary>
    ''' Shared, so there is one slot for the whole application, not one per Form1 instance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Form1
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' VB bounds are inclusive, so c(6, 0) holds indexes 0-6 by 0-0, which is 7 strings; ReDim
    ''' Preserve can only grow the last dimension, the 0.
    ''' </summary>
    Dim c(6, 0) As String ' array of tables to be checked for size


    ''' <summary>
    ''' In VB.NET both baseWidth and baseHeight are Long (64-bit), because the type applies to every name in the
    ''' list.
    ''' </summary>
    Dim baseWidth, baseHeight As Long
    ' the following are for the registry:
    Private Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    ''' <summary>
    ''' With the A alias, string data is passed as ANSI, and for REG_SZ the cbData count is in bytes
    ''' including the terminating null.
    ''' </summary>
    Private Declare Function RegSetValueEx Lib "advapi32.dll" Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByVal lpData As String, ByVal cbData As Integer) As Integer
    ''' <summary>
    ''' The opened handle comes back through ByRef phkResult, and a return of 0 means success.
    ''' </summary>
    Private Declare Function RegOpenKey Lib "advapi32.dll" Alias "RegOpenKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
    ''' <summary>
    ''' RegDeleteKey removes a subkey and RegDeleteValue removes one named value; both take the open
    ''' or predefined hKey as an Integer.
    ''' </summary>
    Private Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
    Private Declare Function RegDeleteValue Lib "advapi32.dll" Alias "RegDeleteValueA" (ByVal hKey As Integer, ByVal lpValueName As String) As Integer
    ''' <summary>
    ''' REG_SZ is the Win32 type code for a null-terminated string value, passed as dwType to
    ''' RegSetValueEx.
    ''' </summary>
    Private Const REG_SZ As Short = 1
    ''' <summary>
    ''' This is the signed 32-bit form of &amp;H80000002, the predefined HKEY_LOCAL_MACHINE handle,
    ''' written as Integer to match the hKey parameters above.
    ''' </summary>
    Private Const LOCALMACHINE As Integer = -2147483646
    ''' <summary>
    ''' A return above 32 means the file or URL was launched, and 32 or less is an error code.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Private m_bCancel As Boolean
    ''' <summary>
    ''' Returns 0 when no top-level window matches, so test for that before sending it a message.
    ''' </summary>
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    ''' <summary>
    ''' WM_CLOSE asks a window to close itself, the same as clicking its close button, so that
    ''' window can still refuse.
    ''' </summary>
    Private Const WM_CLOSE As Integer = &H10

    ' --------------------------------------------------
    ' --------- THE FOLLOWING WIN32 APIs and Constants are used to open a Folder Browse Window ----------------
    ' --------------------------------------------------
    Private Declare Sub CoTaskMemFree Lib "ole32.dll" (ByVal hMem As Integer)
    ''' <summary>
    ''' ANSI variant, like the other A-aliased declares here, and it returns a pointer to the
    ''' combined string.
    ''' </summary>
    Private Declare Function lstrcat Lib "kernel32" Alias "lstrcatA" (ByVal lpString1 As String, ByVal lpString2 As String) As Integer

    ''' <summary>
    ''' Returns a pointer to an item ID list, or 0 if the user cancels; a non-zero result must be
    ''' converted with SHGetPathFromIDList and then freed with CoTaskMemFree.
    ''' </summary>
    Private Declare Function SHBrowseForFolder Lib "shell32" (ByRef lpbi As BrowseInfo) As Integer

    ' Required to translate an ID list into a string path
    Private Declare Function SHGetPathFromIDList Lib "shell32" (ByVal pidList As Integer, ByVal lpBuffer As String) As Integer

    ' Constants required for call to SHBrowseForFolder and SHGetPathFromIDList ****** DO NOT CHANGE THESE
    ' -- SHBrowseForFolder
    ' -- SHGetPathFromIDList
    Const BIF_RETURNONLYFSDIRS As Short = 1
    ''' <summary>
    ''' The buffer passed to SHGetPathFromIDList must hold at least MAX_PATH characters, because the
    ''' API writes into it without a length argument.
    ''' </summary>
    Const MAX_PATH As Short = 260

    ' The SHBrowseForFolder API function requires a structure as a parameter.
    ' This structure is attached to the API Call as a Parameter.
    Public Structure BrowseInfo
        ''' <summary>
        ''' The field order matches the Win32 BROWSEINFO layout, and the structure is marshalled in
        ''' sequence, so reordering or retyping fields breaks the call.
        ''' </summary>
        Dim hWndOwner As Integer
        Dim pIDLRoot As Integer
        ''' <summary>
        ''' Receives the chosen folder's display name, so give it a string of at least MAX_PATH
        ''' characters before the call.
        ''' </summary>
        Dim pszDisplayName As String
        Dim lpszTitle As String
        ''' <summary>
        ''' Setting BIF_RETURNONLYFSDIRS (1) here limits the choice to real file-system folders.
        ''' </summary>
        Dim uFlags As Integer
        ''' <summary>
        ''' Leave lpfn and lParam at 0 when no browse callback is used.
        ''' </summary>
        Dim lpfn As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    ' ****************************** END SUPPORT FOR FOLDER BROWSER ******************************
    Dim mesynching As Boolean
    ''' <summary>
    ''' Elapsed fires on a thread-pool thread unless SynchronizingObject is set, so handlers that
    ''' touch controls must marshal back with Invoke.
    ''' </summary>
    Dim t3 As New System.Timers.Timer

    ' ****************************** BEGIN SUPPORT FOR NT ICON**************** *************
    ' For the New 32 bit version
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' WM_USER is &amp;H400, so &amp;H409 is WM_USER+9, and the colour goes in lParam as a
    ''' COLORREF.
    ''' </summary>
    Public Const PBM_SETBARCOLOR As Integer = &H409 ' (WM_USER+9)
    Public Const PBM_SETBKCOLOR As Integer = &H2001 ' CCM_SETBKCOLOR
    ''' <summary>
    ''' With MF_BYPOSITION, nPosition is a zero-based index; for example, with GetMenuItemCount
    ''' returning 7, the last item is position 6.
    ''' </summary>
    Private Const MF_BYPOSITION As Integer = &H400&
    Private Const MF_REMOVE As Integer = &H1000&
    ''' <summary>
    ''' RemoveMenu detaches the item without destroying it, and the title bar does not show the
    ''' change until DrawMenuBar is called.
    ''' </summary>
    Private Declare Function RemoveMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal nPosition As Integer, ByVal wFlags As Integer) As IntPtr
    ''' <summary>
    ''' Passing bRevert False returns the window's own copy of the system menu for editing, while
    ''' True restores the default and returns 0.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal bRevert As Boolean) As IntPtr
    ''' <summary>
    ''' Returns -1 on failure, which would make a count-1 position negative.
    ''' </summary>
    Private Declare Function GetMenuItemCount Lib "user32" (ByVal hMenu As IntPtr) As Integer
    Private Declare Function DrawMenuBar Lib "user32" (ByVal hwnd As IntPtr) As Boolean
    Private Const MF_DISABLED As Integer = &H2&
    ''' <summary>
    ''' Overloads the declaration above, and the type of the caller's hwnd decides which one is
    ''' bound.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    '*****************END SUPPORT FOR NT ICON *************************************
    Private _mht As MhtBuilder = New MhtBuilder
    'This new web download form
    Private SafeFileName As String
    ''' <summary>
    ''' One download form is created with each Form1 and reused, not rebuilt each time it is needed.
    ''' </summary>
    Private NewWebDload As frmDLoadFromWeb = New frmDLoadFromWeb
    Dim objForm As Form1
    Dim T As Boolean = True

End Class

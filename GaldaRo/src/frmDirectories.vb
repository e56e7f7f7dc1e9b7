Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Directory pairs 2 to 6. Box k holds pair k+1: txtpcdir1/txtPCdirk and txtSPVpathk, kept in
''' PCDirk.txt and SPDirk.txt, and CheckBoxk, kept in the setting CheckBoxk ("1" skips the pair).
''' Form1_Load fills the boxes through DefInstance; the sync reads the files and the settings.
''' </summary>
Friend Class frmDirectories
	Inherits System.Windows.Forms.Form

	Friend Const PCPrompt As String = "Please Click On The Browse Button To Select A Directory On The PC"
	Friend Const DevicePrompt As String = "Please Click On The Browse Button To Select A Directory On The Device"

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Sync_Click compares each CheckBox setting with 0, which throws on an empty one, so all
		' five hold "0" or "1" from the time Form1_Load creates this form.
		LoadCheckBox(CheckBox1)
		LoadCheckBox(CheckBox2)
		LoadCheckBox(CheckBox3)
		LoadCheckBox(CheckBox4)
		LoadCheckBox(CheckBox5)
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmDirectories
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmDirectories
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDirectories()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDirectories)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	''' <summary>
	''' Each check box is named after its setting.
	''' </summary>
	Private Sub LoadCheckBox(ByVal chk As CheckBox)
		chk.Checked = (GetSetting("RSSYNC", "Settings", chk.Name, "") = "1")
		SaveCheckBox(chk)
	End Sub

	Private Sub SaveCheckBox(ByVal chk As CheckBox)
		SaveSetting("RSSYNC", "Settings", chk.Name, IIf(chk.Checked, "1", "0"))
	End Sub

	Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged
		SaveCheckBox(sender)
	End Sub

	''' <summary>
	''' Writes the box into its file as the device dialogs write SPDirk.txt: one quoted line. An
	''' empty box is kept as the prompt, on which the sync skips the pair (on an empty file it would
	''' take the root).
	''' </summary>
	Friend Shared Sub SaveDir(ByVal box As TextBox, ByVal fileName As String, ByVal prompt As String)
		Dim path As String = box.Text
		If path = "" Then path = prompt
		' Form1_Load sets the boxes before it closes file number 1, having read it to the end.
		FileClose(1)
		FileOpen(1, VB6.GetPath() & "\" & fileName, OpenMode.Output)
		WriteLine(1, path)
		FileClose(1)
	End Sub

	Private Sub BrowsePC(ByVal box As TextBox)
		If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
			box.Text = FolderBrowserDialog1.SelectedPath
		End If
	End Sub

	''' <summary>
	''' The device dialog writes its path into this form's txtSPVpath box and SPDir file, and its
	''' Closing enables this form again.
	''' </summary>
	Private Sub BrowseDevice(ByVal frm As System.Windows.Forms.Form)
		frm.Owner = Me
		Me.Enabled = False
		frm.Show()
	End Sub

	''' <summary>
	''' Box k goes to PCDirk.txt or SPDirk.txt, k being the last character of its name.
	''' </summary>
	Private Sub txtPCdir_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtpcdir1.TextChanged, txtPCdir2.TextChanged, txtPCdir3.TextChanged, txtPCdir4.TextChanged, txtPCdir5.TextChanged
		SaveDir(sender, "PCDir" & Microsoft.VisualBasic.Right(sender.Name, 1) & ".txt", PCPrompt)
	End Sub

	Private Sub txtSPVpath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSPVpath1.TextChanged, txtSPVpath2.TextChanged, txtSPVpath3.TextChanged, txtSPVpath4.TextChanged, txtSPVpath5.TextChanged
		SaveDir(sender, "SPDir" & Microsoft.VisualBasic.Right(sender.Name, 1) & ".txt", DevicePrompt)
	End Sub

	Private Sub cmdBrowsePC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePC1.Click
		BrowsePC(txtpcdir1)
	End Sub

	Private Sub cmdBrowsePC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePC2.Click
		BrowsePC(txtPCdir2)
	End Sub

	Private Sub cmdBrowsePC3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePC3.Click
		BrowsePC(txtPCdir3)
	End Sub

	Private Sub cmdBrowsePC4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePC4.Click
		BrowsePC(txtPCdir4)
	End Sub

	Private Sub cmdBrowsePC5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowsePC5.Click
		BrowsePC(txtPCdir5)
	End Sub

	Private Sub cmdBrowseDevice1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDevice1.Click
		BrowseDevice(frmSphonedir2.DefInstance)
	End Sub

	Private Sub cmdBrowseDevice2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDevice2.Click
		BrowseDevice(frmSphonedir3.DefInstance)
	End Sub

	Private Sub cmdBrowseDevice3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDevice3.Click
		BrowseDevice(frmSphonedir4.DefInstance)
	End Sub

	Private Sub cmdBrowseDevice4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDevice4.Click
		BrowseDevice(frmSphonedir5.DefInstance)
	End Sub

	Private Sub cmdBrowseDevice5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDevice5.Click
		BrowseDevice(frmSphonedir6.DefInstance)
	End Sub

	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
		Me.Hide()
	End Sub

	''' <summary>
	''' Form1 reuses DefInstance, so closing only hides it and the boxes stay filled. Closing by
	''' the program (application exit) goes ahead.
	''' </summary>
	Private Sub frmDirectories_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		If e.CloseReason = CloseReason.UserClosing Then
			e.Cancel = True
			Me.Hide()
		End If
	End Sub

End Class

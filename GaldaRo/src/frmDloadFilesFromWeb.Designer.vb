Option Strict Off
Option Explicit On
Partial Class frmDloadFilesFromWeb
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Friend WithEvents btnDownloadFile As System.Windows.Forms.Button
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
	Friend WithEvents txtLocationOnHD As System.Windows.Forms.TextBox
	Friend WithEvents txtBrowseDevice As System.Windows.Forms.TextBox
	Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
	Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
	Friend WithEvents ViewCompleteButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowseDevice As System.Windows.Forms.Button
    Friend WithEvents btnBrowseForDir As System.Windows.Forms.Button
    Friend WithEvents btnSaveURL As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnSaveAndClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDloadFilesFromWeb))
        Me.btnDownloadFile = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.txtLocationOnHD = New System.Windows.Forms.TextBox
        Me.txtBrowseDevice = New System.Windows.Forms.TextBox
        Me.UrlTextBox = New System.Windows.Forms.TextBox
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.ViewCompleteButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnBrowseDevice = New System.Windows.Forms.Button
        Me.btnBrowseForDir = New System.Windows.Forms.Button
        Me.btnSaveURL = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnSaveAndClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDownloadFile
        '
        Me.btnDownloadFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownloadFile.Location = New System.Drawing.Point(16, 144)
        Me.btnDownloadFile.Name = "btnDownloadFile"
        Me.btnDownloadFile.Size = New System.Drawing.Size(104, 32)
        Me.btnDownloadFile.TabIndex = 0
        Me.btnDownloadFile.Text = "Download File"
        Me.btnDownloadFile.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Controls.Add(Me.txtLocationOnHD)
        Me.GroupBox2.Controls.Add(Me.txtBrowseDevice)
        Me.GroupBox2.Controls.Add(Me.UrlTextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 344)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 48)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(464, 225)
        Me.ListBox1.TabIndex = 36
        '
        'txtLocationOnHD
        '
        Me.txtLocationOnHD.BackColor = System.Drawing.Color.Lavender
        Me.txtLocationOnHD.Location = New System.Drawing.Point(8, 288)
        Me.txtLocationOnHD.Name = "txtLocationOnHD"
        Me.txtLocationOnHD.Size = New System.Drawing.Size(464, 20)
        Me.txtLocationOnHD.TabIndex = 41
        Me.txtLocationOnHD.Text = ""
        '
        'txtBrowseDevice
        '
        Me.txtBrowseDevice.AcceptsReturn = True
        Me.txtBrowseDevice.BackColor = System.Drawing.Color.Lavender
        Me.txtBrowseDevice.Location = New System.Drawing.Point(8, 312)
        Me.txtBrowseDevice.Name = "txtBrowseDevice"
        Me.txtBrowseDevice.Size = New System.Drawing.Size(464, 20)
        Me.txtBrowseDevice.TabIndex = 44
        Me.txtBrowseDevice.Text = ""
        '
        'UrlTextBox
        '
        Me.UrlTextBox.BackColor = System.Drawing.Color.Lavender
        Me.UrlTextBox.Location = New System.Drawing.Point(8, 16)
        Me.UrlTextBox.Name = "UrlTextBox"
        Me.UrlTextBox.Size = New System.Drawing.Size(464, 20)
        Me.UrlTextBox.TabIndex = 31
        Me.UrlTextBox.Text = ""
        Me.ToolTip1.SetToolTip(Me.UrlTextBox, "EXAMPLE:  http://www.SomeUrl.com/SomeFile.zip")
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(680, 192)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(300, 150)
        Me.AxWebBrowser1.TabIndex = 48
        Me.AxWebBrowser1.Visible = False
        '
        'ViewCompleteButton
        '
        Me.ViewCompleteButton.BackColor = System.Drawing.Color.AliceBlue
        Me.ViewCompleteButton.Enabled = False
        Me.ViewCompleteButton.Location = New System.Drawing.Point(704, 160)
        Me.ViewCompleteButton.Name = "ViewCompleteButton"
        Me.ViewCompleteButton.Size = New System.Drawing.Size(72, 23)
        Me.ViewCompleteButton.TabIndex = 47
        Me.ViewCompleteButton.Text = "View"
        Me.ViewCompleteButton.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.btnBrowseDevice)
        Me.GroupBox1.Controls.Add(Me.btnBrowseForDir)
        Me.GroupBox1.Controls.Add(Me.btnSaveURL)
        Me.GroupBox1.Controls.Add(Me.btnRemove)
        Me.GroupBox1.Controls.Add(Me.btnDownloadFile)
        Me.GroupBox1.Location = New System.Drawing.Point(504, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 344)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        '
        'btnBrowseDevice
        '
        Me.btnBrowseDevice.BackColor = System.Drawing.Color.AliceBlue
        Me.btnBrowseDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseDevice.Image = CType(resources.GetObject("btnBrowseDevice.Image"), System.Drawing.Image)
        Me.btnBrowseDevice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowseDevice.Location = New System.Drawing.Point(8, 304)
        Me.btnBrowseDevice.Name = "btnBrowseDevice"
        Me.btnBrowseDevice.Size = New System.Drawing.Size(120, 32)
        Me.btnBrowseDevice.TabIndex = 43
        Me.btnBrowseDevice.Text = "Browse Device"
        Me.btnBrowseDevice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowseForDir
        '
        Me.btnBrowseForDir.BackColor = System.Drawing.Color.AliceBlue
        Me.btnBrowseForDir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseForDir.Image = CType(resources.GetObject("btnBrowseForDir.Image"), System.Drawing.Image)
        Me.btnBrowseForDir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowseForDir.Location = New System.Drawing.Point(8, 272)
        Me.btnBrowseForDir.Name = "btnBrowseForDir"
        Me.btnBrowseForDir.Size = New System.Drawing.Size(120, 32)
        Me.btnBrowseForDir.TabIndex = 40
        Me.btnBrowseForDir.Text = "Browse PC"
        Me.btnBrowseForDir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSaveURL
        '
        Me.btnSaveURL.BackColor = System.Drawing.Color.AliceBlue
        Me.btnSaveURL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveURL.Image = CType(resources.GetObject("btnSaveURL.Image"), System.Drawing.Image)
        Me.btnSaveURL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveURL.Location = New System.Drawing.Point(8, 8)
        Me.btnSaveURL.Name = "btnSaveURL"
        Me.btnSaveURL.Size = New System.Drawing.Size(120, 32)
        Me.btnSaveURL.TabIndex = 37
        Me.btnSaveURL.Text = "Add URL"
        Me.btnSaveURL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.AliceBlue
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.Image = CType(resources.GetObject("btnRemove.Image"), System.Drawing.Image)
        Me.btnRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemove.Location = New System.Drawing.Point(8, 48)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(120, 32)
        Me.btnRemove.TabIndex = 38
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSaveAndClose
        '
        Me.btnSaveAndClose.BackColor = System.Drawing.Color.AliceBlue
        Me.btnSaveAndClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveAndClose.Image = CType(resources.GetObject("btnSaveAndClose.Image"), System.Drawing.Image)
        Me.btnSaveAndClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveAndClose.Location = New System.Drawing.Point(256, 392)
        Me.btnSaveAndClose.Name = "btnSaveAndClose"
        Me.btnSaveAndClose.Size = New System.Drawing.Size(128, 40)
        Me.btnSaveAndClose.TabIndex = 51
        Me.btnSaveAndClose.Text = "Save and Close"
        Me.btnSaveAndClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(480, 16)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Download Individual Files"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmDloadFilesFromWeb
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(656, 462)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSaveAndClose)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.Controls.Add(Me.ViewCompleteButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDloadFilesFromWeb"
        Me.Text = "Download Files From Web"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class

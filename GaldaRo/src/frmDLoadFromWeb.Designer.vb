<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDLoadFromWeb
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ViewCompleteButton As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents btnSaveURL As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnSaveUrls As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBrowseForDir As System.Windows.Forms.Button
    Friend WithEvents btnBrowseDevice As System.Windows.Forms.Button
    Friend WithEvents txtBrowseDevice As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLocationOnHD As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstParsedLinks As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDLoadFromWeb))
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.UrlTextBox = New System.Windows.Forms.TextBox
        Me.ViewCompleteButton = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnSaveURL = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnSaveUrls = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnBrowseForDir = New System.Windows.Forms.Button
        Me.btnBrowseDevice = New System.Windows.Forms.Button
        Me.txtBrowseDevice = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtLocationOnHD = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstParsedLinks = New System.Windows.Forms.ListBox
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(8, 8)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(300, 150)
        Me.AxWebBrowser1.TabIndex = 35
        Me.AxWebBrowser1.Visible = False
        '
        'UrlTextBox
        '
        Me.UrlTextBox.BackColor = System.Drawing.Color.Lavender
        Me.UrlTextBox.Location = New System.Drawing.Point(8, 24)
        Me.UrlTextBox.Name = "UrlTextBox"
        Me.UrlTextBox.Size = New System.Drawing.Size(456, 20)
        Me.UrlTextBox.TabIndex = 31
        Me.UrlTextBox.Text = "http://www."
        '
        'ViewCompleteButton
        '
        Me.ViewCompleteButton.BackColor = System.Drawing.Color.AliceBlue
        Me.ViewCompleteButton.Location = New System.Drawing.Point(624, 88)
        Me.ViewCompleteButton.Name = "ViewCompleteButton"
        Me.ViewCompleteButton.Size = New System.Drawing.Size(72, 23)
        Me.ViewCompleteButton.TabIndex = 34
        Me.ViewCompleteButton.Text = "View"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 16)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(456, 186)
        Me.ListBox1.TabIndex = 36
        '
        'btnSaveURL
        '
        Me.btnSaveURL.BackColor = System.Drawing.Color.AliceBlue
        Me.btnSaveURL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveURL.Image = CType(resources.GetObject("btnSaveURL.Image"), System.Drawing.Image)
        Me.btnSaveURL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveURL.Location = New System.Drawing.Point(472, 16)
        Me.btnSaveURL.Name = "btnSaveURL"
        Me.btnSaveURL.Size = New System.Drawing.Size(112, 32)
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
        Me.btnRemove.Location = New System.Drawing.Point(472, 24)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(112, 32)
        Me.btnRemove.TabIndex = 38
        Me.btnRemove.Text = "Remove URL"
        Me.btnRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSaveUrls
        '
        Me.btnSaveUrls.BackColor = System.Drawing.Color.AliceBlue
        Me.btnSaveUrls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveUrls.Image = CType(resources.GetObject("btnSaveUrls.Image"), System.Drawing.Image)
        Me.btnSaveUrls.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveUrls.Location = New System.Drawing.Point(0, 16)
        Me.btnSaveUrls.Name = "btnSaveUrls"
        Me.btnSaveUrls.Size = New System.Drawing.Size(112, 40)
        Me.btnSaveUrls.TabIndex = 39
        Me.btnSaveUrls.Text = "Download"
        Me.btnSaveUrls.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowseForDir
        '
        Me.btnBrowseForDir.BackColor = System.Drawing.Color.AliceBlue
        Me.btnBrowseForDir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseForDir.Image = CType(resources.GetObject("btnBrowseForDir.Image"), System.Drawing.Image)
        Me.btnBrowseForDir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowseForDir.Location = New System.Drawing.Point(472, 280)
        Me.btnBrowseForDir.Name = "btnBrowseForDir"
        Me.btnBrowseForDir.Size = New System.Drawing.Size(112, 35)
        Me.btnBrowseForDir.TabIndex = 40
        Me.btnBrowseForDir.Text = "Browse PC"
        Me.btnBrowseForDir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowseDevice
        '
        Me.btnBrowseDevice.BackColor = System.Drawing.Color.AliceBlue
        Me.btnBrowseDevice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowseDevice.Image = CType(resources.GetObject("btnBrowseDevice.Image"), System.Drawing.Image)
        Me.btnBrowseDevice.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowseDevice.Location = New System.Drawing.Point(472, 312)
        Me.btnBrowseDevice.Name = "btnBrowseDevice"
        Me.btnBrowseDevice.Size = New System.Drawing.Size(112, 36)
        Me.btnBrowseDevice.TabIndex = 43
        Me.btnBrowseDevice.Text = "Browse Device"
        Me.btnBrowseDevice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBrowseDevice
        '
        Me.txtBrowseDevice.AcceptsReturn = True
        Me.txtBrowseDevice.BackColor = System.Drawing.Color.Lavender
        Me.txtBrowseDevice.Location = New System.Drawing.Point(8, 320)
        Me.txtBrowseDevice.Multiline = True
        Me.txtBrowseDevice.Name = "txtBrowseDevice"
        Me.txtBrowseDevice.Size = New System.Drawing.Size(456, 26)
        Me.txtBrowseDevice.TabIndex = 44
        Me.txtBrowseDevice.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.btnSaveUrls)
        Me.GroupBox1.Location = New System.Drawing.Point(472, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(112, 64)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox2.Controls.Add(Me.txtLocationOnHD)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.txtBrowseDevice)
        Me.GroupBox2.Controls.Add(Me.UrlTextBox)
        Me.GroupBox2.Controls.Add(Me.btnSaveURL)
        Me.GroupBox2.Controls.Add(Me.btnBrowseForDir)
        Me.GroupBox2.Controls.Add(Me.btnBrowseDevice)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(600, 360)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        '
        'txtLocationOnHD
        '
        Me.txtLocationOnHD.BackColor = System.Drawing.Color.Lavender
        Me.txtLocationOnHD.Location = New System.Drawing.Point(8, 288)
        Me.txtLocationOnHD.Multiline = True
        Me.txtLocationOnHD.Name = "txtLocationOnHD"
        Me.txtLocationOnHD.Size = New System.Drawing.Size(456, 24)
        Me.txtLocationOnHD.TabIndex = 46
        Me.txtLocationOnHD.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ListBox1)
        Me.GroupBox3.Controls.Add(Me.btnRemove)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 56)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(600, 216)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.AliceBlue
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(248, 384)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(136, 40)
        Me.btnSave.TabIndex = 47
        Me.btnSave.Text = "Save And Close"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(400, 392)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 24)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'lstParsedLinks
        '
        Me.lstParsedLinks.Location = New System.Drawing.Point(784, 112)
        Me.lstParsedLinks.Name = "lstParsedLinks"
        Me.lstParsedLinks.Size = New System.Drawing.Size(232, 95)
        Me.lstParsedLinks.TabIndex = 49
        '
        'frmDLoadFromWeb
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 430)
        Me.Controls.Add(Me.lstParsedLinks)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.Controls.Add(Me.ViewCompleteButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDLoadFromWeb"
        Me.Text = "Download Web Pages"
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

Partial Public Class Form1

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.WebService1 = New System.Web.Services.WebService()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPCDir = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.txtSPVpath = New System.Windows.Forms.TextBox()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkLogSync = New System.Windows.Forms.CheckBox()
        Me.StartSmart = New System.Windows.Forms.CheckBox()
        Me.chkWebDload = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Sync = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblDaysLeft = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.List1 = New System.Windows.Forms.ListView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.FileProgressBar = New System.Windows.Forms.ProgressBar()
        Me.TalleraCETPx1 = New AxSymeNo.AxTalleraCETPx()
        Me.txtChkBx = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox5 = New System.Windows.Forms.ListBox()
        Me.ListBox6 = New System.Windows.Forms.ListBox()
        Me.ListBox7 = New System.Windows.Forms.ListBox()
        Me.ListBox8 = New System.Windows.Forms.ListBox()
        Me.ListBox9 = New System.Windows.Forms.ListBox()
        Me.ListBox10 = New System.Windows.Forms.ListBox()
        Me.ListBox11 = New System.Windows.Forms.ListBox()
        Me.ListBox12 = New System.Windows.Forms.ListBox()
        Me.ListBox13 = New System.Windows.Forms.ListBox()
        Me.ListBox14 = New System.Windows.Forms.ListBox()
        Me.ListBox15 = New System.Windows.Forms.ListBox()
        Me.ListBox16 = New System.Windows.Forms.ListBox()
        Me.ListBox17 = New System.Windows.Forms.ListBox()
        Me.ListBox18 = New System.Windows.Forms.ListBox()
        Me.ListBox19 = New System.Windows.Forms.ListBox()
        Me.ListBox20 = New System.Windows.Forms.ListBox()
        Me.ListBox21 = New System.Windows.Forms.ListBox()
        Me.ListBox22 = New System.Windows.Forms.ListBox()
        Me.ListBox23 = New System.Windows.Forms.ListBox()
        Me.ListBox24 = New System.Windows.Forms.ListBox()
        Me.ListBox25 = New System.Windows.Forms.ListBox()
        Me.ListBox26 = New System.Windows.Forms.ListBox()
        Me.ListBox27 = New System.Windows.Forms.ListBox()
        Me.ListBox28 = New System.Windows.Forms.ListBox()
        Me.DirListBox1 = New System.Windows.Forms.ListBox()
        Me.DirListBox2 = New System.Windows.Forms.ListBox()
        Me.DirListBox3 = New System.Windows.Forms.ListBox()
        Me.DirListBox4 = New System.Windows.Forms.ListBox()
        Me.DirListBox5 = New System.Windows.Forms.ListBox()
        Me.DirListBox6 = New System.Windows.Forms.ListBox()
        Me.DirListBox7 = New System.Windows.Forms.ListBox()
        Me.DirListBox8 = New System.Windows.Forms.ListBox()
        Me.DirListBox9 = New System.Windows.Forms.ListBox()
        Me.DirListBox10 = New System.Windows.Forms.ListBox()
        Me.DirListBox11 = New System.Windows.Forms.ListBox()
        Me.DirListBox12 = New System.Windows.Forms.ListBox()
        Me.DirListBox13 = New System.Windows.Forms.ListBox()
        Me.DirListBox14 = New System.Windows.Forms.ListBox()
        Me.DirListBox15 = New System.Windows.Forms.ListBox()
        Me.DirListBox16 = New System.Windows.Forms.ListBox()
        Me.DirListBox17 = New System.Windows.Forms.ListBox()
        Me.DirListBox18 = New System.Windows.Forms.ListBox()
        Me.DirListBox19 = New System.Windows.Forms.ListBox()
        Me.DirListBox20 = New System.Windows.Forms.ListBox()
        Me.DirListBox21 = New System.Windows.Forms.ListBox()
        Me.DirListBox22 = New System.Windows.Forms.ListBox()
        Me.DirListBox23 = New System.Windows.Forms.ListBox()
        Me.DirListBox24 = New System.Windows.Forms.ListBox()
        Me.DirListBox25 = New System.Windows.Forms.ListBox()
        Me.DirListBox26 = New System.Windows.Forms.ListBox()
        Me.DirListBox27 = New System.Windows.Forms.ListBox()
        Me.DirListBox28 = New System.Windows.Forms.ListBox()
        Me.lstWebPages = New System.Windows.Forms.ListBox()
        Me.lstWebFiles = New System.Windows.Forms.ListBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.txtInst1 = New System.Windows.Forms.TextBox()
        Me.txtInst2 = New System.Windows.Forms.TextBox()
        Me.txtInst3 = New System.Windows.Forms.TextBox()
        Me.txtInst4 = New System.Windows.Forms.TextBox()
        Me.txtInst5 = New System.Windows.Forms.TextBox()
        Me.txtInst6 = New System.Windows.Forms.TextBox()
        Me.txtInst7 = New System.Windows.Forms.TextBox()
        CType(Me.TalleraCETPx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ContextMenu1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "GaldaRo"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem19, Me.MenuItem20, Me.MenuItem2, Me.MenuItem12, Me.MenuItem8})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 0
        Me.MenuItem19.Text = "Select &PC Directory..."
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 1
        Me.MenuItem20.Text = "Select &Device Directory..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "&Synchronize Now"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "-"
        Me.MenuItem8.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem9})
        Me.MenuItem3.Text = "&Options"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        Me.MenuItem10.Text = "&Log Synchronizations"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 1
        Me.MenuItem9.Text = "-"
        Me.MenuItem9.Visible = False
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem7, Me.MenuItem17, Me.MenuItem18, Me.MenuItem14, Me.MenuItem24})
        Me.MenuItem4.Text = "&Tools"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.Text = "&Directory Pairs..."
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "Download &Web Pages..."
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 3
        Me.MenuItem18.Text = "Download Web &Files..."
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = "-"
        Me.MenuItem14.Visible = False
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 5
        Me.MenuItem24.Text = "-"
        Me.MenuItem24.Visible = False
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16, Me.MenuItem25, Me.MenuItem11, Me.MenuItem5, Me.MenuItem6, Me.MenuItem21, Me.MenuItem22, Me.MenuItem13})
        '
        'MenuItem16
        '
        Me.MenuItem16.DefaultItem = True
        Me.MenuItem16.Index = 0
        Me.MenuItem16.Text = "&Restore"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "&Synchronize Now"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "Synchronize &Deletions"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "&Start When Device Connects"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 5
        Me.MenuItem21.Text = "&Continuous Synchronization"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 6
        Me.MenuItem22.Text = "&Hide"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 7
        Me.MenuItem13.Text = "E&xit"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPCDir)
        Me.GroupBox1.Controls.Add(Me.Command1)
        Me.GroupBox1.Controls.Add(Me.txtSPVpath)
        Me.GroupBox1.Controls.Add(Me.Command2)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 88)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Directory Pair 1"
        '
        'txtPCDir
        '
        Me.txtPCDir.BackColor = System.Drawing.Color.Lavender
        Me.txtPCDir.Location = New System.Drawing.Point(8, 24)
        Me.txtPCDir.Name = "txtPCDir"
        Me.txtPCDir.Size = New System.Drawing.Size(440, 20)
        Me.txtPCDir.TabIndex = 0
        Me.txtPCDir.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtPCDir, "Directory on the PC")
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.AliceBlue
        Me.Command1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command1.Location = New System.Drawing.Point(456, 22)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(80, 24)
        Me.Command1.TabIndex = 1
        Me.Command1.Text = "Browse"
        Me.ToolTip1.SetToolTip(Me.Command1, "Select the directory on the PC")
        '
        'txtSPVpath
        '
        Me.txtSPVpath.BackColor = System.Drawing.Color.Lavender
        Me.txtSPVpath.Location = New System.Drawing.Point(8, 56)
        Me.txtSPVpath.Name = "txtSPVpath"
        Me.txtSPVpath.Size = New System.Drawing.Size(440, 20)
        Me.txtSPVpath.TabIndex = 2
        Me.txtSPVpath.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtSPVpath, "Directory on the device")
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.AliceBlue
        Me.Command2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command2.Location = New System.Drawing.Point(456, 54)
        Me.Command2.Name = "Command2"
        Me.Command2.Size = New System.Drawing.Size(80, 24)
        Me.Command2.TabIndex = 3
        Me.Command2.Text = "Browse"
        Me.ToolTip1.SetToolTip(Me.Command2, "Select the directory on the device")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ChkLogSync)
        Me.GroupBox2.Controls.Add(Me.StartSmart)
        Me.GroupBox2.Controls.Add(Me.chkWebDload)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 96)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Options"
        '
        'ChkLogSync
        '
        Me.ChkLogSync.Location = New System.Drawing.Point(8, 20)
        Me.ChkLogSync.Name = "ChkLogSync"
        Me.ChkLogSync.Size = New System.Drawing.Size(344, 20)
        Me.ChkLogSync.TabIndex = 0
        Me.ChkLogSync.Text = "Log Synchronization"
        Me.ToolTip1.SetToolTip(Me.ChkLogSync, "Append each synchronization's log to sync.log")
        '
        'StartSmart
        '
        Me.StartSmart.Location = New System.Drawing.Point(8, 44)
        Me.StartSmart.Name = "StartSmart"
        Me.StartSmart.Size = New System.Drawing.Size(344, 20)
        Me.StartSmart.TabIndex = 1
        Me.StartSmart.Text = "Start When Device Connects"
        '
        'chkWebDload
        '
        Me.chkWebDload.Location = New System.Drawing.Point(8, 68)
        Me.chkWebDload.Name = "chkWebDload"
        Me.chkWebDload.Size = New System.Drawing.Size(344, 20)
        Me.chkWebDload.TabIndex = 2
        Me.chkWebDload.Text = "Download Web Pages And Files"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Sync)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.lblDaysLeft)
        Me.GroupBox3.Location = New System.Drawing.Point(376, 104)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(176, 96)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Synchronize"
        '
        'Sync
        '
        Me.Sync.BackColor = System.Drawing.Color.AliceBlue
        Me.Sync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Sync.Location = New System.Drawing.Point(8, 20)
        Me.Sync.Name = "Sync"
        Me.Sync.Size = New System.Drawing.Size(120, 32)
        Me.Sync.TabIndex = 0
        Me.Sync.Text = "Synchronize"
        Me.ToolTip1.SetToolTip(Me.Sync, "Synchronize the directories now")
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(136, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "Synchronize Now")
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(136, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.Location = New System.Drawing.Point(8, 64)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(120, 16)
        Me.lblDaysLeft.TabIndex = 3
        Me.lblDaysLeft.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.List1)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 208)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(544, 200)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Synchronization Log"
        '
        'List1
        '
        Me.List1.Location = New System.Drawing.Point(4, 16)
        Me.List1.MultiSelect = False
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(536, 176)
        Me.List1.SmallImageList = Me.ImageList1
        Me.List1.TabIndex = 0
        Me.List1.View = System.Windows.Forms.View.Details
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.ProgressBar)
        Me.GroupBox5.Controls.Add(Me.FileProgressBar)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 416)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(544, 96)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Progress"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(528, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = " "
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(528, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = " "
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(8, 52)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(528, 16)
        Me.ProgressBar.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ProgressBar, "Files")
        '
        'FileProgressBar
        '
        Me.FileProgressBar.Location = New System.Drawing.Point(8, 72)
        Me.FileProgressBar.Name = "FileProgressBar"
        Me.FileProgressBar.Size = New System.Drawing.Size(528, 16)
        Me.FileProgressBar.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.FileProgressBar, "Current file")
        '
        'TalleraCETPx1
        '
        Me.TalleraCETPx1.Enabled = True
        Me.TalleraCETPx1.Location = New System.Drawing.Point(352, 16)
        Me.TalleraCETPx1.Name = "TalleraCETPx1"
        Me.TalleraCETPx1.OcxState = CType(resources.GetObject("TalleraCETPx1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TalleraCETPx1.TabIndex = 5
        '
        'txtChkBx
        '
        Me.txtChkBx.Location = New System.Drawing.Point(0, 0)
        Me.txtChkBx.Name = "txtChkBx"
        Me.txtChkBx.Size = New System.Drawing.Size(16, 20)
        Me.txtChkBx.TabIndex = 29
        Me.txtChkBx.TabStop = False
        Me.txtChkBx.Text = ""
        Me.txtChkBx.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(16, 17)
        Me.ListBox1.TabIndex = 30
        Me.ListBox1.TabStop = False
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(0, 0)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(16, 17)
        Me.ListBox2.TabIndex = 31
        Me.ListBox2.TabStop = False
        Me.ListBox2.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.Location = New System.Drawing.Point(0, 0)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(16, 17)
        Me.ListBox3.TabIndex = 32
        Me.ListBox3.TabStop = False
        Me.ListBox3.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.Location = New System.Drawing.Point(0, 0)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(16, 17)
        Me.ListBox4.TabIndex = 33
        Me.ListBox4.TabStop = False
        Me.ListBox4.Visible = False
        '
        'ListBox5
        '
        Me.ListBox5.Location = New System.Drawing.Point(0, 0)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(16, 17)
        Me.ListBox5.TabIndex = 34
        Me.ListBox5.TabStop = False
        Me.ListBox5.Visible = False
        '
        'ListBox6
        '
        Me.ListBox6.Location = New System.Drawing.Point(0, 0)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(16, 17)
        Me.ListBox6.TabIndex = 35
        Me.ListBox6.TabStop = False
        Me.ListBox6.Visible = False
        '
        'ListBox7
        '
        Me.ListBox7.Location = New System.Drawing.Point(0, 0)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(16, 17)
        Me.ListBox7.TabIndex = 36
        Me.ListBox7.TabStop = False
        Me.ListBox7.Visible = False
        '
        'ListBox8
        '
        Me.ListBox8.Location = New System.Drawing.Point(0, 0)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.Size = New System.Drawing.Size(16, 17)
        Me.ListBox8.TabIndex = 37
        Me.ListBox8.TabStop = False
        Me.ListBox8.Visible = False
        '
        'ListBox9
        '
        Me.ListBox9.Location = New System.Drawing.Point(0, 0)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(16, 17)
        Me.ListBox9.TabIndex = 38
        Me.ListBox9.TabStop = False
        Me.ListBox9.Visible = False
        '
        'ListBox10
        '
        Me.ListBox10.Location = New System.Drawing.Point(0, 0)
        Me.ListBox10.Name = "ListBox10"
        Me.ListBox10.Size = New System.Drawing.Size(16, 17)
        Me.ListBox10.TabIndex = 39
        Me.ListBox10.TabStop = False
        Me.ListBox10.Visible = False
        '
        'ListBox11
        '
        Me.ListBox11.Location = New System.Drawing.Point(0, 0)
        Me.ListBox11.Name = "ListBox11"
        Me.ListBox11.Size = New System.Drawing.Size(16, 17)
        Me.ListBox11.TabIndex = 40
        Me.ListBox11.TabStop = False
        Me.ListBox11.Visible = False
        '
        'ListBox12
        '
        Me.ListBox12.Location = New System.Drawing.Point(0, 0)
        Me.ListBox12.Name = "ListBox12"
        Me.ListBox12.Size = New System.Drawing.Size(16, 17)
        Me.ListBox12.TabIndex = 41
        Me.ListBox12.TabStop = False
        Me.ListBox12.Visible = False
        '
        'ListBox13
        '
        Me.ListBox13.Location = New System.Drawing.Point(0, 0)
        Me.ListBox13.Name = "ListBox13"
        Me.ListBox13.Size = New System.Drawing.Size(16, 17)
        Me.ListBox13.TabIndex = 42
        Me.ListBox13.TabStop = False
        Me.ListBox13.Visible = False
        '
        'ListBox14
        '
        Me.ListBox14.Location = New System.Drawing.Point(0, 0)
        Me.ListBox14.Name = "ListBox14"
        Me.ListBox14.Size = New System.Drawing.Size(16, 17)
        Me.ListBox14.TabIndex = 43
        Me.ListBox14.TabStop = False
        Me.ListBox14.Visible = False
        '
        'ListBox15
        '
        Me.ListBox15.Location = New System.Drawing.Point(0, 0)
        Me.ListBox15.Name = "ListBox15"
        Me.ListBox15.Size = New System.Drawing.Size(16, 17)
        Me.ListBox15.TabIndex = 44
        Me.ListBox15.TabStop = False
        Me.ListBox15.Visible = False
        '
        'ListBox16
        '
        Me.ListBox16.Location = New System.Drawing.Point(0, 0)
        Me.ListBox16.Name = "ListBox16"
        Me.ListBox16.Size = New System.Drawing.Size(16, 17)
        Me.ListBox16.TabIndex = 45
        Me.ListBox16.TabStop = False
        Me.ListBox16.Visible = False
        '
        'ListBox17
        '
        Me.ListBox17.Location = New System.Drawing.Point(0, 0)
        Me.ListBox17.Name = "ListBox17"
        Me.ListBox17.Size = New System.Drawing.Size(16, 17)
        Me.ListBox17.TabIndex = 46
        Me.ListBox17.TabStop = False
        Me.ListBox17.Visible = False
        '
        'ListBox18
        '
        Me.ListBox18.Location = New System.Drawing.Point(0, 0)
        Me.ListBox18.Name = "ListBox18"
        Me.ListBox18.Size = New System.Drawing.Size(16, 17)
        Me.ListBox18.TabIndex = 47
        Me.ListBox18.TabStop = False
        Me.ListBox18.Visible = False
        '
        'ListBox19
        '
        Me.ListBox19.Location = New System.Drawing.Point(0, 0)
        Me.ListBox19.Name = "ListBox19"
        Me.ListBox19.Size = New System.Drawing.Size(16, 17)
        Me.ListBox19.TabIndex = 48
        Me.ListBox19.TabStop = False
        Me.ListBox19.Visible = False
        '
        'ListBox20
        '
        Me.ListBox20.Location = New System.Drawing.Point(0, 0)
        Me.ListBox20.Name = "ListBox20"
        Me.ListBox20.Size = New System.Drawing.Size(16, 17)
        Me.ListBox20.TabIndex = 49
        Me.ListBox20.TabStop = False
        Me.ListBox20.Visible = False
        '
        'ListBox21
        '
        Me.ListBox21.Location = New System.Drawing.Point(0, 0)
        Me.ListBox21.Name = "ListBox21"
        Me.ListBox21.Size = New System.Drawing.Size(16, 17)
        Me.ListBox21.TabIndex = 50
        Me.ListBox21.TabStop = False
        Me.ListBox21.Visible = False
        '
        'ListBox22
        '
        Me.ListBox22.Location = New System.Drawing.Point(0, 0)
        Me.ListBox22.Name = "ListBox22"
        Me.ListBox22.Size = New System.Drawing.Size(16, 17)
        Me.ListBox22.TabIndex = 51
        Me.ListBox22.TabStop = False
        Me.ListBox22.Visible = False
        '
        'ListBox23
        '
        Me.ListBox23.Location = New System.Drawing.Point(0, 0)
        Me.ListBox23.Name = "ListBox23"
        Me.ListBox23.Size = New System.Drawing.Size(16, 17)
        Me.ListBox23.TabIndex = 52
        Me.ListBox23.TabStop = False
        Me.ListBox23.Visible = False
        '
        'ListBox24
        '
        Me.ListBox24.Location = New System.Drawing.Point(0, 0)
        Me.ListBox24.Name = "ListBox24"
        Me.ListBox24.Size = New System.Drawing.Size(16, 17)
        Me.ListBox24.TabIndex = 53
        Me.ListBox24.TabStop = False
        Me.ListBox24.Visible = False
        '
        'ListBox25
        '
        Me.ListBox25.Location = New System.Drawing.Point(0, 0)
        Me.ListBox25.Name = "ListBox25"
        Me.ListBox25.Size = New System.Drawing.Size(16, 17)
        Me.ListBox25.TabIndex = 54
        Me.ListBox25.TabStop = False
        Me.ListBox25.Visible = False
        '
        'ListBox26
        '
        Me.ListBox26.Location = New System.Drawing.Point(0, 0)
        Me.ListBox26.Name = "ListBox26"
        Me.ListBox26.Size = New System.Drawing.Size(16, 17)
        Me.ListBox26.TabIndex = 55
        Me.ListBox26.TabStop = False
        Me.ListBox26.Visible = False
        '
        'ListBox27
        '
        Me.ListBox27.Location = New System.Drawing.Point(0, 0)
        Me.ListBox27.Name = "ListBox27"
        Me.ListBox27.Size = New System.Drawing.Size(16, 17)
        Me.ListBox27.TabIndex = 56
        Me.ListBox27.TabStop = False
        Me.ListBox27.Visible = False
        '
        'ListBox28
        '
        Me.ListBox28.Location = New System.Drawing.Point(0, 0)
        Me.ListBox28.Name = "ListBox28"
        Me.ListBox28.Size = New System.Drawing.Size(16, 17)
        Me.ListBox28.TabIndex = 57
        Me.ListBox28.TabStop = False
        Me.ListBox28.Visible = False
        '
        'DirListBox1
        '
        Me.DirListBox1.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox1.Name = "DirListBox1"
        Me.DirListBox1.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox1.TabIndex = 58
        Me.DirListBox1.TabStop = False
        Me.DirListBox1.Visible = False
        '
        'DirListBox2
        '
        Me.DirListBox2.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox2.Name = "DirListBox2"
        Me.DirListBox2.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox2.TabIndex = 59
        Me.DirListBox2.TabStop = False
        Me.DirListBox2.Visible = False
        '
        'DirListBox3
        '
        Me.DirListBox3.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox3.Name = "DirListBox3"
        Me.DirListBox3.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox3.TabIndex = 60
        Me.DirListBox3.TabStop = False
        Me.DirListBox3.Visible = False
        '
        'DirListBox4
        '
        Me.DirListBox4.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox4.Name = "DirListBox4"
        Me.DirListBox4.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox4.TabIndex = 61
        Me.DirListBox4.TabStop = False
        Me.DirListBox4.Visible = False
        '
        'DirListBox5
        '
        Me.DirListBox5.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox5.Name = "DirListBox5"
        Me.DirListBox5.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox5.TabIndex = 62
        Me.DirListBox5.TabStop = False
        Me.DirListBox5.Visible = False
        '
        'DirListBox6
        '
        Me.DirListBox6.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox6.Name = "DirListBox6"
        Me.DirListBox6.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox6.TabIndex = 63
        Me.DirListBox6.TabStop = False
        Me.DirListBox6.Visible = False
        '
        'DirListBox7
        '
        Me.DirListBox7.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox7.Name = "DirListBox7"
        Me.DirListBox7.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox7.TabIndex = 64
        Me.DirListBox7.TabStop = False
        Me.DirListBox7.Visible = False
        '
        'DirListBox8
        '
        Me.DirListBox8.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox8.Name = "DirListBox8"
        Me.DirListBox8.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox8.TabIndex = 65
        Me.DirListBox8.TabStop = False
        Me.DirListBox8.Visible = False
        '
        'DirListBox9
        '
        Me.DirListBox9.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox9.Name = "DirListBox9"
        Me.DirListBox9.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox9.TabIndex = 66
        Me.DirListBox9.TabStop = False
        Me.DirListBox9.Visible = False
        '
        'DirListBox10
        '
        Me.DirListBox10.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox10.Name = "DirListBox10"
        Me.DirListBox10.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox10.TabIndex = 67
        Me.DirListBox10.TabStop = False
        Me.DirListBox10.Visible = False
        '
        'DirListBox11
        '
        Me.DirListBox11.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox11.Name = "DirListBox11"
        Me.DirListBox11.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox11.TabIndex = 68
        Me.DirListBox11.TabStop = False
        Me.DirListBox11.Visible = False
        '
        'DirListBox12
        '
        Me.DirListBox12.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox12.Name = "DirListBox12"
        Me.DirListBox12.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox12.TabIndex = 69
        Me.DirListBox12.TabStop = False
        Me.DirListBox12.Visible = False
        '
        'DirListBox13
        '
        Me.DirListBox13.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox13.Name = "DirListBox13"
        Me.DirListBox13.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox13.TabIndex = 70
        Me.DirListBox13.TabStop = False
        Me.DirListBox13.Visible = False
        '
        'DirListBox14
        '
        Me.DirListBox14.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox14.Name = "DirListBox14"
        Me.DirListBox14.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox14.TabIndex = 71
        Me.DirListBox14.TabStop = False
        Me.DirListBox14.Visible = False
        '
        'DirListBox15
        '
        Me.DirListBox15.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox15.Name = "DirListBox15"
        Me.DirListBox15.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox15.TabIndex = 72
        Me.DirListBox15.TabStop = False
        Me.DirListBox15.Visible = False
        '
        'DirListBox16
        '
        Me.DirListBox16.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox16.Name = "DirListBox16"
        Me.DirListBox16.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox16.TabIndex = 73
        Me.DirListBox16.TabStop = False
        Me.DirListBox16.Visible = False
        '
        'DirListBox17
        '
        Me.DirListBox17.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox17.Name = "DirListBox17"
        Me.DirListBox17.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox17.TabIndex = 74
        Me.DirListBox17.TabStop = False
        Me.DirListBox17.Visible = False
        '
        'DirListBox18
        '
        Me.DirListBox18.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox18.Name = "DirListBox18"
        Me.DirListBox18.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox18.TabIndex = 75
        Me.DirListBox18.TabStop = False
        Me.DirListBox18.Visible = False
        '
        'DirListBox19
        '
        Me.DirListBox19.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox19.Name = "DirListBox19"
        Me.DirListBox19.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox19.TabIndex = 76
        Me.DirListBox19.TabStop = False
        Me.DirListBox19.Visible = False
        '
        'DirListBox20
        '
        Me.DirListBox20.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox20.Name = "DirListBox20"
        Me.DirListBox20.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox20.TabIndex = 77
        Me.DirListBox20.TabStop = False
        Me.DirListBox20.Visible = False
        '
        'DirListBox21
        '
        Me.DirListBox21.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox21.Name = "DirListBox21"
        Me.DirListBox21.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox21.TabIndex = 78
        Me.DirListBox21.TabStop = False
        Me.DirListBox21.Visible = False
        '
        'DirListBox22
        '
        Me.DirListBox22.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox22.Name = "DirListBox22"
        Me.DirListBox22.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox22.TabIndex = 79
        Me.DirListBox22.TabStop = False
        Me.DirListBox22.Visible = False
        '
        'DirListBox23
        '
        Me.DirListBox23.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox23.Name = "DirListBox23"
        Me.DirListBox23.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox23.TabIndex = 80
        Me.DirListBox23.TabStop = False
        Me.DirListBox23.Visible = False
        '
        'DirListBox24
        '
        Me.DirListBox24.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox24.Name = "DirListBox24"
        Me.DirListBox24.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox24.TabIndex = 81
        Me.DirListBox24.TabStop = False
        Me.DirListBox24.Visible = False
        '
        'DirListBox25
        '
        Me.DirListBox25.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox25.Name = "DirListBox25"
        Me.DirListBox25.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox25.TabIndex = 82
        Me.DirListBox25.TabStop = False
        Me.DirListBox25.Visible = False
        '
        'DirListBox26
        '
        Me.DirListBox26.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox26.Name = "DirListBox26"
        Me.DirListBox26.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox26.TabIndex = 83
        Me.DirListBox26.TabStop = False
        Me.DirListBox26.Visible = False
        '
        'DirListBox27
        '
        Me.DirListBox27.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox27.Name = "DirListBox27"
        Me.DirListBox27.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox27.TabIndex = 84
        Me.DirListBox27.TabStop = False
        Me.DirListBox27.Visible = False
        '
        'DirListBox28
        '
        Me.DirListBox28.Location = New System.Drawing.Point(0, 0)
        Me.DirListBox28.Name = "DirListBox28"
        Me.DirListBox28.Size = New System.Drawing.Size(16, 17)
        Me.DirListBox28.TabIndex = 85
        Me.DirListBox28.TabStop = False
        Me.DirListBox28.Visible = False
        '
        'lstWebPages
        '
        Me.lstWebPages.Location = New System.Drawing.Point(0, 0)
        Me.lstWebPages.Name = "lstWebPages"
        Me.lstWebPages.Size = New System.Drawing.Size(16, 17)
        Me.lstWebPages.TabIndex = 86
        Me.lstWebPages.TabStop = False
        Me.lstWebPages.Visible = False
        '
        'lstWebFiles
        '
        Me.lstWebFiles.Location = New System.Drawing.Point(0, 0)
        Me.lstWebFiles.Name = "lstWebFiles"
        Me.lstWebFiles.Size = New System.Drawing.Size(16, 17)
        Me.lstWebFiles.TabIndex = 87
        Me.lstWebFiles.TabStop = False
        Me.lstWebFiles.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(16, 16)
        Me.Button1.TabIndex = 88
        Me.Button1.TabStop = False
        Me.Button1.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(0, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(16, 16)
        Me.Button3.TabIndex = 89
        Me.Button3.TabStop = False
        Me.Button3.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(0, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(16, 16)
        Me.Button5.TabIndex = 90
        Me.Button5.TabStop = False
        Me.Button5.Visible = False
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(0, 0)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(16, 20)
        Me.Text1.TabIndex = 91
        Me.Text1.TabStop = False
        Me.Text1.Text = ""
        Me.Text1.Visible = False
        '
        'txtInst1
        '
        Me.txtInst1.Location = New System.Drawing.Point(0, 0)
        Me.txtInst1.Name = "txtInst1"
        Me.txtInst1.Size = New System.Drawing.Size(16, 20)
        Me.txtInst1.TabIndex = 92
        Me.txtInst1.TabStop = False
        Me.txtInst1.Text = ""
        Me.txtInst1.Visible = False
        '
        'txtInst2
        '
        Me.txtInst2.Location = New System.Drawing.Point(0, 0)
        Me.txtInst2.Name = "txtInst2"
        Me.txtInst2.Size = New System.Drawing.Size(16, 20)
        Me.txtInst2.TabIndex = 93
        Me.txtInst2.TabStop = False
        Me.txtInst2.Text = ""
        Me.txtInst2.Visible = False
        '
        'txtInst3
        '
        Me.txtInst3.Location = New System.Drawing.Point(0, 0)
        Me.txtInst3.Name = "txtInst3"
        Me.txtInst3.Size = New System.Drawing.Size(16, 20)
        Me.txtInst3.TabIndex = 94
        Me.txtInst3.TabStop = False
        Me.txtInst3.Text = ""
        Me.txtInst3.Visible = False
        '
        'txtInst4
        '
        Me.txtInst4.Location = New System.Drawing.Point(0, 0)
        Me.txtInst4.Name = "txtInst4"
        Me.txtInst4.Size = New System.Drawing.Size(16, 20)
        Me.txtInst4.TabIndex = 95
        Me.txtInst4.TabStop = False
        Me.txtInst4.Text = ""
        Me.txtInst4.Visible = False
        '
        'txtInst5
        '
        Me.txtInst5.Location = New System.Drawing.Point(0, 0)
        Me.txtInst5.Name = "txtInst5"
        Me.txtInst5.Size = New System.Drawing.Size(16, 20)
        Me.txtInst5.TabIndex = 96
        Me.txtInst5.TabStop = False
        Me.txtInst5.Text = ""
        Me.txtInst5.Visible = False
        '
        'txtInst6
        '
        Me.txtInst6.Location = New System.Drawing.Point(0, 0)
        Me.txtInst6.Name = "txtInst6"
        Me.txtInst6.Size = New System.Drawing.Size(16, 20)
        Me.txtInst6.TabIndex = 97
        Me.txtInst6.TabStop = False
        Me.txtInst6.Text = ""
        Me.txtInst6.Visible = False
        '
        'txtInst7
        '
        Me.txtInst7.Location = New System.Drawing.Point(0, 0)
        Me.txtInst7.Name = "txtInst7"
        Me.txtInst7.Size = New System.Drawing.Size(16, 20)
        Me.txtInst7.TabIndex = 98
        Me.txtInst7.TabStop = False
        Me.txtInst7.Text = ""
        Me.txtInst7.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(560, 520)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.TalleraCETPx1)
        Me.Controls.Add(Me.txtChkBx)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ListBox6)
        Me.Controls.Add(Me.ListBox7)
        Me.Controls.Add(Me.ListBox8)
        Me.Controls.Add(Me.ListBox9)
        Me.Controls.Add(Me.ListBox10)
        Me.Controls.Add(Me.ListBox11)
        Me.Controls.Add(Me.ListBox12)
        Me.Controls.Add(Me.ListBox13)
        Me.Controls.Add(Me.ListBox14)
        Me.Controls.Add(Me.ListBox15)
        Me.Controls.Add(Me.ListBox16)
        Me.Controls.Add(Me.ListBox17)
        Me.Controls.Add(Me.ListBox18)
        Me.Controls.Add(Me.ListBox19)
        Me.Controls.Add(Me.ListBox20)
        Me.Controls.Add(Me.ListBox21)
        Me.Controls.Add(Me.ListBox22)
        Me.Controls.Add(Me.ListBox23)
        Me.Controls.Add(Me.ListBox24)
        Me.Controls.Add(Me.ListBox25)
        Me.Controls.Add(Me.ListBox26)
        Me.Controls.Add(Me.ListBox27)
        Me.Controls.Add(Me.ListBox28)
        Me.Controls.Add(Me.DirListBox1)
        Me.Controls.Add(Me.DirListBox2)
        Me.Controls.Add(Me.DirListBox3)
        Me.Controls.Add(Me.DirListBox4)
        Me.Controls.Add(Me.DirListBox5)
        Me.Controls.Add(Me.DirListBox6)
        Me.Controls.Add(Me.DirListBox7)
        Me.Controls.Add(Me.DirListBox8)
        Me.Controls.Add(Me.DirListBox9)
        Me.Controls.Add(Me.DirListBox10)
        Me.Controls.Add(Me.DirListBox11)
        Me.Controls.Add(Me.DirListBox12)
        Me.Controls.Add(Me.DirListBox13)
        Me.Controls.Add(Me.DirListBox14)
        Me.Controls.Add(Me.DirListBox15)
        Me.Controls.Add(Me.DirListBox16)
        Me.Controls.Add(Me.DirListBox17)
        Me.Controls.Add(Me.DirListBox18)
        Me.Controls.Add(Me.DirListBox19)
        Me.Controls.Add(Me.DirListBox20)
        Me.Controls.Add(Me.DirListBox21)
        Me.Controls.Add(Me.DirListBox22)
        Me.Controls.Add(Me.DirListBox23)
        Me.Controls.Add(Me.DirListBox24)
        Me.Controls.Add(Me.DirListBox25)
        Me.Controls.Add(Me.DirListBox26)
        Me.Controls.Add(Me.DirListBox27)
        Me.Controls.Add(Me.DirListBox28)
        Me.Controls.Add(Me.lstWebPages)
        Me.Controls.Add(Me.lstWebFiles)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.txtInst1)
        Me.Controls.Add(Me.txtInst2)
        Me.Controls.Add(Me.txtInst3)
        Me.Controls.Add(Me.txtInst4)
        Me.Controls.Add(Me.txtInst5)
        Me.Controls.Add(Me.txtInst6)
        Me.Controls.Add(Me.txtInst7)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "GaldaRo"
        CType(Me.TalleraCETPx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

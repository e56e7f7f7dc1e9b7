<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSphonedir2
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

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSphonedir2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdBrowseSphone = New System.Windows.Forms.Button
        Me.txtSphonePath = New System.Windows.Forms.TextBox
        Me.cmdUp = New System.Windows.Forms.Button
        Me.Command1 = New System.Windows.Forms.Button
        Me.TalleraCETPx1 = New AxSymeNo.AxTalleraCETPx
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lstFiles = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.TalleraCETPx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBrowseSphone
        '
        Me.cmdBrowseSphone.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowseSphone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowseSphone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowseSphone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowseSphone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowseSphone.Image = CType(resources.GetObject("cmdBrowseSphone.Image"), System.Drawing.Image)
        Me.cmdBrowseSphone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdBrowseSphone.Location = New System.Drawing.Point(64, 8)
        Me.cmdBrowseSphone.Name = "cmdBrowseSphone"
        Me.cmdBrowseSphone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBrowseSphone.Size = New System.Drawing.Size(160, 40)
        Me.cmdBrowseSphone.TabIndex = 4
        Me.cmdBrowseSphone.Text = "Initialize Connection"
        Me.cmdBrowseSphone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSphonePath
        '
        Me.txtSphonePath.AcceptsReturn = True
        Me.txtSphonePath.AutoSize = False
        Me.txtSphonePath.BackColor = System.Drawing.Color.Lavender
        Me.txtSphonePath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSphonePath.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSphonePath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSphonePath.Location = New System.Drawing.Point(8, 320)
        Me.txtSphonePath.MaxLength = 0
        Me.txtSphonePath.Name = "txtSphonePath"
        Me.txtSphonePath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSphonePath.Size = New System.Drawing.Size(361, 25)
        Me.txtSphonePath.TabIndex = 2
        Me.txtSphonePath.Text = ""
        '
        'cmdUp
        '
        Me.cmdUp.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdUp.Location = New System.Drawing.Point(232, 8)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUp.Size = New System.Drawing.Size(64, 40)
        Me.cmdUp.TabIndex = 1
        Me.cmdUp.Text = "Up"
        Me.cmdUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.AliceBlue
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Command1.Location = New System.Drawing.Point(136, 376)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(136, 40)
        Me.Command1.TabIndex = 0
        Me.Command1.Text = "Save And Close"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TalleraCETPx1
        '
        Me.TalleraCETPx1.Enabled = True
        Me.TalleraCETPx1.Location = New System.Drawing.Point(400, 16)
        Me.TalleraCETPx1.Name = "TalleraCETPx1"
        Me.TalleraCETPx1.OcxState = CType(resources.GetObject("TalleraCETPx1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TalleraCETPx1.Size = New System.Drawing.Size(40, 23)
        Me.TalleraCETPx1.TabIndex = 7
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lstFiles)
        Me.GroupBox1.Controls.Add(Me.txtSphonePath)
        Me.GroupBox1.Controls.Add(Me.cmdUp)
        Me.GroupBox1.Controls.Add(Me.cmdBrowseSphone)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 360)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'lstFiles
        '
        Me.lstFiles.AllowColumnReorder = True
        Me.lstFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstFiles.Location = New System.Drawing.Point(8, 64)
        Me.lstFiles.MultiSelect = False
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(360, 240)
        Me.lstFiles.SmallImageList = Me.ImageList1
        Me.lstFiles.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstFiles.TabIndex = 5
        Me.lstFiles.View = System.Windows.Forms.View.Details
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmSphonedir2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(416, 422)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.TalleraCETPx1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmSphonedir2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Mobile Device Directory"
        Me.TopMost = True
        CType(Me.TalleraCETPx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
    Public WithEvents cmdBrowseSphone As System.Windows.Forms.Button
    Public WithEvents txtSphonePath As System.Windows.Forms.TextBox
    Public WithEvents cmdUp As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents TalleraCETPx1 As AxSymeNo.AxTalleraCETPx
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lstFiles As System.Windows.Forms.ListView
End Class

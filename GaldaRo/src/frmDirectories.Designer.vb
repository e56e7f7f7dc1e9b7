<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDirectories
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

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.txtpcdir1 = New System.Windows.Forms.TextBox()
        Me.cmdBrowsePC1 = New System.Windows.Forms.Button()
        Me.txtSPVpath1 = New System.Windows.Forms.TextBox()
        Me.cmdBrowseDevice1 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.txtPCdir2 = New System.Windows.Forms.TextBox()
        Me.cmdBrowsePC2 = New System.Windows.Forms.Button()
        Me.txtSPVpath2 = New System.Windows.Forms.TextBox()
        Me.cmdBrowseDevice2 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.txtPCdir3 = New System.Windows.Forms.TextBox()
        Me.cmdBrowsePC3 = New System.Windows.Forms.Button()
        Me.txtSPVpath3 = New System.Windows.Forms.TextBox()
        Me.cmdBrowseDevice3 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.txtPCdir4 = New System.Windows.Forms.TextBox()
        Me.cmdBrowsePC4 = New System.Windows.Forms.Button()
        Me.txtSPVpath4 = New System.Windows.Forms.TextBox()
        Me.cmdBrowseDevice4 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.txtPCdir5 = New System.Windows.Forms.TextBox()
        Me.cmdBrowsePC5 = New System.Windows.Forms.Button()
        Me.txtSPVpath5 = New System.Windows.Forms.TextBox()
        Me.cmdBrowseDevice5 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.txtpcdir1)
        Me.GroupBox1.Controls.Add(Me.cmdBrowsePC1)
        Me.GroupBox1.Controls.Add(Me.txtSPVpath1)
        Me.GroupBox1.Controls.Add(Me.cmdBrowseDevice1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(576, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Directory Pair 2"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(320, 20)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Do Not Synchronize This Pair"
        '
        'txtpcdir1
        '
        Me.txtpcdir1.BackColor = System.Drawing.Color.Lavender
        Me.txtpcdir1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpcdir1.Location = New System.Drawing.Point(8, 40)
        Me.txtpcdir1.Name = "txtpcdir1"
        Me.txtpcdir1.Size = New System.Drawing.Size(432, 20)
        Me.txtpcdir1.TabIndex = 2
        Me.txtpcdir1.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtpcdir1, "Directory on the PC")
        '
        'cmdBrowsePC1
        '
        Me.cmdBrowsePC1.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowsePC1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowsePC1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowsePC1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowsePC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowsePC1.Location = New System.Drawing.Point(448, 38)
        Me.cmdBrowsePC1.Name = "cmdBrowsePC1"
        Me.cmdBrowsePC1.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowsePC1.TabIndex = 3
        Me.cmdBrowsePC1.Text = "Browse PC"
        '
        'txtSPVpath1
        '
        Me.txtSPVpath1.BackColor = System.Drawing.Color.Lavender
        Me.txtSPVpath1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSPVpath1.Location = New System.Drawing.Point(8, 68)
        Me.txtSPVpath1.Name = "txtSPVpath1"
        Me.txtSPVpath1.Size = New System.Drawing.Size(432, 20)
        Me.txtSPVpath1.TabIndex = 4
        Me.txtSPVpath1.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtSPVpath1, "Directory on the device")
        '
        'cmdBrowseDevice1
        '
        Me.cmdBrowseDevice1.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowseDevice1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowseDevice1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowseDevice1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowseDevice1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowseDevice1.Location = New System.Drawing.Point(448, 66)
        Me.cmdBrowseDevice1.Name = "cmdBrowseDevice1"
        Me.cmdBrowseDevice1.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowseDevice1.TabIndex = 5
        Me.cmdBrowseDevice1.Text = "Browse Device"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.txtPCdir2)
        Me.GroupBox2.Controls.Add(Me.cmdBrowsePC2)
        Me.GroupBox2.Controls.Add(Me.txtSPVpath2)
        Me.GroupBox2.Controls.Add(Me.cmdBrowseDevice2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(576, 96)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Directory Pair 3"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(320, 20)
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "Do Not Synchronize This Pair"
        '
        'txtPCdir2
        '
        Me.txtPCdir2.BackColor = System.Drawing.Color.Lavender
        Me.txtPCdir2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCdir2.Location = New System.Drawing.Point(8, 40)
        Me.txtPCdir2.Name = "txtPCdir2"
        Me.txtPCdir2.Size = New System.Drawing.Size(432, 20)
        Me.txtPCdir2.TabIndex = 8
        Me.txtPCdir2.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtPCdir2, "Directory on the PC")
        '
        'cmdBrowsePC2
        '
        Me.cmdBrowsePC2.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowsePC2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowsePC2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowsePC2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowsePC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowsePC2.Location = New System.Drawing.Point(448, 38)
        Me.cmdBrowsePC2.Name = "cmdBrowsePC2"
        Me.cmdBrowsePC2.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowsePC2.TabIndex = 9
        Me.cmdBrowsePC2.Text = "Browse PC"
        '
        'txtSPVpath2
        '
        Me.txtSPVpath2.BackColor = System.Drawing.Color.Lavender
        Me.txtSPVpath2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSPVpath2.Location = New System.Drawing.Point(8, 68)
        Me.txtSPVpath2.Name = "txtSPVpath2"
        Me.txtSPVpath2.Size = New System.Drawing.Size(432, 20)
        Me.txtSPVpath2.TabIndex = 10
        Me.txtSPVpath2.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtSPVpath2, "Directory on the device")
        '
        'cmdBrowseDevice2
        '
        Me.cmdBrowseDevice2.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowseDevice2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowseDevice2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowseDevice2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowseDevice2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowseDevice2.Location = New System.Drawing.Point(448, 66)
        Me.cmdBrowseDevice2.Name = "cmdBrowseDevice2"
        Me.cmdBrowseDevice2.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowseDevice2.TabIndex = 11
        Me.cmdBrowseDevice2.Text = "Browse Device"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.txtPCdir3)
        Me.GroupBox3.Controls.Add(Me.cmdBrowsePC3)
        Me.GroupBox3.Controls.Add(Me.txtSPVpath3)
        Me.GroupBox3.Controls.Add(Me.cmdBrowseDevice3)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(576, 96)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Directory Pair 4"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(320, 20)
        Me.CheckBox3.TabIndex = 13
        Me.CheckBox3.Text = "Do Not Synchronize This Pair"
        '
        'txtPCdir3
        '
        Me.txtPCdir3.BackColor = System.Drawing.Color.Lavender
        Me.txtPCdir3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCdir3.Location = New System.Drawing.Point(8, 40)
        Me.txtPCdir3.Name = "txtPCdir3"
        Me.txtPCdir3.Size = New System.Drawing.Size(432, 20)
        Me.txtPCdir3.TabIndex = 14
        Me.txtPCdir3.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtPCdir3, "Directory on the PC")
        '
        'cmdBrowsePC3
        '
        Me.cmdBrowsePC3.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowsePC3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowsePC3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowsePC3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowsePC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowsePC3.Location = New System.Drawing.Point(448, 38)
        Me.cmdBrowsePC3.Name = "cmdBrowsePC3"
        Me.cmdBrowsePC3.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowsePC3.TabIndex = 15
        Me.cmdBrowsePC3.Text = "Browse PC"
        '
        'txtSPVpath3
        '
        Me.txtSPVpath3.BackColor = System.Drawing.Color.Lavender
        Me.txtSPVpath3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSPVpath3.Location = New System.Drawing.Point(8, 68)
        Me.txtSPVpath3.Name = "txtSPVpath3"
        Me.txtSPVpath3.Size = New System.Drawing.Size(432, 20)
        Me.txtSPVpath3.TabIndex = 16
        Me.txtSPVpath3.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtSPVpath3, "Directory on the device")
        '
        'cmdBrowseDevice3
        '
        Me.cmdBrowseDevice3.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowseDevice3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowseDevice3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowseDevice3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowseDevice3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowseDevice3.Location = New System.Drawing.Point(448, 66)
        Me.cmdBrowseDevice3.Name = "cmdBrowseDevice3"
        Me.cmdBrowseDevice3.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowseDevice3.TabIndex = 17
        Me.cmdBrowseDevice3.Text = "Browse Device"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.txtPCdir4)
        Me.GroupBox4.Controls.Add(Me.cmdBrowsePC4)
        Me.GroupBox4.Controls.Add(Me.txtSPVpath4)
        Me.GroupBox4.Controls.Add(Me.cmdBrowseDevice4)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 320)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(576, 96)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Directory Pair 5"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(320, 20)
        Me.CheckBox4.TabIndex = 19
        Me.CheckBox4.Text = "Do Not Synchronize This Pair"
        '
        'txtPCdir4
        '
        Me.txtPCdir4.BackColor = System.Drawing.Color.Lavender
        Me.txtPCdir4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCdir4.Location = New System.Drawing.Point(8, 40)
        Me.txtPCdir4.Name = "txtPCdir4"
        Me.txtPCdir4.Size = New System.Drawing.Size(432, 20)
        Me.txtPCdir4.TabIndex = 20
        Me.txtPCdir4.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtPCdir4, "Directory on the PC")
        '
        'cmdBrowsePC4
        '
        Me.cmdBrowsePC4.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowsePC4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowsePC4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowsePC4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowsePC4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowsePC4.Location = New System.Drawing.Point(448, 38)
        Me.cmdBrowsePC4.Name = "cmdBrowsePC4"
        Me.cmdBrowsePC4.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowsePC4.TabIndex = 21
        Me.cmdBrowsePC4.Text = "Browse PC"
        '
        'txtSPVpath4
        '
        Me.txtSPVpath4.BackColor = System.Drawing.Color.Lavender
        Me.txtSPVpath4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSPVpath4.Location = New System.Drawing.Point(8, 68)
        Me.txtSPVpath4.Name = "txtSPVpath4"
        Me.txtSPVpath4.Size = New System.Drawing.Size(432, 20)
        Me.txtSPVpath4.TabIndex = 22
        Me.txtSPVpath4.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtSPVpath4, "Directory on the device")
        '
        'cmdBrowseDevice4
        '
        Me.cmdBrowseDevice4.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowseDevice4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowseDevice4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowseDevice4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowseDevice4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowseDevice4.Location = New System.Drawing.Point(448, 66)
        Me.cmdBrowseDevice4.Name = "cmdBrowseDevice4"
        Me.cmdBrowseDevice4.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowseDevice4.TabIndex = 23
        Me.cmdBrowseDevice4.Text = "Browse Device"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox5)
        Me.GroupBox5.Controls.Add(Me.txtPCdir5)
        Me.GroupBox5.Controls.Add(Me.cmdBrowsePC5)
        Me.GroupBox5.Controls.Add(Me.txtSPVpath5)
        Me.GroupBox5.Controls.Add(Me.cmdBrowseDevice5)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 424)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(576, 96)
        Me.GroupBox5.TabIndex = 24
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Directory Pair 6"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(8, 16)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(320, 20)
        Me.CheckBox5.TabIndex = 25
        Me.CheckBox5.Text = "Do Not Synchronize This Pair"
        '
        'txtPCdir5
        '
        Me.txtPCdir5.BackColor = System.Drawing.Color.Lavender
        Me.txtPCdir5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPCdir5.Location = New System.Drawing.Point(8, 40)
        Me.txtPCdir5.Name = "txtPCdir5"
        Me.txtPCdir5.Size = New System.Drawing.Size(432, 20)
        Me.txtPCdir5.TabIndex = 26
        Me.txtPCdir5.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtPCdir5, "Directory on the PC")
        '
        'cmdBrowsePC5
        '
        Me.cmdBrowsePC5.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowsePC5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowsePC5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowsePC5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowsePC5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowsePC5.Location = New System.Drawing.Point(448, 38)
        Me.cmdBrowsePC5.Name = "cmdBrowsePC5"
        Me.cmdBrowsePC5.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowsePC5.TabIndex = 27
        Me.cmdBrowsePC5.Text = "Browse PC"
        '
        'txtSPVpath5
        '
        Me.txtSPVpath5.BackColor = System.Drawing.Color.Lavender
        Me.txtSPVpath5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSPVpath5.Location = New System.Drawing.Point(8, 68)
        Me.txtSPVpath5.Name = "txtSPVpath5"
        Me.txtSPVpath5.Size = New System.Drawing.Size(432, 20)
        Me.txtSPVpath5.TabIndex = 28
        Me.txtSPVpath5.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtSPVpath5, "Directory on the device")
        '
        'cmdBrowseDevice5
        '
        Me.cmdBrowseDevice5.BackColor = System.Drawing.Color.AliceBlue
        Me.cmdBrowseDevice5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowseDevice5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBrowseDevice5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBrowseDevice5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowseDevice5.Location = New System.Drawing.Point(448, 66)
        Me.cmdBrowseDevice5.Name = "cmdBrowseDevice5"
        Me.cmdBrowseDevice5.Size = New System.Drawing.Size(120, 24)
        Me.cmdBrowseDevice5.TabIndex = 29
        Me.cmdBrowseDevice5.Text = "Browse Device"
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.AliceBlue
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(440, 528)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(144, 32)
        Me.Command1.TabIndex = 30
        Me.Command1.Text = "Close"
        '
        'frmDirectories
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(592, 568)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Command1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmDirectories"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Additional Directories"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents txtpcdir1 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowsePC1 As System.Windows.Forms.Button
    Public WithEvents txtSPVpath1 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowseDevice1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Public WithEvents txtPCdir2 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowsePC2 As System.Windows.Forms.Button
    Public WithEvents txtSPVpath2 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowseDevice2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Public WithEvents txtPCdir3 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowsePC3 As System.Windows.Forms.Button
    Public WithEvents txtSPVpath3 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowseDevice3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Public WithEvents txtPCdir4 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowsePC4 As System.Windows.Forms.Button
    Public WithEvents txtSPVpath4 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowseDevice4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Public WithEvents txtPCdir5 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowsePC5 As System.Windows.Forms.Button
    Public WithEvents txtSPVpath5 As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowseDevice5 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
End Class

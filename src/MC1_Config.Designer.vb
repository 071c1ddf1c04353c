<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MC1_Config
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents TextVal2 As System.Windows.Forms.TextBox
	Public WithEvents TextVal1 As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MC1_Config))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextVal2 = New System.Windows.Forms.TextBox
        Me.TextVal1 = New System.Windows.Forms.TextBox
        Me.Button_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TB_BIN_E0 = New System.Windows.Forms.TextBox
        Me.TB_BIN_E1 = New System.Windows.Forms.TextBox
        Me.CB_Enabled = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ReadLabel = New System.Windows.Forms.Label
        Me.LBL_Version = New System.Windows.Forms.Label
        Me.LBL_IR_Code = New System.Windows.Forms.Label
        Me.LBL_IR_Klartext = New System.Windows.Forms.Label
        Me.PB_IR_Auge = New System.Windows.Forms.PictureBox
        Me.PB_Butt5_rechts = New System.Windows.Forms.PictureBox
        Me.PB_Butt5_links = New System.Windows.Forms.PictureBox
        Me.PB_Butt5 = New System.Windows.Forms.PictureBox
        Me.PB_Butt1 = New System.Windows.Forms.PictureBox
        Me.PB_Butt2 = New System.Windows.Forms.PictureBox
        Me.PB_Butt3 = New System.Windows.Forms.PictureBox
        Me.PB_Butt4 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.PB_IR_Auge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Butt5_rechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Butt5_links, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Butt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Butt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Butt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Butt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Butt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextVal2
        '
        Me.TextVal2.AcceptsReturn = True
        Me.TextVal2.BackColor = System.Drawing.SystemColors.Window
        Me.TextVal2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextVal2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextVal2.Location = New System.Drawing.Point(386, 165)
        Me.TextVal2.MaxLength = 0
        Me.TextVal2.Name = "TextVal2"
        Me.TextVal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextVal2.Size = New System.Drawing.Size(36, 20)
        Me.TextVal2.TabIndex = 1
        Me.TextVal2.Text = "0"
        Me.TextVal2.Visible = False
        '
        'TextVal1
        '
        Me.TextVal1.AcceptsReturn = True
        Me.TextVal1.BackColor = System.Drawing.SystemColors.Window
        Me.TextVal1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextVal1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextVal1.Location = New System.Drawing.Point(386, 139)
        Me.TextVal1.MaxLength = 0
        Me.TextVal1.Name = "TextVal1"
        Me.TextVal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextVal1.Size = New System.Drawing.Size(36, 20)
        Me.TextVal1.TabIndex = 0
        Me.TextVal1.Text = "0"
        Me.TextVal1.Visible = False
        '
        'Button_Timer
        '
        Me.Button_Timer.Interval = 50
        '
        'TB_BIN_E0
        '
        Me.TB_BIN_E0.AcceptsReturn = True
        Me.TB_BIN_E0.BackColor = System.Drawing.SystemColors.Window
        Me.TB_BIN_E0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TB_BIN_E0.Enabled = False
        Me.TB_BIN_E0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TB_BIN_E0.Location = New System.Drawing.Point(456, 139)
        Me.TB_BIN_E0.MaxLength = 0
        Me.TB_BIN_E0.Name = "TB_BIN_E0"
        Me.TB_BIN_E0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TB_BIN_E0.Size = New System.Drawing.Size(114, 20)
        Me.TB_BIN_E0.TabIndex = 14
        Me.TB_BIN_E0.Text = "0"
        Me.TB_BIN_E0.Visible = False
        '
        'TB_BIN_E1
        '
        Me.TB_BIN_E1.AcceptsReturn = True
        Me.TB_BIN_E1.BackColor = System.Drawing.SystemColors.Window
        Me.TB_BIN_E1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TB_BIN_E1.Enabled = False
        Me.TB_BIN_E1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TB_BIN_E1.Location = New System.Drawing.Point(456, 165)
        Me.TB_BIN_E1.MaxLength = 0
        Me.TB_BIN_E1.Name = "TB_BIN_E1"
        Me.TB_BIN_E1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TB_BIN_E1.Size = New System.Drawing.Size(114, 20)
        Me.TB_BIN_E1.TabIndex = 15
        Me.TB_BIN_E1.Text = "0"
        Me.TB_BIN_E1.Visible = False
        '
        'CB_Enabled
        '
        Me.CB_Enabled.AutoSize = True
        Me.CB_Enabled.Checked = True
        Me.CB_Enabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_Enabled.Location = New System.Drawing.Point(12, 152)
        Me.CB_Enabled.Name = "CB_Enabled"
        Me.CB_Enabled.Size = New System.Drawing.Size(115, 17)
        Me.CB_Enabled.TabIndex = 20
        Me.CB_Enabled.Text = "Tastatur Freigegen"
        Me.CB_Enabled.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ReadLabel)
        Me.GroupBox1.Controls.Add(Me.LBL_Version)
        Me.GroupBox1.Location = New System.Drawing.Point(583, 136)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 52)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hardware"
        '
        'ReadLabel
        '
        Me.ReadLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ReadLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReadLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReadLabel.Location = New System.Drawing.Point(6, 32)
        Me.ReadLabel.Name = "ReadLabel"
        Me.ReadLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReadLabel.Size = New System.Drawing.Size(219, 17)
        Me.ReadLabel.TabIndex = 20
        Me.ReadLabel.Text = "Serial No."
        '
        'LBL_Version
        '
        Me.LBL_Version.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_Version.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Version.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Version.Location = New System.Drawing.Point(6, 16)
        Me.LBL_Version.Name = "LBL_Version"
        Me.LBL_Version.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Version.Size = New System.Drawing.Size(216, 16)
        Me.LBL_Version.TabIndex = 19
        Me.LBL_Version.Text = "Version"
        '
        'LBL_IR_Code
        '
        Me.LBL_IR_Code.AutoSize = True
        Me.LBL_IR_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LBL_IR_Code.ForeColor = System.Drawing.Color.White
        Me.LBL_IR_Code.Location = New System.Drawing.Point(71, 36)
        Me.LBL_IR_Code.Name = "LBL_IR_Code"
        Me.LBL_IR_Code.Size = New System.Drawing.Size(46, 13)
        Me.LBL_IR_Code.TabIndex = 22
        Me.LBL_IR_Code.Text = "IR-Code"
        '
        'LBL_IR_Klartext
        '
        Me.LBL_IR_Klartext.AutoSize = True
        Me.LBL_IR_Klartext.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer))
        Me.LBL_IR_Klartext.ForeColor = System.Drawing.Color.White
        Me.LBL_IR_Klartext.Location = New System.Drawing.Point(71, 49)
        Me.LBL_IR_Klartext.Name = "LBL_IR_Klartext"
        Me.LBL_IR_Klartext.Size = New System.Drawing.Size(84, 13)
        Me.LBL_IR_Klartext.TabIndex = 24
        Me.LBL_IR_Klartext.Text = "IR-Code Klartext"
        '
        'PB_IR_Auge
        '
        Me.PB_IR_Auge.Image = CType(resources.GetObject("PB_IR_Auge.Image"), System.Drawing.Image)
        Me.PB_IR_Auge.Location = New System.Drawing.Point(29, 36)
        Me.PB_IR_Auge.Name = "PB_IR_Auge"
        Me.PB_IR_Auge.Size = New System.Drawing.Size(24, 24)
        Me.PB_IR_Auge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_IR_Auge.TabIndex = 19
        Me.PB_IR_Auge.TabStop = False
        Me.PB_IR_Auge.Visible = False
        '
        'PB_Butt5_rechts
        '
        Me.PB_Butt5_rechts.Image = CType(resources.GetObject("PB_Butt5_rechts.Image"), System.Drawing.Image)
        Me.PB_Butt5_rechts.Location = New System.Drawing.Point(725, 40)
        Me.PB_Butt5_rechts.Name = "PB_Butt5_rechts"
        Me.PB_Butt5_rechts.Size = New System.Drawing.Size(60, 60)
        Me.PB_Butt5_rechts.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Butt5_rechts.TabIndex = 17
        Me.PB_Butt5_rechts.TabStop = False
        Me.PB_Butt5_rechts.Visible = False
        '
        'PB_Butt5_links
        '
        Me.PB_Butt5_links.Image = CType(resources.GetObject("PB_Butt5_links.Image"), System.Drawing.Image)
        Me.PB_Butt5_links.Location = New System.Drawing.Point(723, 40)
        Me.PB_Butt5_links.Name = "PB_Butt5_links"
        Me.PB_Butt5_links.Size = New System.Drawing.Size(60, 60)
        Me.PB_Butt5_links.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Butt5_links.TabIndex = 16
        Me.PB_Butt5_links.TabStop = False
        Me.PB_Butt5_links.Visible = False
        '
        'PB_Butt5
        '
        Me.PB_Butt5.Image = CType(resources.GetObject("PB_Butt5.Image"), System.Drawing.Image)
        Me.PB_Butt5.Location = New System.Drawing.Point(725, 41)
        Me.PB_Butt5.Name = "PB_Butt5"
        Me.PB_Butt5.Size = New System.Drawing.Size(60, 60)
        Me.PB_Butt5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Butt5.TabIndex = 13
        Me.PB_Butt5.TabStop = False
        Me.PB_Butt5.Visible = False
        '
        'PB_Butt1
        '
        Me.PB_Butt1.Image = CType(resources.GetObject("PB_Butt1.Image"), System.Drawing.Image)
        Me.PB_Butt1.Location = New System.Drawing.Point(408, 83)
        Me.PB_Butt1.Name = "PB_Butt1"
        Me.PB_Butt1.Size = New System.Drawing.Size(30, 20)
        Me.PB_Butt1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Butt1.TabIndex = 12
        Me.PB_Butt1.TabStop = False
        Me.PB_Butt1.Visible = False
        '
        'PB_Butt2
        '
        Me.PB_Butt2.Image = CType(resources.GetObject("PB_Butt2.Image"), System.Drawing.Image)
        Me.PB_Butt2.Location = New System.Drawing.Point(435, 83)
        Me.PB_Butt2.Name = "PB_Butt2"
        Me.PB_Butt2.Size = New System.Drawing.Size(30, 20)
        Me.PB_Butt2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Butt2.TabIndex = 11
        Me.PB_Butt2.TabStop = False
        Me.PB_Butt2.Visible = False
        '
        'PB_Butt3
        '
        Me.PB_Butt3.Image = CType(resources.GetObject("PB_Butt3.Image"), System.Drawing.Image)
        Me.PB_Butt3.Location = New System.Drawing.Point(462, 83)
        Me.PB_Butt3.Name = "PB_Butt3"
        Me.PB_Butt3.Size = New System.Drawing.Size(30, 20)
        Me.PB_Butt3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Butt3.TabIndex = 10
        Me.PB_Butt3.TabStop = False
        Me.PB_Butt3.Visible = False
        '
        'PB_Butt4
        '
        Me.PB_Butt4.Image = CType(resources.GetObject("PB_Butt4.Image"), System.Drawing.Image)
        Me.PB_Butt4.Location = New System.Drawing.Point(489, 83)
        Me.PB_Butt4.Name = "PB_Butt4"
        Me.PB_Butt4.Size = New System.Drawing.Size(30, 20)
        Me.PB_Butt4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB_Butt4.TabIndex = 9
        Me.PB_Butt4.TabStop = False
        Me.PB_Butt4.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 118)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'MC1_Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(823, 194)
        Me.Controls.Add(Me.LBL_IR_Klartext)
        Me.Controls.Add(Me.LBL_IR_Code)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CB_Enabled)
        Me.Controls.Add(Me.PB_IR_Auge)
        Me.Controls.Add(Me.PB_Butt5_rechts)
        Me.Controls.Add(Me.PB_Butt5_links)
        Me.Controls.Add(Me.TB_BIN_E1)
        Me.Controls.Add(Me.TB_BIN_E0)
        Me.Controls.Add(Me.PB_Butt5)
        Me.Controls.Add(Me.PB_Butt1)
        Me.Controls.Add(Me.PB_Butt2)
        Me.Controls.Add(Me.PB_Butt3)
        Me.Controls.Add(Me.PB_Butt4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextVal2)
        Me.Controls.Add(Me.TextVal1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MC1_Config"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ralmelin MC1 Configuration"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PB_IR_Auge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Butt5_rechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Butt5_links, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Butt5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Butt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Butt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Butt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Butt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Butt4 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Butt3 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Butt2 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Butt1 As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Butt5 As System.Windows.Forms.PictureBox
    Public WithEvents TB_BIN_E0 As System.Windows.Forms.TextBox
    Public WithEvents TB_BIN_E1 As System.Windows.Forms.TextBox
    Friend WithEvents PB_Butt5_links As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Butt5_rechts As System.Windows.Forms.PictureBox
    Friend WithEvents PB_IR_Auge As System.Windows.Forms.PictureBox
    Friend WithEvents CB_Enabled As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents ReadLabel As System.Windows.Forms.Label
    Public WithEvents LBL_Version As System.Windows.Forms.Label
    Friend WithEvents Button_Timer As System.Windows.Forms.Timer
    Friend WithEvents LBL_IR_Code As System.Windows.Forms.Label
    Friend WithEvents LBL_IR_Klartext As System.Windows.Forms.Label
#End Region
End Class

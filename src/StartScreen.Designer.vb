<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartScreen
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PB_Logo = New System.Windows.Forms.PictureBox
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PB_Logo
        '
        Me.PB_Logo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PB_Logo.Image = My.Resources.Resource.logo
        Me.PB_Logo.Name = "PB_Logo"
        Me.PB_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Logo.TabStop = False
        '
        'StartScreen
        '
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.PB_Logo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "StartScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MC1 IR-Manager"
        Me.TopMost = True
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PB_Logo As System.Windows.Forms.PictureBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LBL_Produkt = New System.Windows.Forms.Label
        Me.LBL_Version = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LBL_Produkt
        '
        Me.LBL_Produkt.AutoSize = True
        Me.LBL_Produkt.Location = New System.Drawing.Point(12, 12)
        Me.LBL_Produkt.Name = "LBL_Produkt"
        '
        'LBL_Version
        '
        Me.LBL_Version.AutoSize = True
        Me.LBL_Version.Location = New System.Drawing.Point(12, 36)
        Me.LBL_Version.Name = "LBL_Version"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(197, 70)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "OK"
        '
        'AboutBox
        '
        Me.AcceptButton = Me.OK_Button
        Me.ClientSize = New System.Drawing.Size(284, 105)
        Me.Controls.Add(Me.LBL_Produkt)
        Me.Controls.Add(Me.LBL_Version)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Über"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBL_Produkt As System.Windows.Forms.Label
    Friend WithEvents LBL_Version As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class

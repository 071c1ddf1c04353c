<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Start
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start))
        Me.Label1 = New System.Windows.Forms.Label
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMS_Ereignisanzeige = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CMS_Config = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSM_Start = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CMC_Info = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CMC_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.CMS_Quit = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Timer_startscreen = New System.Windows.Forms.Timer(Me.components)
        Me.IR_Trigger = New System.Windows.Forms.Timer(Me.components)
        Me.Start_Trigger = New System.Windows.Forms.Timer(Me.components)
        Me.CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 65)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Diese Form beinhaltet lediglich das" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NotifyI" & _
            "con und dessen Funktionen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Beim Programmstart wird" & _
            " die Funktion" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MAIN aufgerufen und damit auch" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "das Ico" & _
            "n im, Systray."
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMS_Ereignisanzeige, Me.ToolStripSeparator1, Me.CMS_Config, Me.ToolStripSeparator4, Me.TSM_Start, Me.ToolStripSeparator2, Me.CMC_Info, Me.ToolStripSeparator3, Me.CMC_Save, Me.ToolStripSeparator5, Me.CMS_Quit})
        Me.CMS.Name = "ContextMenuStrip"
        Me.CMS.Size = New System.Drawing.Size(198, 188)
        '
        'CMS_Ereignisanzeige
        '
        Me.CMS_Ereignisanzeige.Image = My.Resources.Resource.ir
        Me.CMS_Ereignisanzeige.Name = "CMS_Ereignisanzeige"
        Me.CMS_Ereignisanzeige.Size = New System.Drawing.Size(197, 22)
        Me.CMS_Ereignisanzeige.Text = "Testmodus..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'CMS_Config
        '
        Me.CMS_Config.Image = My.Resources.Resource.opt
        Me.CMS_Config.Name = "CMS_Config"
        Me.CMS_Config.Size = New System.Drawing.Size(197, 22)
        Me.CMS_Config.Text = "IR-Config..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(194, 6)
        '
        'TSM_Start
        '
        Me.TSM_Start.Image = My.Resources.Resource.ampel
        Me.TSM_Start.Name = "TSM_Start"
        Me.TSM_Start.Size = New System.Drawing.Size(197, 22)
        Me.TSM_Start.Text = "Optionen..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(194, 6)
        '
        'CMC_Info
        '
        Me.CMC_Info.Image = My.Resources.Resource.info
        Me.CMC_Info.Name = "CMC_Info"
        Me.CMC_Info.Size = New System.Drawing.Size(197, 22)
        Me.CMC_Info.Text = "Über..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(194, 6)
        '
        'CMC_Save
        '
        Me.CMC_Save.Image = My.Resources.Resource.speichern
        Me.CMC_Save.Name = "CMC_Save"
        Me.CMC_Save.Size = New System.Drawing.Size(197, 22)
        Me.CMC_Save.Text = "Einstellungen speichern"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(194, 6)
        '
        'CMS_Quit
        '
        Me.CMS_Quit.Image = My.Resources.Resource.verlassen
        Me.CMS_Quit.Name = "CMS_Quit"
        Me.CMS_Quit.Size = New System.Drawing.Size(197, 22)
        Me.CMS_Quit.Text = "Beenden"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon.BalloonTipText = "MC1 IR-Manager"
        Me.NotifyIcon.BalloonTipTitle = "MC1"
        Me.NotifyIcon.ContextMenuStrip = Me.CMS
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "MC1"
        Me.NotifyIcon.Visible = True
        '
        'Timer_startscreen
        '
        Me.Timer_startscreen.Enabled = True
        Me.Timer_startscreen.Interval = 5000
        '
        'IR_Trigger
        '
        Me.IR_Trigger.Interval = 50
        '
        'Start_Trigger
        '
        Me.Start_Trigger.Interval = 1000
        '
        'Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(206, 83)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Start"
        Me.Text = "Start"
        Me.CMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMS_Ereignisanzeige As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMC_Info As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMS_Quit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents Timer_startscreen As System.Windows.Forms.Timer
    Friend WithEvents CMS_Config As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents IR_Trigger As System.Windows.Forms.Timer
    Friend WithEvents TSM_Start As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CMC_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Start_Trigger As System.Windows.Forms.Timer
End Class

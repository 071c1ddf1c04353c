<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ir_Config
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CM_IR_Code = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_HardwareTaste1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_HardwareTaste2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_HardwareTaste3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_HardwareTaste4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_DrehradLinks = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_DrehradRechts = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMI_DrehradDrücken = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_IRCode = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSMI_loeschen = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CM_IR_Code.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(590, 277)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowCellErrors = False
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.ShowRowErrors = False
        Me.DataGridView1.Size = New System.Drawing.Size(723, 256)
        Me.DataGridView1.TabIndex = 1
        '
        'Column1
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.HeaderText = "Hardware Taste"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.ToolTipText = "Zugeordnete Taste für diese Funktion"
        '
        'Column2
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column2.HeaderText = "IR Taste"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.ToolTipText = "Zugeordnete Taste für diese Funktion"
        '
        'Column3
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "Funktion"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.ToolTipText = "Beschreibung der auszuführenden Funktion"
        Me.Column3.Width = 400
        '
        'Column4
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "WMC Code"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CM_IR_Code
        '
        Me.CM_IR_Code.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_HardwareTaste1, Me.TSMI_HardwareTaste2, Me.TSMI_HardwareTaste3, Me.TSMI_HardwareTaste4, Me.ToolStripSeparator1, Me.TSMI_DrehradLinks, Me.TSMI_DrehradRechts, Me.TSMI_DrehradDrücken, Me.ToolStripSeparator2, Me.TSMI_IRCode, Me.ToolStripSeparator3, Me.TSMI_loeschen})
        Me.CM_IR_Code.Name = "ContextMenuStrip1"
        Me.CM_IR_Code.Size = New System.Drawing.Size(172, 220)
        '
        'TSMI_HardwareTaste1
        '
        Me.TSMI_HardwareTaste1.Image = My.Resources.Resource.taste_oval
        Me.TSMI_HardwareTaste1.Name = "TSMI_HardwareTaste1"
        Me.TSMI_HardwareTaste1.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_HardwareTaste1.Text = "Hardware Taste 1"
        '
        'TSMI_HardwareTaste2
        '
        Me.TSMI_HardwareTaste2.Image = My.Resources.Resource.taste_oval
        Me.TSMI_HardwareTaste2.Name = "TSMI_HardwareTaste2"
        Me.TSMI_HardwareTaste2.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_HardwareTaste2.Text = "Hardware Taste 2"
        '
        'TSMI_HardwareTaste3
        '
        Me.TSMI_HardwareTaste3.Image = My.Resources.Resource.taste_oval
        Me.TSMI_HardwareTaste3.Name = "TSMI_HardwareTaste3"
        Me.TSMI_HardwareTaste3.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_HardwareTaste3.Text = "Hardware Taste 3"
        '
        'TSMI_HardwareTaste4
        '
        Me.TSMI_HardwareTaste4.Image = My.Resources.Resource.taste_oval
        Me.TSMI_HardwareTaste4.Name = "TSMI_HardwareTaste4"
        Me.TSMI_HardwareTaste4.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_HardwareTaste4.Text = "Hardware Taste 4"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(168, 6)
        '
        'TSMI_DrehradLinks
        '
        Me.TSMI_DrehradLinks.Image = My.Resources.Resource.taste_rund
        Me.TSMI_DrehradLinks.Name = "TSMI_DrehradLinks"
        Me.TSMI_DrehradLinks.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_DrehradLinks.Text = "Drehrad Links"
        '
        'TSMI_DrehradRechts
        '
        Me.TSMI_DrehradRechts.Image = My.Resources.Resource.taste_rund
        Me.TSMI_DrehradRechts.Name = "TSMI_DrehradRechts"
        Me.TSMI_DrehradRechts.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_DrehradRechts.Text = "Drehrad Rechts"
        '
        'TSMI_DrehradDrücken
        '
        Me.TSMI_DrehradDrücken.Image = My.Resources.Resource.taste_rund
        Me.TSMI_DrehradDrücken.Name = "TSMI_DrehradDrücken"
        Me.TSMI_DrehradDrücken.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_DrehradDrücken.Text = "Drehrad Drücken"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(168, 6)
        '
        'TSMI_IRCode
        '
        Me.TSMI_IRCode.Image = My.Resources.Resource.ir
        Me.TSMI_IRCode.Name = "TSMI_IRCode"
        Me.TSMI_IRCode.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_IRCode.Text = "IR-Code"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(168, 6)
        '
        'TSMI_loeschen
        '
        Me.TSMI_loeschen.Image = My.Resources.Resource.clear
        Me.TSMI_loeschen.ImageTransparentColor = System.Drawing.Color.White
        Me.TSMI_loeschen.Name = "TSMI_loeschen"
        Me.TSMI_loeschen.Size = New System.Drawing.Size(171, 22)
        Me.TSMI_loeschen.Text = "Eintrag Löschen"
        '
        'ir_Config
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(748, 318)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ir_Config"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "IR-Codetabelle"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CM_IR_Code.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents CM_IR_Code As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_HardwareTaste1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_HardwareTaste2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_HardwareTaste3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_HardwareTaste4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_DrehradLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_DrehradRechts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_DrehradDrücken As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_IRCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_loeschen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class

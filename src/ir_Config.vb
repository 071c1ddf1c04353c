''' <summary>
''' Lets the user edit key and IR-code assignments held in the shared iow.IR_Code array through a
''' grid. Load copies each array entry into a grid row until IR_Code(1, i) is empty, placing indexes
''' 3, 2, 1 and 0 in columns 0 to 3, and pauses Start.IR_Trigger. Closing the form by any path
''' resumes the trigger and closes ir_lernen. Clicking a row stores its index in iow.ir_zeile and
''' opens a context menu whose items pass a key label to code_eintragen, which asks before reusing a
''' value already in that column. Only OK writes grid columns 0 and 1 back to the array; the fields
''' i and f are scratch counters that each loop here resets and overwrites.
''' </summary>
Public Class ir_Config
    Dim i As Integer
    Dim f As Integer

    'Ok-Button
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Zeile nach Zeile den Array Punkt 1 übertragen, die er grad anzeigt
        i = 0
        ' Ends on the same condition as Load, so while IR_Code(1, ...) is unchanged it visits the
        ' rows Load added, and grid row i maps to array index i.
        Do Until iow.IR_Code(1, i) = "" '= Nicht abfangen da letzte Zeile gelöscht wird (siehe Load) weil über Formular bezüglich Array 3 versetzt
            ' Trim also turns a Nothing cell value into an empty string before it is stored.
            iow.IR_Code(3, i) = Trim(DataGridView1.Rows(i).Cells(0).Value)
            iow.IR_Code(2, i) = Trim(DataGridView1.Rows(i).Cells(1).Value)  'Array von -1-3 damit er die Titel mitübernimmt
            i = i + 1
        Loop
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    'Load Funktion
    Private Sub ir_Config_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ir_lernen.Close()
        ' Runs on every close, OK or Cancel, undoing the pause set in Load.
        Start.IR_Trigger.Enabled = True
        Start.IR_Trigger.Interval = 50
    End Sub
    Private Sub ir_Config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Start.IR_Trigger.Enabled = False  ' Deaktivieren des IR_Trigger's da der SIM1 Slot gelockt wird.
        Start.IR_Trigger.Interval = 50
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.MediumAquamarine
        'Werte aus Array anzeigen
        i = 0
        f = 0
        ' Stops at the first entry whose IR_Code(1, i) is empty, so that entry and any after it
        ' are not shown.
        Do Until iow.IR_Code(1, i) = ""
            DataGridView1.Rows.Add(iow.IR_Code(3, i), iow.IR_Code(2, i), iow.IR_Code(1, i), iow.IR_Code(0, i))
            ' Zufriedenstellende Hintergrundfarbe festlegen
            If iow.IR_Code(0, i) = "" Then
                DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(230 - f, 250 - f, 230 - f)
                f = f + 10
            Else
                DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(250 - f, 250 - f, 250 - f)
            End If
            i = i + 1
        Loop
    End Sub

    'Contect Menu anzeigen und Taste Suchen
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Only rows with a non-empty IR_Code(0, ...) open the menu; the tinted rows are ignored.
        If iow.IR_Code(0, DataGridView1.CurrentRow.Index) = "" Then Exit Sub
        'Code in Konfig. für auswahl-menü übergeben
        iow.ir_zeile = DataGridView1.CurrentRow.Index
        'Cm anzeigen
        CM_IR_Code.Show()
    End Sub
    'Code Tabelle eintragen
    Private Sub HardwareTaste1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_HardwareTaste1.Click
        ' Each hardware menu item writes its fixed label into column 0 of the selected row.
        code_eintragen(DataGridView1.CurrentRow.Index, "Hardware Taste 1", 0)
    End Sub
    Private Sub HardwareTaste2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_HardwareTaste2.Click
        code_eintragen(DataGridView1.CurrentRow.Index, "Hardware Taste 2", 0)
    End Sub
    Private Sub HardwareTaste3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_HardwareTaste3.Click
        code_eintragen(DataGridView1.CurrentRow.Index, "Hardware Taste 3", 0)
    End Sub
    Private Sub HardwareTaste4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_HardwareTaste4.Click
        code_eintragen(DataGridView1.CurrentRow.Index, "Hardware Taste 4", 0)
    End Sub
    Private Sub DrehradLinksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_DrehradLinks.Click
        code_eintragen(DataGridView1.CurrentRow.Index, "Drehrad Links", 0)
    End Sub
    Private Sub DrehradRechtsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_DrehradRechts.Click
        code_eintragen(DataGridView1.CurrentRow.Index, "Drehrad Rechts", 0)
    End Sub
    Private Sub DrehradDrückenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_DrehradDrücken.Click
        code_eintragen(DataGridView1.CurrentRow.Index, "Drehrad Drücken", 0)
    End Sub
    Private Sub IRCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_IRCode.Click
        ir_lernen.Show()
    End Sub
    Private Sub CM_IR_Code_Opened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CM_IR_Code.Opened
        ' Places the opened menu at the current screen position of the mouse.
        CM_IR_Code.Left = MousePosition.X
        CM_IR_Code.Top = MousePosition.Y
    End Sub
    'Funktion zum Doppelte eingaben verhindern
    Private Function ir_code_doppelt(ByVal code As String, ByVal taste As Integer) As Integer
        i = 0
        f = -1
        Do Until iow.IR_Code(1, i) = ""
            ' Compares against the grid rather than the array, so unsaved edits count as
            ' duplicates.
            If DataGridView1.Rows(i).Cells(taste).Value = code Then
                f = i
                Exit Do
            End If
            i = i + 1
        Loop
        ' Returns the first row whose column taste equals code, or -1 when no row matches.
        Return f
    End Function
    'Code Tabelle eintragen
    Public Sub code_eintragen(ByVal position As Integer, ByVal ircode As String, ByVal taste As Integer)
        f = ir_code_doppelt(ircode, taste)
        If f = -1 Then
            DataGridView1.Rows(position).Cells(taste).Value = ircode
        Else
            ' The message names the function in column 2 of the row that already holds the value.
            ' Yes moves the value from that row to position; No leaves both rows unchanged.
            If MsgBox("Taste bereits verwendet für Funktion:" + Chr(13) + Chr(10) + """" + CStr(DataGridView1.Rows(f).Cells(2).Value) + """" + Chr(13) + Chr(10) + "Taste Ersetzen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                DataGridView1.Rows(f).Cells(taste).Value = ""
                DataGridView1.Rows(position).Cells(taste).Value = ircode
            End If
        End If
    End Sub
    'eintrag löschen
    Private Sub TSMI_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_loeschen.Click
        ' Clears both editable columns of the selected row; the array changes only if OK is
        ' pressed afterwards.
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value = ""
        DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(1).Value = ""
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
End Class

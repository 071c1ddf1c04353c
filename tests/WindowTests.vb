Imports System.Reflection

''' <summary>The windows of the tray menu, used as a user uses them.</summary>
Public Class WindowTests

    ''' <summary>
    ''' Options the window tests expect to see: the player path, start and beep on, WHF 3, and the
    ''' remote pair with hardware key 1 on the row whose code is 2.
    ''' </summary>
    Private Const Settings As String = "MC1 INI DATEI" & vbCrLf & "FN_Start: /opt/player" & vbCrLf &
        "start_OK: 1" & vbCrLf & "beep_on: 1" & vbCrLf & "WHF: 3" & vbCrLf &
        "IR_CODES: 2|0 / 2|1;Hardware Taste 1;2" & vbCrLf

    ''' <summary>A click on a cell of the grid's row, as the mouse gives it.</summary>
    Private Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' Setting the current cell first selects the row as a mouse click would.
        grid.CurrentCell = grid.Rows(row).Cells(2)
        ' OnCellClick is protected, so it is invoked by reflection to raise CellClick for column 2
        ' of the row.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(2, row)})
    End Sub

    <Fact>
    Public Sub Test_mode_shows_device_keys_knob_and_remote_and_frees_the_keyboard()
        OnUiThread(Sub()
                       Fresh()
                       RunConnected(Sub()
                                        ' Opening the test window must show the device data and
                                        ' stop IR_Trigger, so inputs no longer reach other
                                        ' windows.
                                        Forms.Start.CMS_Ereignisanzeige.PerformClick()
                                        Dim window = Forms.MC1_Config
                                        Assert.True(window.Visible)
                                        Assert.StartsWith("Hardware Seriennummer: 0000A1B2", window.ReadLabel.Text)
                                        Assert.Equal("Hardware Version: 1.0.2.1", window.LBL_Version.Text)
                                        Assert.False(Forms.Start.IR_Trigger.Enabled)
                                        Report("0: 00 FF EF")
                                        ' Each input shows its picture while pressed and hides it
                                        ' once the report is all FF again.
                                        Assert.True(WaitFor(Function() window.PB_Butt1.Visible))
                                        Report("0: 00 FF FF")
                                        Assert.True(WaitFor(Function() Not window.PB_Butt1.Visible))
                                        ' Key 1 while bit 7 of its port is clear.
                                        Report("0: 00 FF 6F")
                                        Assert.True(WaitFor(Function() window.PB_Butt1.Visible))
                                        ' A single FB report shows the left turn here, while
                                        ' typing swallows the first detent of a direction.
                                        Report("0: 00 FF FB")
                                        Assert.True(WaitFor(Function() window.PB_Butt5_links.Visible))
                                        ' Code byte 35 hex is 53 decimal, shown with toggle 1 as
                                        ' "53 | 1".
                                        Report("1: 0C 35 01 00 00 00 00 00")
                                        Assert.True(WaitFor(Function() window.LBL_IR_Code.Text = "IR-Code: 53 | 1"))
                                        Assert.StartsWith("Play ", window.LBL_IR_Klartext.Text)
                                        ' Unchecking writes the all-FF report that quitting
                                        ' writes; checking writes again the FE report of setup.
                                        window.CB_Enabled.Checked = False
                                        Assert.EndsWith("0: 00 FF FF" & vbLf, Written())
                                        window.CB_Enabled.Checked = True
                                        Assert.EndsWith("0: 00 FF FE" & vbLf, Written())
                                        window.Close()
                                        ' Closing the window restores IR_Trigger.
                                        Assert.True(Forms.Start.IR_Trigger.Enabled)
                                    End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Code_table_assigns_moves_and_deletes_keys_and_OK_keeps_them()
        OnUiThread(Sub()
                       Fresh(Settings)
                       RunConnected(Sub()
                                        Forms.Start.CMS_Config.PerformClick()
                                        Dim table = Forms.ir_Config
                                        Dim grid = table.DataGridView1
                                        Assert.False(Forms.Start.IR_Trigger.Enabled)
                                        ' Row 2 holds, in order, hardware key, remote pair,
                                        ' function text and code, taken from Settings and the
                                        ' default table.
                                        Assert.Equal({"Hardware Taste 1", "2|0 / 2|1", "Taste 2 (abc)", "2"}, grid.Rows(2).Cells.Cast(Of DataGridViewCell).Select(Function(c) "" & c.Value))
                                        ClickRow(grid, 3)
                                        Assert.True(table.CM_IR_Code.Visible)
                                        ' The clicked row is kept in ir_zeile for the menu items
                                        ' below.
                                        Assert.Equal(3, iow.ir_zeile)
                                        ' Key 1 is used by row 2: No keeps both rows, Yes moves it.
                                        Answer = DialogResult.No
                                        ' Key 1 already sits on row 2, so assigning it to row 3
                                        ' asks once, quoting row 2's function text.
                                        table.TSMI_HardwareTaste1.PerformClick()
                                        Assert.Contains("""Taste 2 (abc)""", Messages.Single())
                                        Assert.Equal("Hardware Taste 1", grid.Rows(2).Cells(0).Value)
                                        Assert.Equal("", "" & grid.Rows(3).Cells(0).Value)
                                        Answer = DialogResult.Yes
                                        ' Yes moves the key: row 2 loses it, row 3 gets it.
                                        table.TSMI_HardwareTaste1.PerformClick()
                                        Assert.Equal("", "" & grid.Rows(2).Cells(0).Value)
                                        Assert.Equal("Hardware Taste 1", grid.Rows(3).Cells(0).Value)
                                        ClickRow(grid, 4)
                                        ' Row 4 gets the knob's left turn, checked again after
                                        ' saving below.
                                        table.TSMI_DrehradLinks.PerformClick()
                                        ClickRow(grid, 2)
                                        ' Deleting on row 2 clears its remote pair.
                                        table.TSMI_loeschen.PerformClick()
                                        Assert.Equal("", "" & grid.Rows(2).Cells(1).Value)
                                        ' A heading row gets no menu.
                                        table.CM_IR_Code.Close()
                                        ClickRow(grid, 0)
                                        Assert.False(table.CM_IR_Code.Visible)
                                        ' OK copies the grid into IR_Code and IR_Trigger runs
                                        ' again.
                                        table.OK_Button.PerformClick()
                                        Assert.True(Forms.Start.IR_Trigger.Enabled)
                                        Assert.Equal("Hardware Taste 1", iow.IR_Code(3, 3))
                                        Assert.Equal("Drehrad Links", iow.IR_Code(3, 4))
                                        ' Row 2 kept neither key nor pair after the move and the
                                        ' delete.
                                        Assert.Equal("", iow.IR_Code(3, 2) & iow.IR_Code(2, 2))
                                        Forms.Start.CMC_Save.PerformClick()
                                        ' Row 4 is saved with an empty pair, the knob action and
                                        ' its code 4.
                                        Assert.Contains("IR_CODES: ;Drehrad Links;4", File.ReadAllText(SettingsFile))
                                        ' Abbrechen discards.
                                        Forms.Start.CMS_Config.PerformClick()
                                        ClickRow(Forms.ir_Config.DataGridView1, 3)
                                        Forms.ir_Config.TSMI_loeschen.PerformClick()
                                        ' Cancel must leave IR_Code as OK left it, undoing the
                                        ' delete on row 3.
                                        Forms.ir_Config.Cancel_Button.PerformClick()
                                        Assert.Equal("Hardware Taste 1", iow.IR_Code(3, 3))
                                    End Sub)
                       ' A key held by the very first row is found as well.
                       Fresh("MC1 INI DATEI" & vbCrLf & "IR_CODES: ;Hardware Taste 1;{F1}" & vbCrLf)
                       ' A two-entry table whose first entry {F1} lands on row 0, so row 1 is the
                       ' {F2} entry.
                       File.WriteAllText("mc1_ir.ini", "MC1 IR-INI DATEI" & vbCrLf & "{F1}|Hilfe" & vbCrLf & "{F2}|Umbenennen" & vbCrLf)
                       RunConnected(Sub()
                                        Forms.Start.CMS_Config.PerformClick()
                                        ClickRow(Forms.ir_Config.DataGridView1, 1)
                                        Answer = DialogResult.No
                                        Forms.ir_Config.TSMI_HardwareTaste1.PerformClick()
                                        ' The search for a row already holding the key must
                                        ' include row 0, whose text "Hilfe" is quoted.
                                        Assert.Contains("""Hilfe""", Messages.Single())
                                        ' No leaves row 1 without the key.
                                        Assert.Equal("", "" & Forms.ir_Config.DataGridView1.Rows(1).Cells(0).Value)
                                    End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Learning_takes_two_distinct_codes_smaller_toggle_first()
        OnUiThread(Sub()
                       Fresh()
                       RunConnected(Sub()
                                        Forms.Start.CMS_Config.PerformClick()
                                        ' Row 5 is opened for learning through the table's menu.
                                        ClickRow(Forms.ir_Config.DataGridView1, 5)
                                        Forms.ir_Config.TSMI_IRCode.PerformClick()
                                        Dim learn = Forms.ir_lernen
                                        Assert.True(learn.Visible)
                                        Report("1: 0C 10 01 00 00 00 00 00")
                                        ' Code byte 10 hex is 16 decimal, recorded with its toggle
                                        ' as "16|1".
                                        Assert.True(WaitFor(Function() learn.TB_IR_CODE1.Text = "16|1"))
                                        Report("1: 0C 10 01 00 00 00 00 00")
                                        Pump(300)
                                        ' A repeat with the same toggle is not taken as the second
                                        ' code, and OK stays off until two distinct codes are in.
                                        Assert.Equal("", learn.TB_IR_CODE2.Text)
                                        Assert.False(learn.OK_Button.Enabled)
                                        Report("1: 0C 10 00 00 00 00 00 00")
                                        ' The opposite toggle fills the second box.
                                        Assert.True(WaitFor(Function() learn.TB_IR_CODE2.Text = "16|0"))
                                        learn.clear_Button.PerformClick()
                                        Assert.Equal("", learn.TB_IR_CODE1.Text & learn.TB_IR_CODE2.Text)
                                        Assert.False(learn.OK_Button.Enabled)
                                        Report("1: 0C 11 01 00 00 00 00 00")
                                        ' Code 11 hex is 17; toggle 1 arrives first, yet the pair
                                        ' is stored smaller toggle first.
                                        Report("1: 0C 11 00 00 00 00 00 00")
                                        Assert.True(WaitFor(Function() learn.OK_Button.Enabled))
                                        learn.OK_Button.PerformClick()
                                        ' OK writes the pair into the remote column of the row
                                        ' being edited.
                                        Assert.Equal("17|0 / 17|1", Forms.ir_Config.DataGridView1.Rows(5).Cells(1).Value)
                                    End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Options_show_the_stored_values_OK_keeps_and_Abbrechen_discards()
        OnUiThread(Sub()
                       Fresh(Settings)
                       RunConnected(Sub()
                                        Forms.Start.TSM_Start.PerformClick()
                                        Dim options = Forms.startoptionen
                                        ' The dialog is filled from the globals read out of
                                        ' Settings.
                                        Assert.Equal("/opt/player", options.TB_FN_Start.Text)
                                        Assert.True(options.TB_FN_Start.Enabled)
                                        Assert.Equal(3D, options.NumericUpDown1.Value)
                                        Assert.True(options.CB_Beep.Checked)
                                        ' stopp_OK is absent from Settings, so its box is clear.
                                        Assert.False(options.CB_Stopp.Checked)
                                        options.CB_Start.Checked = False
                                        ' Unchecking start disables the path box at once.
                                        Assert.False(options.TB_FN_Start.Enabled)
                                        options.NumericUpDown1.Value = 5
                                        ' Cancel leaves the globals as they were, despite the
                                        ' edits.
                                        options.Cancel_Button.PerformClick()
                                        Assert.Equal(CheckState.Checked, iow.start_OK)
                                        Assert.Equal(3D, iow.whf)
                                        Forms.Start.TSM_Start.PerformClick()
                                        ' Read again after the dialog closed, as Forms may hand
                                        ' out a new instance.
                                        options = Forms.startoptionen
                                        options.CB_Start.Checked = False
                                        ' Checking CB_log sets log_off to Checked.
                                        options.CB_log.Checked = True
                                        options.NumericUpDown1.Value = 5
                                        options.OK_Button.PerformClick()
                                        Assert.Equal(CheckState.Unchecked, iow.start_OK)
                                        Assert.Equal(CheckState.Checked, iow.log_off)
                                        Assert.Equal(5D, iow.whf)
                                    End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub About_box_opens_and_closes()
        OnUiThread(Sub()
                       Fresh()
                       ' RunProgram, not RunConnected, since the about box does not wait for the
                       ' device.
                       RunProgram(Sub()
                                      Forms.Start.CMC_Info.PerformClick()
                                      Dim about = Forms.AboutBox
                                      Assert.True(about.Visible)
                                      about.OK_Button.PerformClick()
                                      ' OK must close the box, which the test sees as it becoming
                                      ' disposed.
                                      Assert.True(WaitFor(Function() about.IsDisposed))
                                  End Sub)
                   End Sub)
    End Sub
End Class

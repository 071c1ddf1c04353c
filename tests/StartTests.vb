Imports Microsoft.Win32

''' <summary>Start, device, keys, remote, quit and standby, run through Start.Main.</summary>
Public Class StartTests

    ''' <summary>
    ''' Each IR_CODES line holds a learned remote pair, a hardware key or knob action, and the code
    ''' of the row they go to; every input here sits on the row whose code is the digit it types, so
    ''' the typed text shows which input fired, e.g. the knob press on 8.
    ''' </summary>
    Private Const Assignments As String = "MC1 INI DATEI" & vbCrLf &
        "IR_CODES: ;Hardware Taste 1;1" & vbCrLf & "IR_CODES: 2|0 / 2|1;Hardware Taste 2;2" & vbCrLf &
        "IR_CODES: ;Hardware Taste 3;3" & vbCrLf & "IR_CODES: ;Hardware Taste 4;4" & vbCrLf &
        "IR_CODES: ;Drehrad Links;7" & vbCrLf & "IR_CODES: ;Drehrad Drücken;8" & vbCrLf &
        "IR_CODES: ;Drehrad Rechts;9" & vbCrLf &
        "IR_CODES: 5|0 / 5|1;;5" & vbCrLf

    ''' <summary>An executable that records each start in a marker file and then waits.</summary>
    Private Function ExternalProgram() As String
        ' A shell script, so these tests need /bin/sh; it appends one line per start to the
        ' marker, then sleeps 60 s so the process is still running when the test checks or kills
        ' it.
        Dim script = Path.Combine(Folder, "extern.sh")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo started >> " & Path.Combine(Folder, "extern.marker") & vbLf & "sleep 60" & vbLf)
        ' Waited for, so the script is executable before the program tries to start it.
        Process.Start("chmod", "+x " & script).WaitForExit()
        Return script
    End Function

    Private Function Starts() As Integer
        Dim marker = Path.Combine(Folder, "extern.marker")
        ' One line per start; 0 while the program has never been started.
        Return If(File.Exists(marker), File.ReadAllLines(marker).Length, 0)
    End Function

    <Fact>
    Public Sub Start_shows_splash_tray_and_table_then_starts_polling_and_the_external_program()
        OnUiThread(Sub()
                       Fresh()
                       ' start_OK: 1 asks the program to launch the script at start.
                       File.WriteAllText(SettingsFile, "MC1 INI DATEI" & vbCrLf & "FN_Start: " & ExternalProgram() & vbCrLf & "start_OK: 1" & vbCrLf)
                       RunProgram(Sub()
                                      Assert.True(Forms.StartScreen.Visible)
                                      Assert.True(Forms.Start.NotifyIcon.Visible)
                                      Assert.Equal("Taste 2 (abc)", iow.IR_Code(1, 2))
                                      Assert.Equal("2", iow.IR_Code(0, 2))
                                      Assert.Contains("Programmstart", LogText())
                                      Assert.True(WaitFor(Function() Starts() = 1))
                                      Assert.True(WaitFor(Function() Not Forms.StartScreen.Visible, 7000))
                                      Assert.True(Forms.Start.IR_Trigger.Enabled)
                                      ' Ends the script's 60 s sleep so it does not outlive the
                                      ' test.
                                      iow.ExterneAnwendung.Kill()
                                  End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Start_reports_a_missing_or_wrong_table()
        OnUiThread(Sub()
                       Fresh()
                       ' The relative path works because Fresh made the test folder the working
                       ' folder; each start must show exactly one message.
                       File.Delete("mc1_ir.ini")
                       RunProgram(Sub() Assert.Equal({"MC1_IR.INI nicht gefunden"}, Messages))
                       Fresh()
                       ' The header lacks the word DATEI that the accepted header "MC1 IR-INI
                       ' DATEI" has.
                       File.WriteAllText("mc1_ir.ini", "MC1 IR-INI" & vbCrLf & "1|Taste 1" & vbCrLf)
                       RunProgram(Sub() Assert.Equal({"MC1_IR.INI falsch"}, Messages))
                   End Sub)
    End Sub

    <Fact>
    Public Sub Device_is_set_up_once_it_is_connected()
        OnUiThread(Sub()
                       Fresh(connected:=False)
                       RunProgram(Sub()
                                      ' With no device file nothing can open; after 1.5 s the test
                                      ' window's menu item must still be off while Start_Trigger
                                      ' stays enabled.
                                      Pump(1500)
                                      Assert.False(Forms.Start.CMS_Ereignisanzeige.Enabled)
                                      Assert.True(Forms.Start.Start_Trigger.Enabled)
                                      ' The device appears while the program runs; within 3 s
                                      ' setup must finish, stop Start_Trigger and start IR_Trigger
                                      ' polling.
                                      File.WriteAllText(DeviceFile, "")
                                      Assert.True(WaitFor(Function() Forms.Start.CMS_Config.Enabled, 3000))
                                      Assert.True(Forms.Start.CMS_Ereignisanzeige.Enabled)
                                      Assert.False(Forms.Start.Start_Trigger.Enabled)
                                      Assert.True(Forms.Start.IR_Trigger.Enabled)
                                      ' The exact reports written at setup, in order: one on pipe
                                      ' 0, then two on pipe 1.
                                      Assert.Equal("0: 00 FF FE" & vbLf & "1: 0C 00 00 00 00 00 00 00" & vbLf & "1: 0C 01 00 00 00 00 00 00" & vbLf, Written())
                                      Assert.Contains("Hardware Seriennummer: 0000A1B2", LogText())
                                      Assert.Contains("Hardware Version: 1.0.2.1", LogText())
                                  End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Keys_and_knob_send_their_codes_once_per_press()
        OnUiThread(Sub()
                       Fresh(Assignments)
                       RunConnected(Sub()
                                        ' Keystrokes go to the focused window, so a text box in
                                        ' front collects what the program types.
                                        Dim box = FrontTextBox()
                                        ' Key 1 held over two reports, then keys 2, 3, 4 and the knob press.
                                        For Each state In {"FF EF", "FF EF", "FF FF", "F7 FF", "FB FF", "FD FF", "FF F7", "FF FF"}
                                            ' Pipe-0 reports carry two port bytes after 00; a
                                            ' clear bit is a pressed input and FF FF is all
                                            ' released, e.g. EF has bit 4 clear for key 1 and F7
                                            ' in the second byte is the knob press.
                                            Report("0: 00 " & state)
                                        Next
                                        ' Key 1 held over two reports types 1 only once, so only a
                                        ' change to pressed counts.
                                        Assert.True(WaitFor(Function() box.Text = "12348"), box.Text)
                                        ' Knob: the first detent of each direction is swallowed.
                                        For Each state In {"FB", "FF", "FB", "FF", "FD", "FF", "FD", "FF"}
                                            ' FB in the second byte turns the knob left (7), FD
                                            ' right (9); two detents in one direction yield one
                                            ' character.
                                            Report("0: 00 FF " & state)
                                        Next
                                        Assert.True(WaitFor(Function() box.Text = "1234879"), box.Text)
                                        ' Key 1 while bit 7 of its port is clear.
                                        Report("0: 00 FF 6F")
                                        Report("0: 00 FF FF")
                                        Assert.True(WaitFor(Function() box.Text = "12348791"), box.Text)
                                    End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Remote_sends_its_code_types_letters_by_multi_tap_and_repeats_a_held_key()
        OnUiThread(Sub()
                       Fresh(Assignments)
                       RunConnected(Sub()
                                        Dim box = FrontTextBox()
                                        ' Three presses of 2 within 800 ms, matched on either half of "2|0 / 2|1".
                                        For Each toggle In {"01", "00", "01"}
                                            ' Pipe-1 reports give the code in byte 1 and the
                                            ' toggle in byte 2; the toggle alternates as on a new
                                            ' press of the same key.
                                            Report("1: 0C 02 " & toggle & " 00 00 00 00 00")
                                            Pump(150)
                                        Next
                                        ' The box must end up holding only "b", not one character
                                        ' per press.
                                        Assert.True(WaitFor(Function() box.Text = "b"), box.Text)
                                        ' 5 held: its reports repeat only after whf = 1 s.
                                        Pump(900)
                                        Report("1: 0C 05 00 00 00 00 00 00")
                                        Pump(300)
                                        ' The same report 300 ms later counts as the key still
                                        ' held and types nothing.
                                        Assert.Equal("b5", box.Text)
                                        Report("1: 0C 05 00 00 00 00 00 00")
                                        Pump(300)
                                        Assert.Equal("b5", box.Text)
                                        ' This puts the next report 1000 ms after the previous
                                        ' one, so the held key repeats once.
                                        Pump(700)
                                        Report("1: 0C 05 00 00 00 00 00 00")
                                        Assert.True(WaitFor(Function() box.Text = "b55"), box.Text)
                                        ' 5 again 59.5 s after its last press, at an earlier point of its minute: no multi-tap.
                                        WaitFor(Function() Date.Now.Second > 0, 2000)
                                        ' Toggle 01 after 00 makes this a new press, not a held
                                        ' key.
                                        Report("1: 0C 05 01 00 00 00 00 00")
                                        Assert.True(WaitFor(Function() box.Text = "b555"), box.Text)
                                        Pump(59500)
                                        Report("1: 0C 05 00 00 00 00 00 00")
                                        Assert.True(WaitFor(Function() box.Text = "b5555"), box.Text)
                                    End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Quit_releases_the_keyboard_logs_closes_the_device_and_saves()
        OnUiThread(Sub()
                       Fresh(Assignments)
                       RunConnected(Sub()
                                        Forms.Start.CMS_Quit.PerformClick()
                                        Assert.EndsWith("0: 00 FF FF" & vbLf, Written())
                                        Assert.Contains("Programmende durch Benutzter", LogText())
                                        ' Product id 0 from the old handle shows the device is
                                        ' closed.
                                        Assert.Equal(0, iow.IowKitGetProductId(iow.iowHandles(0)))
                                        Assert.Contains("IR_CODES: ;Hardware Taste 1;1", File.ReadAllText(SettingsFile))
                                        ' Read through the m_Start field, since reading
                                        ' Forms.Start after the form is gone would make a new
                                        ' instance.
                                        Assert.False(Forms.m_Start.NotifyIcon.Visible)
                                    End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Standby_stops_and_resume_starts_again()
        OnUiThread(Sub()
                       Fresh()
                       ' stopp_OK: 1 makes standby end the external program as well.
                       File.WriteAllText(SettingsFile, "MC1 INI DATEI" & vbCrLf & "FN_Start: " & ExternalProgram() & vbCrLf & "start_OK: 1" & vbCrLf & "stopp_OK: 1" & vbCrLf)
                       RunConnected(Sub()
                                        ' Called directly with the event arguments the system
                                        ' would send on standby.
                                        Dateihandling.OnPowerModeChanged(Nothing, New PowerModeChangedEventArgs(PowerModes.Suspend))
                                        Assert.True(iow.ExterneAnwendung.WaitForExit(3000))
                                        Assert.False(Forms.Start.IR_Trigger.Enabled)
                                        Assert.Equal(0, iow.IowKitGetProductId(iow.iowHandles(0)))
                                        Dateihandling.OnPowerModeChanged(Nothing, New PowerModeChangedEventArgs(PowerModes.Resume))
                                        ' Right after resume the device is not set up again yet,
                                        ' so the table menu item stays off until setup repeats.
                                        Assert.False(Forms.Start.CMS_Config.Enabled)
                                        ' start_OK: 1 starts the script a second time on resume.
                                        Assert.True(WaitFor(Function() Starts() = 2))
                                        Assert.True(WaitFor(Function() Forms.Start.CMS_Config.Enabled, 3000))
                                        Assert.True(Forms.Start.IR_Trigger.Enabled)
                                        iow.ExterneAnwendung.Kill()
                                        ' Standby with the external program already ended still closes the device.
                                        iow.ExterneAnwendung.WaitForExit()
                                        Dateihandling.OnPowerModeChanged(Nothing, New PowerModeChangedEventArgs(PowerModes.Suspend))
                                        Assert.Equal(0, iow.IowKitGetProductId(iow.iowHandles(0)))
                                    End Sub)
                   End Sub)
    End Sub
End Class

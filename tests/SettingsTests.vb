''' <summary>Saving and loading mc1.ini, and the log.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub Saved_settings_are_read_back_at_the_next_start()
        OnUiThread(Sub()
                       Fresh()
                       ' RunConnected waits until the device is set up, so the values below are
                       ' saved by the same menu click a user would make.
                       RunConnected(Sub()
                                        iow.FN_Start = "/opt/player"
                                        iow.stopp_OK = CheckState.Checked
                                        iow.beep_on = CheckState.Checked
                                        iow.whf = 3
                                        iow.IR_Code(2, 5) = "5|0 / 5|1"
                                        iow.IR_Code(3, 5) = "Drehrad Drücken"
                                        Forms.Start.CMC_Save.PerformClick()
                                        Assert.Equal({"Einstellungen gespeichert."}, Messages)
                                    End Sub)
                       ' Read before Fresh, which makes a new folder and resets the start flags
                       ' and tables, so the second start sees only what this file holds.
                       Dim saved = File.ReadAllText(SettingsFile)
                       Fresh(saved)
                       RunProgram(Sub()
                                      Assert.Equal("/opt/player", iow.FN_Start)
                                      ' start_OK was never set, so Unchecked must survive the
                                      ' round trip as well.
                                      Assert.Equal(CheckState.Unchecked, iow.start_OK)
                                      Assert.Equal(CheckState.Checked, iow.stopp_OK)
                                      Assert.Equal(CheckState.Checked, iow.beep_on)
                                      Assert.Equal(3D, iow.whf)
                                      Assert.Equal("5|0 / 5|1", iow.IR_Code(2, 5))
                                      Assert.Equal("Drehrad Drücken", iow.IR_Code(3, 5))
                                      ' Row 4 was never assigned; joining its two cells gives ""
                                      ' whether they are Nothing or empty, so no assignment may
                                      ' leak onto it.
                                      Assert.Equal("", iow.IR_Code(3, 4) & iow.IR_Code(2, 4))
                                  End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Settings_file_rules_header_and_repeat_delay()
        OnUiThread(Sub()
                       Fresh()
                       ' The header ends in X instead of I, so load_ini must reject the file with
                       ' one message and leave whf at the 2 set beforehand.
                       File.WriteAllText(SettingsFile, "MC1 INI DATEX" & vbCrLf & "WHF: 3" & vbCrLf)
                       ' load_ini is called directly, so the path the program would set at start
                       ' is set here by hand.
                       iow.ini_datei = SettingsFile
                       iow.whf = 2
                       Dateihandling.load_ini()
                       Assert.Equal({"MC1.INI falsch"}, Messages)
                       Assert.Equal(2D, iow.whf)
                       ' A delay outside 1 to 5 s falls back to 1, one that is no number is ignored.
                       File.WriteAllText(SettingsFile, "MC1 INI DATEI" & vbCrLf & "WHF: 9" & vbCrLf)
                       Dateihandling.load_ini()
                       Assert.Equal(1D, iow.whf)
                       ' The later "x" line must not undo the valid 4 read before it.
                       File.WriteAllText(SettingsFile, "MC1 INI DATEI" & vbCrLf & "WHF: 4" & vbCrLf & "WHF: x" & vbCrLf)
                       Dateihandling.load_ini()
                       Assert.Equal(4D, iow.whf)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Log_lines_are_appended_unless_the_log_is_off()
        OnUiThread(Sub()
                       Fresh()
                       iow.dateipfad = Path.Combine(Folder, "MC1_Config")
                       iow.log_datei = Path.Combine(Folder, "MC1_Config", "log.ini")
                       Dateihandling.save_log("erste Zeile")
                       Dateihandling.save_log("zweite Zeile")
                       ' Split on both line ends so the count does not depend on which one
                       ' save_log writes; two calls must give exactly two lines.
                       Dim lines = LogText().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                       Assert.Equal(2, lines.Length)
                       ' Each entry is some non-empty prefix, then " : ", then the text.
                       Assert.Matches("^.+ : zweite Zeile$", lines(1))
                       iow.log_off = CheckState.Checked
                       Dateihandling.save_log("nicht geschrieben")
                       Assert.DoesNotContain("nicht geschrieben", LogText())
                   End Sub)
    End Sub
End Class

Public Class StartTests

    <Fact>
    Public Sub Start_shows_splash_and_tray_and_logs_start()
        OnUiThread(Sub()
                       Fresh()
                       RunProgram(Sub()
                                      Assert.True(Forms.StartScreen.Visible)
                                      Assert.True(Forms.Start.NotifyIcon.Visible)
                                      Assert.Equal("Taste 2 (abc)", iow.IR_Code(1, 2))
                                      Assert.Contains("Programmstart", LogText())
                                  End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Hardware_key_sends_its_code_once_per_press()
        OnUiThread(Sub()
                       Fresh("MC1 INI DATEI" & vbCrLf & "IR_CODES: ;Hardware Taste 1;5" & vbCrLf)
                       RunConnected(Sub()
                                        Dim box = FrontTextBox()
                                        Report("0: 00 FF EF")
                                        Pump(500)
                                        Report("0: 00 FF FF")
                                        Pump(300)
                                        Assert.Equal("5", box.Text)
                                    End Sub)
                   End Sub)
    End Sub
End Class

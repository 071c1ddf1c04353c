' Runs a tray application that turns IOW24 button, rotary-knob and infrared remote reports into
' keystrokes sent to the foreground window. Main builds the file paths, loads both ini files,
' shows the splash screen and starts a message loop with no main form. Timer_startscreen later
' closes the splash and starts the 50 ms IR_Trigger poll. Each poll drains the button pipe and the
' IR pipe of the first device handle and turns new presses into names or code strings. key_send
' looks these up in the IR_Code table and send_keys types them, while taste_ram, Butt_regler, tim
' and dklick carry edge detection, knob direction and multi-tap counts across ticks.
Imports Microsoft.Win32
Partial Public Class Start
    ''' <summary>
    ''' Row index for key_send's table scan; it is reset to 0 at each call, so its value between
    ''' calls means nothing.
    ''' </summary>
    Dim i As Integer


    ''' <summary>
    ''' STAThread puts the thread in a single-threaded apartment, which Windows Forms needs for
    ''' dialogs and the tray icon.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()

        ' All paths are set before the two load calls below use them; the IR ini comes from the
        ' current directory, not from APPDATA.
        dateipfad = Environ("APPDATA") + "\MC1_Config"
        ini_datei = dateipfad + "\mc1.ini"
        log_datei = dateipfad + "\log.ini"
        ir_ini_datei = CurDir() + "\mc1_ir.ini"
        ' whf is the hold-repeat window in seconds: IR_Trigger_Tick repeats an unchanged IR report
        ' only after whf * 1000 ms, so 1 gives one second.
        whf = 1

        load_ir_ini()
        load_ini()
        StartScreen.Show()

        ' Start here is the form's default instance; no form is passed to Application.Run, so the
        ' tray icon is the visible entry point.
        Start.NotifyIcon.ShowBalloonTip(10)
        ' Start_Trigger then calls IR_Steuerung.IR_Initial on each 1000 ms tick.
        Start.Start_Trigger.Enabled = True
        Start.Start_Trigger.Interval = 1000

        AddHandler SystemEvents.PowerModeChanged, AddressOf Dateihandling.OnPowerModeChanged

        ' start_OK and FN_Start are read after both ini loads, and the external program starts
        ' only if its file exists, so a missing path is skipped without a message.
        If start_OK = CheckState.Checked Then
            If System.IO.File.Exists(FN_Start) = True Then
                iow.ExterneAnwendung.StartInfo.FileName = FN_Start

                iow.ExterneAnwendung.Start()
            End If
        End If

        Start.CMS_Ereignisanzeige.Enabled = False
        Start.CMS_Config.Enabled = False

        save_log("Programmstart")


        ' Application.Run without a form keeps the message loop alive so timers and tray events
        ' fire; it returns only after Application.Exit, as called in CMS_Quit_Click.
        Application.Run()

    End Sub


    Private Sub CMS_Ereignisanzeige_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMS_Ereignisanzeige.Click

        MC1_Config.Show()

    End Sub

    Private Sub CMS_Quit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMS_Quit.Click

        ' The output report is written only while the handle reports an IOW24, and always before the
        ' device is closed below.
        If IowKitGetProductId(iowHandles(0)) = IOW24 Then
            ' Byte 0 leads, then 255 in each of the two following bytes, giving all bits set in
            ' the 3-byte report.
            data(0) = 0
            data(1) = 255
            data(2) = 255
            Res = IowKitWrite(iowHandles(0), 0, data(0), 3)

        End If

        save_log("Programmende durch Benutzter")
        ' The handle is closed after the final write above, so any write placed after this line
        ' would use a closed device.
        IowKitCloseDevice(iowHandles(0))
        save_ini()

        Me.Close()
        ' Clearing and hiding the icon removes the tray entry before Application.Exit ends the
        ' loop started in Main.
        NotifyIcon.Icon = Nothing
        NotifyIcon.Visible = False
        Application.Exit()

    End Sub

    Private Sub CMS_ServerAuswahl_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub CMC_Info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMC_Info.Click
        AboutBox.Show()


    End Sub

    Public Sub PlayBackgroundSoundFile()
        On Error Resume Next

        On Error GoTo 0
    End Sub

    Public Sub StopBackgroundSound()

        My.Computer.Audio.Stop()

    End Sub


    Private Sub NotifyIcon_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then


        End If


    End Sub

    Private Sub Timer_startscreen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_startscreen.Tick
        ' Disabling itself first makes this timer one-shot; the 50 ms poll starts only once the
        ' splash is closed.
        Timer_startscreen.Enabled = False
        StartScreen.Close()
        IR_Trigger.Enabled = True
        IR_Trigger.Interval = 50
    End Sub

    Private Sub CMS_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMS_Config.Click

        ir_Config.Show()
    End Sub

    Private Sub IR_Trigger_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IR_Trigger.Tick
        Dim TL_links As String
        Dim TL_rechts As String
        Dim Res As Integer

        ' Only a handle reporting IOW24 is polled; any other product id skips both read loops for
        ' this tick.
        Res = IowKitGetProductId(iowHandles(0))


        If Res = IOW24 Then
            ' Drains queued 3-byte button reports; the loop ends when a read returns 0 bytes, and
            ' the body also runs for that last read.
            Do
                Res = IowKitReadNonBlocking(iowHandles(0), 0, data(0), 3)
                ' Padded to eight digits, so the Mid positions below address fixed bits. For 255
                ' the string is "11111111" and position 4 is the bit worth 16.
                TL_links = Convert.ToString(data(1), 2).PadLeft(8, "0"c)
                TL_rechts = Convert.ToString(data(2), 2).PadLeft(8, "0"c)
                save_log("Hardwaretaste: " & TL_links & "/" & TL_rechts)

                ' Buttons are active low: a 0 bit while the latch in taste_ram is 0 sends once and
                ' sets the latch, and only a 1 bit clears it, so a held button fires once. Button
                ' 1 is bit 16 of the second byte; buttons 2 to 4 are bits 8, 4 and 2 of the first
                ' byte.
                If Mid(TL_rechts, 4, 1) = "0" And taste_ram(1) = 0 Then
                    taste_ram(1) = 1

                    key_send("Hardware Taste 1")


                ElseIf Mid(TL_rechts, 4, 1) = "1" Then
                    taste_ram(1) = 0


                End If
                If Mid(TL_links, 5, 1) = "0" And taste_ram(2) = 0 Then
                    taste_ram(2) = 1

                    key_send("Hardware Taste 2")


                ElseIf Mid(TL_links, 5, 1) = "1" Then
                    taste_ram(2) = 0

                End If
                If Mid(TL_links, 6, 1) = "0" And taste_ram(3) = 0 Then
                    taste_ram(3) = 1

                    key_send("Hardware Taste 3")


                ElseIf Mid(TL_links, 6, 1) = "1" Then
                    taste_ram(3) = 0
                End If
                If Mid(TL_links, 7, 1) = "0" And taste_ram(4) = 0 Then
                    taste_ram(4) = 1

                    key_send("Hardware Taste 4")


                ElseIf Mid(TL_links, 7, 1) = "1" Then
                    taste_ram(4) = 0

                End If

                ' The knob press uses bit 8 of the second byte with the same latch, kept in
                ' taste_ram(7).
                If Mid(TL_rechts, 5, 1) = "0" And taste_ram(7) = 0 Then
                    taste_ram(7) = 1

                    key_send("Drehrad Drücken")


                ElseIf Mid(TL_rechts, 5, 1) = "1" Then
                    taste_ram(7) = 0

                End If
                ' Both knob bits high (values 4 and 2) arm Butt_regler; the next 0 on either bit
                ' picks a direction and disarms, so each step from rest counts once.
                If Mid(TL_rechts, 6, 2) = "11" Then
                    Butt_regler = True
                End If
                ' A step is sent only when it matches the direction stored in taste_ram(9) by the
                ' step before, so the first step after a reversal only records 1 for left. If both
                ' bits read 0 together, this branch runs first and disarms, and the right branch
                ' is skipped.
                If Mid(TL_rechts, 6, 1) = "0" And Butt_regler = True Then
                    If taste_ram(9) = 1 Then
                        key_send("Drehrad Links")
                    End If
                    taste_ram(9) = 1
                    Butt_regler = False

                End If
                ' Same rule for the right direction, stored as 2.
                If Mid(TL_rechts, 7, 1) = "0" And Butt_regler = True Then
                    If taste_ram(9) = 2 Then
                        key_send("Drehrad Rechts")
                    End If
                    taste_ram(9) = 2
                    Butt_regler = False

                End If

            Loop Until Res = 0

            ' Drains the IR pipe in 8-byte reports; only full reads, where Res is 8, are handled.
            Do
                Res = IowKitReadNonBlocking(iowHandles(0), 1, data_IR(0), 8)
                If Res = 8 Then
                    If beep_on = CheckState.Checked Then
                        System.Media.SystemSounds.Beep.Play()
                    End If
                    save_log("IR: " & data_IR(1) & "|" & data_IR(2))


                    ' A data_IR(2) that differs from taste_ram(8) counts as a new press; an
                    ' unchanged one is treated as a held key in the ElseIf below.
                    If data_IR(0) = 12 And data_IR(2) <> taste_ram(8) Then

                        taste_ram(8) = data_IR(2)
                        ' ertse Taste gedrückt Schnellerkennung aktiv
                        If tim + 800 > zeit() And taste_ram(10) = data_IR(1) Then

                            ' The same code within 800 ms of the last press raises dklick, which
                            ' send_keys uses for multi-tap letters. Example: key 2 pressed three
                            ' times quickly types 2, then backspace and a, then backspace and b.
                            dklick = dklick + 1
                            key_send(data_IR(1) & "|" & data_IR(2))

                            ' mehrdeutig weil IR Geschwidigkeit

                        Else
                            ' erste Drückung einfacher Klick
                            dklick = 0
                            ' taste_ram(10) keeps the code of this first press, for comparison
                            ' with the next one.
                            taste_ram(10) = data_IR(1)

                            key_send(data_IR(1) & "|" & data_IR(2))


                        End If
                        ' tim restarts on every new press, so each quick press opens a fresh 800
                        ' ms window.
                        tim = zeit()

                    ElseIf data_IR(0) = 12 And data_IR(2) = taste_ram(8) And tim + (whf * 1000) < zeit() Then
                        ' A held key is sent again only after whf * 1000 ms since tim; tim is not
                        ' updated here, so past the window each further identical report sends,
                        ' with dklick at 0 so it types plainly.
                        taste_ram(8) = data_IR(2)


                        dklick = 0
                        key_send(data_IR(1) & "|" & data_IR(2))

                    End If
                End If

            Loop Until Res = 0
        End If
    End Sub
    Private Sub key_send(ByVal taste As String)

        ' Scans rows from 0 until column 1 is empty; the first matching row wins and its column 0
        ' goes to send_keys. A row matches if column 3 equals taste, if column 2 starts with
        ' taste, or if taste first appears two characters after the first slash in column 2, such
        ' as position 5 in "A / B". The prefix rule lets "1|2" match a row reading "1|23".
        i = 0
        Do Until IR_Code(1, i) = ""

            If IR_Code(3, i) = taste Then
                send_keys(IR_Code(0, i))
                Exit Sub
            ElseIf (InStr(IR_Code(2, i), taste)) = 1 Then
                send_keys(IR_Code(0, i))
                Exit Sub
            ElseIf InStr(IR_Code(2, i), "/") > 0 And InStr(IR_Code(2, i), taste) = InStr(IR_Code(2, i), "/") + 2 Then
                send_keys(IR_Code(0, i))
                Exit Sub
            End If
            i = i + 1

        Loop
    End Sub
    Private Sub send_keys(ByVal code As String)
        ' An IR first press or held repeat has dklick set to 0 beforehand, so it takes the Else
        ' branch and types code unchanged.
        If dklick > 0 Then

            ' Each quick repeat sends backspace to erase the previous character and types the next
            ' one; past the last letter dklick resets to 0 and the digit returns, so key 2 cycles
            ' 2, a, b, c, ä, 2, a.
            Select Case code

                Case "2"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}a")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}b")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}c")
                    End If
                    If dklick = 4 Then
                        SendKeys.SendWait("{BACKSPACE}ä")
                    End If
                    If dklick > 4 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}2")
                    End If
                Case "3"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}d")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}e")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}f")
                    End If

                    If dklick > 3 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}3")
                    End If
                Case "4"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}g")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}h")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}i")
                    End If
                    If dklick > 3 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}4")
                    End If

                Case "5"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}j")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}k")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}l")
                    End If
                    If dklick > 3 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}5")
                    End If

                Case "6"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}m")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}n")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}o")
                    End If
                    If dklick = 4 Then
                        SendKeys.SendWait("{BACKSPACE}ö")
                    End If
                    If dklick > 4 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}6")
                    End If

                Case "7"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}p")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}q")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}r")
                    End If
                    If dklick = 4 Then
                        SendKeys.SendWait("{BACKSPACE}s")
                    End If
                    If dklick > 4 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}7")
                    End If

                Case "8"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}t")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}u")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}v")
                    End If
                    If dklick = 4 Then
                        SendKeys.SendWait("{BACKSPACE}ü")
                    End If
                    If dklick > 4 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}8")
                    End If

                Case "9"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}w")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}x")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}y")
                    End If
                    If dklick = 4 Then
                        SendKeys.SendWait("{BACKSPACE}z")
                    End If
                    If dklick > 4 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}9")
                    End If

                ' Key 0 alternates between a space and 0.
                Case "0"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE} ")
                    End If

                    If dklick > 1 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}0")
                    End If

                ' Key * cycles through -, ., :, /, \ and back to *.
                Case "*"
                    If dklick = 1 Then
                        SendKeys.SendWait("{BACKSPACE}-")
                    End If
                    If dklick = 2 Then
                        SendKeys.SendWait("{BACKSPACE}.")
                    End If
                    If dklick = 3 Then
                        SendKeys.SendWait("{BACKSPACE}:")
                    End If
                    If dklick = 4 Then
                        SendKeys.SendWait("{BACKSPACE}/")
                    End If
                    If dklick = 5 Then
                        SendKeys.SendWait("{BACKSPACE}\")
                    End If
                    If dklick > 5 Then
                        dklick = 0
                        SendKeys.SendWait("{BACKSPACE}*")
                    End If

                ' Codes outside this keypad set are typed as they stand, with no backspace, even
                ' during a quick repeat.
                Case Else
                    SendKeys.SendWait(code)

            End Select


        Else
            SendKeys.SendWait(code)

        End If


    End Sub

    Private Sub TSM_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_Start.Click

        startoptionen.Show()
    End Sub

    Private Sub Start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CMC_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMC_Save.Click
        ' Writes the current settings on demand, the same save_ini call made on quit.
        save_ini()
        MsgBox("Einstellungen gespeichert.")
    End Sub
    ''' <summary>
    ''' Returns the time in milliseconds on a clock that does not restart, so the 800 ms and whf
    ''' windows hold across the turn of a minute.
    ''' </summary>
    Private Function zeit() As Long
        Return DateTime.UtcNow.Ticks \ TimeSpan.TicksPerMillisecond
    End Function

    Private Sub Start_Trigger_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start_Trigger.Tick
        ' Runs on the 1000 ms interval Main set for Start_Trigger.
        IR_Steuerung.IR_Initial()
    End Sub
End Class

''' <summary>
''' Watches an IOW24 device through the shared handle iowHandles(0) and shows what it reports. A 50
''' ms Button_Timer reads every queued report from the port pipe and turns each key bit into a
''' picture. It then reads the IR pipe and names each received code from the RC5_Klartext table that
''' Load fills. While the form is open Start.IR_Trigger is turned off, and closing the form turns it
''' back on. The checkbox writes one of two fixed patterns to the port and reads the port back.
''' </summary>
Friend Class MC1_Config

    ''' <summary>
    ''' Stops Start.IR_Trigger and starts Button_Timer, both at 50 ms, then fills the command text
    ''' table. Entries 41, 43, 47 and 58 are not set here, so a received code with one of those
    ''' values shows whatever text that entry already held.
    ''' </summary>
    Private Sub MC1_Config_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ReadLabel.Text = IOW24_Serial
        LBL_Version.Text = IOW24_Version

        Start.IR_Trigger.Enabled = False
        Start.IR_Trigger.Interval = 50

        Button_Timer.Enabled = True
        Button_Timer.Interval = 50


        ' IR_Zähler is not declared in this file. Codes 0 to 9 get a generated text, so code 7
        ' reads "Zifferntaste 7".
        For IR_Zähler = 0 To 9
            RC5_Klartext(IR_Zähler) = "Zifferntaste " & IR_Zähler
        Next

        '10 - 63 RC5 commands
        RC5_Klartext(10) = "Select Track / Time"
        RC5_Klartext(11) = "Recall"
        RC5_Klartext(12) = "An / Aus / Standby"
        RC5_Klartext(13) = "Mute"
        RC5_Klartext(14) = "Ideal / PP, Voreinstellungen"
        RC5_Klartext(15) = "Display"
        RC5_Klartext(16) = "Lautstärke +"
        RC5_Klartext(17) = "Lautstärke -"
        RC5_Klartext(18) = "Helligkeit +"
        RC5_Klartext(19) = "Helligkeit -"
        RC5_Klartext(20) = "Farbe +"
        RC5_Klartext(21) = "Farbe -"
        RC5_Klartext(22) = "Bässe +"
        RC5_Klartext(23) = "Bässe -"
        RC5_Klartext(24) = "Höhen +"
        RC5_Klartext(25) = "Höhen -"
        RC5_Klartext(26) = "Balance(rechts)"
        RC5_Klartext(27) = "Balance(links)"
        RC5_Klartext(28) = "Random"
        RC5_Klartext(29) = "Repeat"
        RC5_Klartext(30) = "Skip + / Search"
        RC5_Klartext(31) = "Programm"
        RC5_Klartext(32) = "Kanal +"
        RC5_Klartext(33) = "Kanal - / Enter"
        RC5_Klartext(34) = "Quickview"
        RC5_Klartext(35) = "I/II / Display"
        RC5_Klartext(36) = "Skip - / Stereo / Mono"
        RC5_Klartext(37) = " Surround(Mode)"
        RC5_Klartext(38) = "Timer(off)"
        RC5_Klartext(39) = "Balance(Rear)"
        RC5_Klartext(40) = "Balance(Front)"
        RC5_Klartext(42) = "Uhrzeit"
        RC5_Klartext(44) = "Search -"
        RC5_Klartext(45) = "Open / Close"
        RC5_Klartext(46) = "Search +"
        RC5_Klartext(48) = "Pause"
        RC5_Klartext(49) = "Cancel / Erase"
        RC5_Klartext(50) = "Rewind"
        RC5_Klartext(51) = "Go to"
        RC5_Klartext(52) = "FF"
        RC5_Klartext(53) = "Play"
        RC5_Klartext(54) = "Stop"
        RC5_Klartext(55) = "Recording"
        RC5_Klartext(56) = "Connect / AV"
        RC5_Klartext(57) = "Disconnect"
        RC5_Klartext(59) = "A(-B / Helligkeit)"
        RC5_Klartext(60) = "Videotext(Umschaltung)"
        RC5_Klartext(61) = "System(Standby)"
        RC5_Klartext(62) = "System Select / Digital / Analog Soundtrack"
        RC5_Klartext(63) = "von Videotext nach TV (Umschaltung)"

    End Sub

    ''' <summary>
    ''' Undoes Load's timer setup: this form stops polling and the Start form's IR timer runs again.
    ''' </summary>
    Private Sub MC1_Config_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Button_Timer.Enabled = False
        Button_Timer.Interval = 50

        Start.IR_Trigger.Enabled = True
        Start.IR_Trigger.Interval = 50
    End Sub

    ''' <summary>
    ''' Reads only when the first handle reports the IOW24 product id. Refresh repaints the status
    ''' text before the read of one three-byte report into the shared data array.
    ''' </summary>
    Private Sub ReadButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim product_id As Integer
        Dim Res As Integer

        product_id = IowKitGetProductId(iowHandles(0))
        If product_id = IOW24 Then

            ReadLabel.Text = "Reading from IOW"
            ReadLabel.Refresh()

            ' Read 2 Bytes of Port Data
            Res = IowKitReadNonBlocking(iowHandles(0), 0, data(0), 3)

            For zaehler As Integer = 0 To 2
            Next zaehler
        End If ' IOW 24


    End Sub

    Private Sub WriteButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The tick has three steps. It hides the pictures that only last one tick, drains the port
    ''' pipe, then drains the IR pipe. Nothing happens after the hiding step unless the device is an
    ''' IOW24.
    ''' </summary>
    Private Sub Button_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Timer.Tick
        Dim TL_links, TL_rechts As String
        Dim Res As Integer
        Dim product_id As Integer

        ' Both direction pictures and the IR indicator are hidden at the start of every tick, so a
        ' shown one stays for at most one interval of 50 ms.
        If PB_Butt5_links.Visible Then
            PB_Butt5_links.Visible = False
        End If

        If PB_Butt5_rechts.Visible Then
            PB_Butt5_rechts.Visible = False
        End If

        If Not PB_IR_Auge.Visible = False Then
            PB_IR_Auge.Visible = False

        End If

        data(0) = 0
        product_id = IowKitGetProductId(iowHandles(0))

        If Not product_id = IOW24 Then
        Else
            ' Mit den Tasten blinken wir
            Do
                ' Read 2 Bytes of Port Data
                Res = IowKitReadNonBlocking(iowHandles(0), 0, data(0), 3)

                ' Padded to eight digits, so the Mid positions below address fixed bits: for &HEF the
                ' text is "11101111" and for &H6F "01101111", and position 4 is bit 4 in both.
                TL_links = Convert.ToString(data(1), 2).PadLeft(8, "0"c)
                TL_rechts = Convert.ToString(data(2), 2).PadLeft(8, "0"c)

                TB_BIN_E0.Text = TL_links
                TB_BIN_E1.Text = TL_rechts

                ' Nur an blinken wenn Taste gedrückt abschalten wenn nicht

                If Mid(TL_rechts, 4, 1) = "1" Then
                    If PB_Butt1.Visible Then
                        PB_Butt1.Visible = False
                    End If
                End If

                If Mid(TL_rechts, 4, 1) = "0" Then
                    If PB_Butt1.Visible = False Then
                        PB_Butt1.Visible = True
                    End If
                End If

                '''''''''''''''''''''''''''

                If Mid(TL_links, 5, 1) = "1" Then
                    If PB_Butt2.Visible Then
                        PB_Butt2.Visible = False
                    End If
                End If

                If Mid(TL_links, 5, 1) = "0" Then
                    If PB_Butt2.Visible = False Then
                        PB_Butt2.Visible = True
                    End If
                End If

                '''''''''''''''''''''''''''

                If Mid(TL_links, 6, 1) = "1" Then
                    If PB_Butt3.Visible Then
                        PB_Butt3.Visible = False
                    End If
                End If

                If Mid(TL_links, 6, 1) = "0" Then
                    If PB_Butt3.Visible = False Then
                        PB_Butt3.Visible = True
                    End If
                End If

                '''''''''''''''''''''''''''

                If Mid(TL_links, 7, 1) = "1" Then
                    If PB_Butt4.Visible Then
                        PB_Butt4.Visible = False
                    End If
                End If

                If Mid(TL_links, 7, 1) = "0" Then
                    If PB_Butt4.Visible = False Then
                        PB_Butt4.Visible = True
                    End If
                End If

                '''''''''''''''''''''''''''

                ' An/Aus
                If Mid(TL_rechts, 5, 1) = "1" Then
                    If PB_Butt5.Visible Then
                        PB_Butt5.Visible = False
                    End If
                End If

                If Mid(TL_rechts, 5, 1) = "0" Then
                    If PB_Butt5.Visible = False Then
                        PB_Butt5.Visible = True
                    End If
                End If


                ' Gas/Z 
                If Mid(TL_rechts, 6, 2) = "11" Then
                    Butt_regler = True
                End If

                ' Gas
                If Mid(TL_rechts, 6, 1) = "0" And Butt_regler = True Then
                    If PB_Butt5_links.Visible = False Then
                        PB_Butt5_links.Visible = True
                    End If
                    Butt_regler = False
                End If

                ' Zacken
                If Mid(TL_rechts, 7, 1) = "0" And Butt_regler = True Then
                    If PB_Butt5_rechts.Visible = False Then
                        PB_Butt5_rechts.Visible = True
                    End If
                    Butt_regler = False
                End If

            Loop Until (Res = 0)

            ' Reads the IR pipe until it is empty. Only complete eight-byte reports whose first
            ' byte is 12 change the display.
            Do
                ' Read IR Data
                Res = IowKitReadNonBlocking(iowHandles(0), 1, data_IR(0), 8)
                If Res = 8 Then
                    If data_IR(0) = 12 Then

                        PB_IR_Auge.Visible = True
                        LBL_IR_Code.Text = "IR-Code: " & data_IR(1) & " | " & data_IR(2)
                        ' Byte 1 selects the text from the table filled in Load, so a byte of 16
                        ' shows "Lautstärke +". The trailing spaces pad the label text.
                        LBL_IR_Klartext.Text = RC5_Klartext(data_IR(1)) & "                    "

                    End If
                End If

            Loop Until (Res = 0)

        End If

    End Sub

    ''' <summary>
    ''' Exactly one of the two blocks runs per change. Checked writes &amp;HFF and &amp;HFE, and
    ''' unchecked writes &amp;HFF and &amp;HFF. The two patterns differ only in bit 0 of the second
    ''' port byte. Both blocks write report id 0 with two data bytes, then read one report back to
    ''' show the result.
    ''' </summary>
    Private Sub CB_Enabled_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Enabled.CheckedChanged
        Dim Res As Integer
        Dim product_id As Integer
        If CB_Enabled.Checked = True Then
            product_id = IowKitGetProductId(iowHandles(0))
            If product_id = IOW24 Then
                data(0) = 0
                data(1) = &HFF
                data(2) = &HFE
                Res = IowKitWrite(iowHandles(0), 0, data(0), 3)
                ' IowKitWrite returns the number of bytes written, so any result other than 3 is
                ' reported. The code then goes on to set the text fields and read back anyway.
                If Not Res = 3 Then
                    MsgBox("Write to IOW failed!", , "Error")
                End If

                TextVal1.Text = "FF"
                TextVal2.Text = "FE"

                ' Read 2 Bytes of Port Data
                Res = IowKitReadNonBlocking(iowHandles(0), 0, data(0), 3)

                ' These strings are not padded, unlike in the tick. For example, &H6F shows as
                ' "1101111" with seven digits, until the next tick overwrites it with the padded
                ' form.
                TB_BIN_E0.Text = Convert.ToString(data(1), 2)
                TB_BIN_E1.Text = Convert.ToString(data(2), 2)

            Else

            End If


        End If


        If CB_Enabled.Checked = False Then
            product_id = IowKitGetProductId(iowHandles(0))

            If product_id = IOW24 Then
                data(0) = 0
                data(1) = &HFF
                data(2) = &HFF
                Res = IowKitWrite(iowHandles(0), 0, data(0), 3)
                If Not Res = 3 Then
                    MsgBox("Write to IOW failed!", , "Error")
                End If

                TextVal1.Text = "FF"
                TextVal2.Text = "FF"

                ' Read 2 Bytes of Port Data
                Res = IowKitReadNonBlocking(iowHandles(0), 0, data(0), 3)

                TB_BIN_E0.Text = Convert.ToString(data(1), 2)
                TB_BIN_E1.Text = Convert.ToString(data(2), 2)

            End If


        End If

    End Sub

    Private Sub BT_Config_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class

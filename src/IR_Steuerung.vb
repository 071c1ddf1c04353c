Module IR_Steuerung

    Sub IR_Initial()
        ' Die Funktion initialisiert die Datenstrukturen, öffnet das Device, gibt
        ' Informationen auf den Bildschirm aus und liest die Initialwerte ein.
        ' Am Ende wird noch der Timer für die Triggerung der CMS Ereignisanzeige
        ' am MC1 eingeschaltet.
        '
        ' Note: must be called before any other API functions will work.


        Dim i As Integer
        Dim Product As Integer
        Dim Res As Integer
        Dim serial_string() As Byte
        ReDim serial_string(18)

        ' Open the IOW24
        iowHandles(0) = IowKitOpenDevice()
        ' If the IOW24 isn´t connected,no further programstart
        ' may be possible
        If iowHandles(0) = 0 Then Exit Sub
        ' log zur Doku lassen:
        save_log("IR wurde initialisiert")

        Start.Start_Trigger.Enabled = False

        ' Get the number of IOW24 connected
        numIows = IowKitGetNumDevs()

        ' IOWKitGetNumDevs() is also possible but might
        ' create one or more handles depending on the number of
        ' devices connected. You then have to find all handles using
        ' IowKitGetDeviceHandle(). To avoid this inconsistent state
        ' we are trying to find the first handle by IowKitOpenDevice().
        For i = 2 To numIows
            ' Slot 0 already holds the handle from IowKitOpenDevice, so devices 2 to numIows fill
            ' slots 1 onward; with one device the loop does not run.
            iowHandles(i - 1) = IowKitGetDeviceHandle(i)
        Next i

        'read the serial number of the IOWKit, the serial number is a
        'unicode string so we can use normal unicode functions to decode
        'them
        i = IowKitGetSerialNumber(iowHandles(0), serial_string(0))
        ' Encoding.Unicode reads the buffer as UTF-16 little endian, two bytes per character, up to
        ' the terminating NUL.
        IOW24_Serial = "Hardware Seriennummer: " + System.Text.Encoding.Unicode.GetString(serial_string).Split(ChrW(0))(0)

        IOW24_Version = "Hardware Version: " & Mid(Hex(IowKitGetRevision(iowHandles(0))), 1, 1) & "." & Mid(Hex(IowKitGetRevision(iowHandles(0))), 2, 1) & "." & Mid(Hex(IowKitGetRevision(iowHandles(0))), 3, 1) & "." & Mid(Hex(IowKitGetRevision(iowHandles(0))), 4, 1)

        save_log(IOW24_Serial)
        save_log(IOW24_Version)

        'read firmware version of the devices connected

        Product = IowKitGetProductId(iowHandles(0))

        ' Only this product ID gets the IR setup and has the triggers enabled.
        If Product = IOW24 Then
            '////////////////////////////////////////////////////////////////////
            ' Eintragen der Values in eeprom von Config f. IR - Dekodierung
            ' am MC1
            '
            '
            ' SPI-Mode einschalter, damit am Ausgang von PortC Clk und Data
            ' für die IR-Dekodierung rauskommen. Außerdem manche Bits in
            ' Config für IR-Mode einstellen:
            '////////////////////////////////////////////////////////////////////

            data(0) = 0     ' Setup Config aufrufen
            data(1) = &HFF  ' tmp zur vorübergehenden Merkhilfe für Originalconfigs (lesen gibt Configdaten)
            data(2) = &HFE  ' Configdaten - zum Testen ir_Config mit Verify = on
            Res = IowKitWrite(iowHandles(0), 0, data(0), 3)
            ' A short write skips the IR setup, but the triggers below are still enabled.
            If Res <> 3 Then
                MsgBox("Schreibfehler bei der Kommunikation mit dem MC1", MsgBoxStyle.OkOnly, "Error")
            Else
                ' Config zurücklesen
                Res = IowKitReadNonBlocking(iowHandles(0), 0, data(0), 3)

                ' leeren IR-Sendepuffer an MC1 und das Lesen der Daten einschalten
                ' Replaymode = Lesen ein, ContMode = Senden ein :
                data_IR(0) = &HC
                data_IR(1) = &H0
                data_IR(3) = &H0
                ' The first &HC report with byte 1 = 0 clears the send buffer, then the second
                ' with byte 1 = 1 switches the modes on.
                Res = IowKitWrite(iowHandles(0), 1, data_IR(0), 8)

                ' Replaymode und Continuous Live Trace Mode einschalten
                data_IR(0) = &HC
                data_IR(1) = &H1
                data_IR(3) = &H0
                Res = IowKitWrite(iowHandles(0), 1, data_IR(0), 8)
            End If

            'CMS Trigger einschalten
            Start.IR_Trigger.Enabled = True
            ' Same 50 ms period as the dialog's IR_Abfragen timer.
            Start.IR_Trigger.Interval = 50
            Start.CMS_Ereignisanzeige.Enabled = True
            Start.CMS_Config.Enabled = True

        End If

    End Sub

End Module

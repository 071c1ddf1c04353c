' Reads and writes the program's settings and its infrared code table as line-based text files,
' and reacts when the computer sleeps or wakes. load_ir_ini fills IR_Code from the IR file,
' putting a name in column 0 and a text in column 1. load_ini then matches saved IR_CODES lines to
' rows by that name and fills columns 2 and 3, so it depends on load_ir_ini having run first.
' save_ini writes the settings and those code columns back. All parsing shares the module fields
' below, so these routines must not run interleaved.
Imports Microsoft.Win32

Module Dateihandling

    ''' <summary>
    ''' Shared scratch state: i is the row index in every loop over IR_Code, and IRC, HWT and TTB
    ''' carry one parsed code entry from load_ini into code_eintragen.
    ''' </summary>
    Private i, x As Integer
    Private rest, txt As String
    Private IRC, HWT, TTB As String


    Public Function FileExists(ByVal FileName As String) As Boolean
        ' Purpose : Return True if the file exists, even if it is hidden.
        On Error Resume Next
        ' A missing path makes GetAttr raise an error, and the result then stays False. Hidden
        ' files count: a file whose only attribute is Hidden masks to 0, giving True.
        FileExists = (GetAttr(FileName) And (vbDirectory Or vbVolume)) = 0
    End Function

    Public Function DirExists(ByVal DirectoryName As String) As Boolean
        On Error Resume Next
        DirExists = (GetAttr(DirectoryName) And vbDirectory) = vbDirectory
    End Function

    Public Sub save_ini()

        If DirExists(dateipfad) = False Then
            System.IO.Directory.CreateDirectory(dateipfad)
        End If

        ' Append False truncates the file, so the settings are rewritten from scratch. load_ini
        ' checks the first 13 characters of this header.
        My.Computer.FileSystem.WriteAllText(ini_datei, "MC1 INI DATEI : Last Change " & Date.Today & vbNewLine, False)
        My.Computer.FileSystem.WriteAllText(ini_datei, "FN_Start: " & FN_Start & vbNewLine, True)
        ' load_ini treats only the text 1 as checked for these flags.
        My.Computer.FileSystem.WriteAllText(ini_datei, "start_OK: " & CStr(start_OK) & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(ini_datei, "stopp_OK: " & CStr(stopp_OK) & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(ini_datei, "beep_on: " & CStr(beep_on) & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(ini_datei, "log_off: " & CStr(log_off) & vbNewLine, True)
        My.Computer.FileSystem.WriteAllText(ini_datei, "WHF: " & whf & vbNewLine, True)

        My.Computer.FileSystem.WriteAllText(ini_datei, "## Hardware / Softwaretasten" & vbNewLine, True)

        i = 0
        ' The table ends at the first row whose column 1 is empty. Entries are written as column
        ' 2;column 3;name, the order in which load_ini splits them into IRC, HWT and TTB.
        While IR_Code(1, i) <> ""
            If (IR_Code(0, i) <> "") And ((IR_Code(2, i) <> "") Or (IR_Code(3, i) <> "")) Then
                My.Computer.FileSystem.WriteAllText(ini_datei, "IR_CODES: " & IR_Code(2, i) & ";" & IR_Code(3, i) & ";" & IR_Code(0, i) & vbNewLine, True)
            End If
            i = i + 1
        End While

    End Sub

    Sub load_ini()

        If FileExists(ini_datei) Then

            rest = My.Computer.FileSystem.ReadAllText(ini_datei)


            ' Entry - Sub

            If Mid(rest, 1, 13) = "MC1 INI DATEI" Then

                ' Each pass cuts the first line off rest. A last line is read only if a line break
                ' follows it, which save_ini always writes.
                While InStr(rest, vbNewLine) <> 0

                    txt = Trim(Mid(rest, 1, InStr(rest, vbNewLine) - 1))
                    rest = Trim(Mid(rest, (InStr(rest, vbNewLine) + 2)))

                    If Mid(txt, 1, 9) = "FN_Start:" Then
                        FN_Start = Trim(Mid(txt, 10))
                    End If

                    If Mid(txt, 1, 9) = "start_OK:" Then
                        ' Any value other than 1 leaves the flag unchanged, so loading can switch
                        ' a setting on but never off.
                        If Trim(Mid(txt, 10)) = "1" Then start_OK = CheckState.Checked
                    End If

                    If Mid(txt, 1, 9) = "stopp_OK:" Then
                        If Trim(Mid(txt, 10)) = "1" Then stopp_OK = CheckState.Checked
                    End If

                    If Mid(txt, 1, 8) = "beep_on:" Then
                        If Trim(Mid(txt, 9)) = "1" Then beep_on = CheckState.Checked
                    End If

                    If Mid(txt, 1, 8) = "log_off:" Then
                        If Trim(Mid(txt, 9)) = "1" Then log_off = CheckState.Checked
                    End If

                    If Mid(txt, 1, 4) = "WHF:" Then
                        If IsNumeric(Trim(Mid(txt, 5))) Then
                            whf = Convert.ToDecimal(Trim(Mid(txt, 5)))
                            ' Only values from 1 to 5 are kept. For example, 7 becomes 1 and 3
                            ' stays 3. Non-numeric text leaves whf as it was.
                            If (whf < 1) Or (whf > 5) Then
                                whf = 1
                            End If
                        End If
                    End If


                    ' Code-Eintrag

                    If Mid(txt, 1, 9) = "IR_CODES:" Then

                        txt = Trim(Mid(txt, 10))

                        ' Example: A1;B2;Play gives IRC A1 and leaves B2;Play. Then ;B2;Play with
                        ' an empty first field gives IRC as an empty string.
                        x = InStr(txt, ";")

                        If x > 0 Then
                            If x > 1 Then
                                IRC = Trim(Mid(txt, 1, (x - 1)))
                                txt = Trim(Mid(txt, x + 1))
                            Else
                                IRC = ""
                                txt = Trim(Mid(txt, 2))
                            End If
                        End If

                        x = InStr(txt, ";")

                        ' Second split: B2;Play gives HWT B2 and TTB Play, while ;Play gives an
                        ' empty HWT. Without a semicolon both stay empty, and no row is updated.
                        If (x > 0) And (Len(txt) > 1) Then
                            If x > 1 Then
                                HWT = Trim(Mid(txt, 1, (x - 1)))
                                TTB = Trim(Mid(txt, (x + 1)))
                            Else
                                HWT = ""
                                TTB = Trim(Mid(txt, 2))
                            End If
                        Else
                            HWT = ""
                            TTB = ""
                        End If

                    End If

                    If TTB <> "" Then

                        code_eintragen()

                    End If


                End While

            Else
                ' A wrong header loads nothing and only shows a message.
                MsgBox("MC1.INI falsch")
            End If

        End If

    End Sub

    Private Sub code_eintragen()

        i = 0
        ' Every row carrying the name TTB gets the codes, so duplicate names all update. A name
        ' with no row is dropped.
        While IR_Code(1, i) <> ""

            If IR_Code(0, i) = TTB Then

                IR_Code(3, i) = HWT
                IR_Code(2, i) = IRC

            End If

            i = i + 1
        End While

    End Sub

    Public Sub load_ir_ini()

        ' Rows are filled again from index 0. Rows beyond the new count keep whatever an earlier
        ' load left in them.
        i = 0
        If FileExists(ir_ini_datei) Then

            ' Unlike load_ini, this read decodes with the system's default code page.
            rest = My.Computer.FileSystem.ReadAllText(ir_ini_datei, System.Text.Encoding.Default)


            ' Entry - Sub

            If Mid(rest, 1, 16) = "MC1 IR-INI DATEI" Then

                ' Each line has the form name|text. A line starting with "|" gives a row with an
                ' empty name, which save_ini never writes. A named line with no text is skipped, as
                ' an empty column 1 ends the table for every loop over it.
                While InStr(rest, vbNewLine) <> 0

                    txt = Trim(Mid(rest, 1, InStr(rest, vbNewLine) - 1))
                    rest = Trim(Mid(rest, (InStr(rest, vbNewLine) + 2)))

                    If InStr(txt, "##") = 0 Then            ' bei Kommentaren keine Daten einlesen

                        If InStr(txt, "|") = 1 Then

                            IR_Code(0, i) = ""
                            IR_Code(1, i) = Trim(Mid(txt, InStr(txt, "|") + 1))

                            i = i + 1


                        ElseIf InStr(txt, "|") > 1 And Trim(Mid(txt, InStr(txt, "|") + 1)) <> "" Then

                            IR_Code(0, i) = Trim(Mid(txt, 1, InStr(txt, "|") - 1))
                            IR_Code(1, i) = Trim(Mid(txt, InStr(txt, "|") + 1))

                            i = i + 1

                        End If

                    End If

                End While

            Else
                MsgBox("MC1_IR.INI falsch")
            End If
        Else
            MsgBox("MC1_IR.INI nicht gefunden")
        End If

    End Sub

    Public Sub OnPowerModeChanged(ByVal sender As Object, ByVal e As PowerModeChangedEventArgs)

        ' On wake, the routine logs the event, restarts Start_Trigger at 1000 ms and disables two
        ' menu entries. It then relaunches FN_Start if start_OK is checked and the file exists.
        If e.Mode = PowerModes.Resume Then

            save_log("Rechner wurde aus dem Standby geholt")

            My.Forms.Start.Start_Trigger.Enabled = True
            My.Forms.Start.Start_Trigger.Interval = 1000
            My.Forms.Start.CMS_Ereignisanzeige.Enabled = False
            My.Forms.Start.CMS_Config.Enabled = False

            If start_OK = CheckState.Checked Then
                If System.IO.File.Exists(FN_Start) Then
                    ExterneAnwendung.StartInfo.FileName = FN_Start
                    ExterneAnwendung.Start()
                End If
            End If

        ElseIf e.Mode = PowerModes.Suspend Then

            If stopp_OK = CheckState.Checked Then
                Try
                    ExterneAnwendung.Kill()
                Catch ex As InvalidOperationException
                    ' Never started, or already ended: nothing to stop.
                End Try
            End If

            save_log("Rechner stoppt, IR-Trigger Stoppen")

            ' The IR timer is switched off before the device handle at index 0 is closed.
            My.Forms.Start.IR_Trigger.Enabled = False


            save_log("IR Device schliessen")

            IowKitCloseDevice(iowHandles(0))

        End If

    End Sub

    Public Sub save_log(ByVal wert As String)

        ' Logging happens only while log_off is Unchecked. The directory is created on demand, and
        ' each line is appended with the current date and time.
        If log_off = CheckState.Unchecked Then

            If DirExists(dateipfad) = False Then
                System.IO.Directory.CreateDirectory(dateipfad)
            End If

            My.Computer.FileSystem.WriteAllText(log_datei, Date.Now & " : " & wert & vbNewLine, True)

        End If

    End Sub

End Module

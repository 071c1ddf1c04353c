''' <summary>
''' Learns a pair of IR codes from the device for the row ir_zeile. While the form is open, each
''' timer tick reads 8-byte reports from pipe 1 of iowHandles(0) until none is left, and keeps only
''' reports whose first byte is &amp;HC, shown as "byte1|byte2". The first code fills box one; a
''' later, different code fills box two and enables OK. OK orders the pair by the number after "|",
''' smaller first (for example "5|20" and "5|7" give "5|7 / 5|20"), and passes it to
''' ir_Config.code_eintragen. Clear empties both boxes and disables OK again, and closing the form
''' stops polling.
''' </summary>
Public Class ir_lernen

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If ((Val(Mid(TB_IR_CODE1.Text, InStr(TB_IR_CODE1.Text, "|") + 1))) < (Val(Mid(TB_IR_CODE2.Text, InStr(TB_IR_CODE2.Text, "|") + 1)))) Then
            ir_Config.code_eintragen(ir_zeile, TB_IR_CODE1.Text + " / " + TB_IR_CODE2.Text, 1)
        Else
            ir_Config.code_eintragen(ir_zeile, TB_IR_CODE2.Text + " / " + TB_IR_CODE1.Text, 1)
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub IR_Abfragen_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IR_Abfragen.Tick

        Do
            Res = IowKitReadNonBlocking(iowHandles(0), 1, data_IR(0), 8)
            If Res = 8 Then
                If data_IR(0) = &HC Then

                    If TB_IR_CODE1.Text = "" Then
                        TB_IR_CODE1.Text = data_IR(1) & "|" & data_IR(2)
                    ElseIf TB_IR_CODE2.Text = "" Then
                        If TB_IR_CODE1.Text <> data_IR(1) & "|" & data_IR(2) Then
                            TB_IR_CODE2.Text = data_IR(1) & "|" & data_IR(2)
                            OK_Button.Enabled = True
                        End If
                    End If
                End If
            End If
        Loop Until Res = 0
    End Sub

    Private Sub ir_lernen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        IR_Abfragen.Enabled = False

    End Sub

    Private Sub ir_lernen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        IR_Abfragen.Enabled = True
    End Sub

    Private Sub clear_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clear_Button.Click

        TB_IR_CODE1.Text = ""
        TB_IR_CODE2.Text = ""
        OK_Button.Enabled = False
    End Sub


End Class

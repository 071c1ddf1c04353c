' Shows a modal options dialog. On load it copies the start, stop, log and beep flags, the start
' path and a numeric value from the shared iow object into its controls. It writes them back to
' iow only when OK is pressed, so Cancel leaves iow unchanged. The path box is enabled unless the
' start checkbox is unchecked.
Imports System.Windows.Forms
Public Class startoptionen

   ' Buttonklick speichern
   Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
      iow.FN_Start = TB_FN_Start.Text
      ' The CheckState itself is stored, so an Indeterminate state is kept too.
      iow.start_OK = CB_Start.CheckState
      iow.stopp_OK = CB_Stopp.CheckState
      iow.log_off = CB_log.CheckState
      iow.whf = NumericUpDown1.Value
      iow.beep_on = CB_Beep.CheckState
      Me.DialogResult = DialogResult.OK
      Me.Close()
   End Sub

   ' Buttonklick Fenster verlassen ohne die geänderten Daten zu übernehmen
   Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
      Me.DialogResult = DialogResult.Cancel
      Me.Close()
   End Sub

   ' Files zum Start ausgeben suchen.
   Private Sub TB_FN_Start_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TB_FN_Start.MouseClick
      ' Clicking the text box opens a picker in Program Files; FilterIndex is 1-based, so *.exe is
      ' preselected.
      Dim fileDialog As New OpenFileDialog()

      fileDialog.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
      fileDialog.Filter = "Programm (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
      fileDialog.FilterIndex = 1
      fileDialog.RestoreDirectory = True

      If fileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
         ' If the picker is cancelled, the previous path stays.
         TB_FN_Start.Text = fileDialog.FileName
      End If

   End Sub

   ' Laden
   Private Sub startoptionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      TB_FN_Start.Text = iow.FN_Start
      CB_Start.CheckState = iow.start_OK
      CB_Stopp.CheckState = iow.stopp_OK
      CB_Beep.CheckState = iow.beep_on
      CB_log.CheckState = iow.log_off
      ' CheckedChanged fires only if the loaded state differs from the current one, so the box
      ' state is set here explicitly.
      If (CB_Start.CheckState = CheckState.Unchecked) Then
         TB_FN_Start.Enabled = False
      Else
         TB_FN_Start.Enabled = True
      End If
      ' Value must lie within the control's Minimum and Maximum, otherwise the assignment throws.
      NumericUpDown1.Value = iow.whf
   End Sub

   ' Checkbox starten ein- bzw.  ausschalten
   Private Sub CB_Start_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Start.CheckedChanged
      ' Any state other than Unchecked, including Indeterminate, enables the path box.
      If (CB_Start.CheckState = CheckState.Unchecked) Then
         TB_FN_Start.Enabled = False
      Else
         TB_FN_Start.Enabled = True
      End If
   End Sub


   ' Checkbox Beep
   Private Sub CB_Beep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Beep.CheckedChanged

   End Sub

   ' Checkbox Log-File
   Private Sub CB_log_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_log.CheckedChanged


   End Sub
End Class

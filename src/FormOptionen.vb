' An options dialog that edits the application's user settings. The transparency value is written
' to settings only when OK is clicked. The file, sound, font and colour pickers write their choice
' into settings as soon as their own dialog returns OK, without waiting for the OK button. On
' load, the stored transparency fraction is turned back into a percentage for the spin box. Reset
' restores all defaults except the data file path and the file in use, saves, and closes the form.
Imports System.Windows.Forms

Public Class FormOptionen

  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    ' The spin box works in percent, but the setting stores a fraction: 75 is stored as 0.75.
    My.Settings.TransparenzTermin = NumericUpDownTransparenz.Value / 100
    Me.DialogResult = Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs)

  End Sub

  Private Sub FormOptionen_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
    ' Turns the stored fraction back into percent and raises it to at least 10. A stored 0.05
    ' gives 5, so the box shows 10.
    NumericUpDownTransparenz.Value = Math.Max(10, My.Settings.TransparenzTermin * 100)
  End Sub

  Private Sub ButtonSounddatei_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSounddatei.Click
    Dim openfiledialog As New OpenFileDialog
    openfiledialog.Filter = "Soundfile *.wav|*.wav"
    If openfiledialog.ShowDialog = Windows.Forms.DialogResult.OK Then
      ' Only the file path is stored. The file is not opened or checked here.
      My.Settings.Sounddatei = openfiledialog.FileName
      TextBoxSounddatei.Text = openfiledialog.FileName
    End If
  End Sub

  Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
    ' The Focused check limits the warning to a click by the user. When the box changes without
    ' focus, for example when settings load into it, no message appears.
    If CheckBox1.Checked And CheckBox1.Focused Then
      MessageBox.Show("Der Editor kann nun nur noch Notify-Icon rechts unten oder vom Terminfenster aus geöffnet werden")
    End If
  End Sub

  Private Sub ButtonFile_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFile.Click
    Dim openfiledialog As New OpenFileDialog
    openfiledialog.Filter = "Termindatei *.SFGeb|*.SFGeb"
    If openfiledialog.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.Filename = openfiledialog.FileName
      TextBoxFile.Text = openfiledialog.FileName
    End If
  End Sub

  Private Sub ButtonSchriftart_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSchriftart.Click
    Dim fontdialog As New FontDialog
    ' Presetting the dialog to the current font makes it open on that selection. Cancelling leaves
    ' the setting unchanged.
    fontdialog.Font = My.Settings.FontTermin
    If fontdialog.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.FontTermin = fontdialog.Font
    End If
  End Sub

  Private Sub ButtonReset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonReset.Click
    If MsgBox("Wollen Sie wirklich alle Einstellungen zurücksetzen?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
      ' The data file path and the data file in use are kept across the reset. Reset would
      ' otherwise replace them with their defaults.
      Dim sFilename As String = My.Settings.Filename
      Dim sFileAktuell As String = My.Settings.FileAktuell
      My.Settings.Reset()
      My.Settings.Filename = sFilename
      My.Settings.FileAktuell = sFileAktuell
      ' Saves the restored defaults together with the two kept paths. Close then ends the form
      ' without setting a dialog result.
      My.Settings.Save()
      Close()
    End If
  End Sub

  Private Sub TextBoxFile_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxFile.TextChanged

  End Sub

  Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
    ' All the colour pickers share ColorDialog1. Each one first loads its own setting, so the
    ' dialog opens on that colour rather than on the last one chosen.
    ColorDialog1.Color = My.Settings.FarbeTermin
    If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.FarbeTermin = ColorDialog1.Color
    End If
  End Sub

  Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
    ColorDialog1.Color = My.Settings.FarbeGeburtstag
    If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.FarbeGeburtstag = ColorDialog1.Color
    End If
  End Sub

  Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click
    ColorDialog1.Color = My.Settings.FarbeHochzeit
    If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.FarbeHochzeit = ColorDialog1.Color
    End If
  End Sub

  Private Sub PictureBox4_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox4.Click
    ColorDialog1.Color = My.Settings.FarbeNamenstag
    If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.FarbeNamenstag = ColorDialog1.Color
    End If
  End Sub

  Private Sub PictureBox5_Click(sender As System.Object, e As System.EventArgs)
    ColorDialog1.Color = My.Settings.FarbeAufgabe
    If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.FarbeAufgabe = ColorDialog1.Color
    End If
  End Sub

  Private Sub PictureBox6_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox6.Click
    ' The same pattern as the other colour pickers, applied to the colour used for multiple
    ' entries.
    ColorDialog1.Color = My.Settings.FarbeMehrfach
    If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      My.Settings.FarbeMehrfach = ColorDialog1.Color
    End If
  End Sub
End Class

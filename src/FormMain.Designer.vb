<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.PictureBoxKalender = New System.Windows.Forms.PictureBox()
        Me.PanelRechts = New System.Windows.Forms.Panel()
        Me.LabelJahr = New System.Windows.Forms.Label()
        Me.NumericUpDownJahr = New System.Windows.Forms.NumericUpDown()
        Me.LabelDatum = New System.Windows.Forms.Label()
        Me.ListBoxTermine = New System.Windows.Forms.ListBox()
        Me.ButtonTerminNeu = New System.Windows.Forms.Button()
        Me.ButtonLöschen = New System.Windows.Forms.Button()
        Me.GroupBoxTermin = New System.Windows.Forms.GroupBox()
        Me.TextBoxTitel = New System.Windows.Forms.TextBox()
        Me.ComboBoxArt = New System.Windows.Forms.ComboBox()
        Me.DateTimePickerDatum = New System.Windows.Forms.DateTimePicker()
        Me.CheckBoxUhrzeit = New System.Windows.Forms.CheckBox()
        Me.DateTimePickerZeit = New System.Windows.Forms.DateTimePicker()
        Me.CheckBoxMehrereTage = New System.Windows.Forms.CheckBox()
        Me.DateTimePickerDatumEnde = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxText = New System.Windows.Forms.TextBox()
        Me.LabelMail = New System.Windows.Forms.Label()
        Me.TextBoxMail = New System.Windows.Forms.TextBox()
        Me.LabelTelefon = New System.Windows.Forms.Label()
        Me.TextBoxTelefon = New System.Windows.Forms.TextBox()
        Me.ButtonÜbernehmen = New System.Windows.Forms.Button()
        Me.ButtonOptionen = New System.Windows.Forms.Button()
        Me.ButtonDrucken = New System.Windows.Forms.Button()
        Me.ButtonTerminanzeige = New System.Windows.Forms.Button()
        Me.TimerWiederholung = New System.Windows.Forms.Timer(Me.components)
        Me.TimerErinnerung = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.PanelRechts.SuspendLayout()
        Me.GroupBoxTermin.SuspendLayout()
        CType(Me.PictureBoxKalender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownJahr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxKalender
        '
        Me.PictureBoxKalender.BackColor = System.Drawing.Color.White
        Me.PictureBoxKalender.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBoxKalender.Name = "PictureBoxKalender"
        '
        'PanelRechts
        '
        Me.PanelRechts.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelJahr, Me.NumericUpDownJahr, Me.LabelDatum, Me.ListBoxTermine, Me.ButtonTerminNeu, Me.ButtonLöschen, Me.GroupBoxTermin, Me.ButtonOptionen, Me.ButtonDrucken, Me.ButtonTerminanzeige})
        Me.PanelRechts.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelRechts.Size = New System.Drawing.Size(300, 700)
        Me.PanelRechts.Name = "PanelRechts"
        '
        'LabelJahr
        '
        Me.LabelJahr.Location = New System.Drawing.Point(8, 12)
        Me.LabelJahr.Size = New System.Drawing.Size(40, 20)
        Me.LabelJahr.Text = "Jahr"
        Me.LabelJahr.Name = "LabelJahr"
        '
        'NumericUpDownJahr
        '
        Me.NumericUpDownJahr.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Jahr", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownJahr.Location = New System.Drawing.Point(52, 10)
        Me.NumericUpDownJahr.Maximum = New Decimal(New Integer() {9998, 0, 0, 0})
        Me.NumericUpDownJahr.Minimum = New Decimal(New Integer() {1601, 0, 0, 0})
        Me.NumericUpDownJahr.Size = New System.Drawing.Size(80, 20)
        Me.NumericUpDownJahr.Value = My.MySettings.Default.Jahr
        Me.NumericUpDownJahr.Name = "NumericUpDownJahr"
        '
        'LabelDatum
        '
        Me.LabelDatum.Location = New System.Drawing.Point(8, 40)
        Me.LabelDatum.Size = New System.Drawing.Size(284, 20)
        Me.LabelDatum.Name = "LabelDatum"
        '
        'ListBoxTermine
        '
        Me.ListBoxTermine.DisplayMember = "Titel"
        Me.ListBoxTermine.Location = New System.Drawing.Point(8, 62)
        Me.ListBoxTermine.Size = New System.Drawing.Size(284, 95)
        Me.ListBoxTermine.Name = "ListBoxTermine"
        '
        'ButtonTerminNeu
        '
        Me.ButtonTerminNeu.Location = New System.Drawing.Point(8, 162)
        Me.ButtonTerminNeu.Size = New System.Drawing.Size(138, 25)
        Me.ButtonTerminNeu.Text = "Neuer Termin"
        Me.ButtonTerminNeu.Name = "ButtonTerminNeu"
        '
        'ButtonLöschen
        '
        Me.ButtonLöschen.Location = New System.Drawing.Point(154, 162)
        Me.ButtonLöschen.Size = New System.Drawing.Size(138, 25)
        Me.ButtonLöschen.Text = "Termin löschen"
        Me.ButtonLöschen.Name = "ButtonLöschen"
        '
        'GroupBoxTermin
        '
        Me.GroupBoxTermin.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBoxTitel, Me.ComboBoxArt, Me.DateTimePickerDatum, Me.CheckBoxUhrzeit, Me.DateTimePickerZeit, Me.CheckBoxMehrereTage, Me.DateTimePickerDatumEnde, Me.TextBoxText, Me.LabelMail, Me.TextBoxMail, Me.LabelTelefon, Me.TextBoxTelefon, Me.ButtonÜbernehmen})
        Me.GroupBoxTermin.Location = New System.Drawing.Point(8, 195)
        Me.GroupBoxTermin.Size = New System.Drawing.Size(284, 400)
        Me.GroupBoxTermin.Text = "Termin"
        Me.GroupBoxTermin.Name = "GroupBoxTermin"
        '
        'TextBoxTitel
        '
        Me.TextBoxTitel.Location = New System.Drawing.Point(8, 20)
        Me.TextBoxTitel.Size = New System.Drawing.Size(268, 20)
        Me.TextBoxTitel.Name = "TextBoxTitel"
        '
        'ComboBoxArt
        '
        Me.ComboBoxArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxArt.Items.AddRange(New Object() {"Geburtstag", "Namenstag", "Hochzeitstag", "Termin", "Aufgabe"})
        Me.ComboBoxArt.Location = New System.Drawing.Point(8, 48)
        Me.ComboBoxArt.Size = New System.Drawing.Size(268, 21)
        Me.ComboBoxArt.Name = "ComboBoxArt"
        '
        'DateTimePickerDatum
        '
        Me.DateTimePickerDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerDatum.Location = New System.Drawing.Point(8, 76)
        Me.DateTimePickerDatum.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerDatum.Name = "DateTimePickerDatum"
        '
        'CheckBoxUhrzeit
        '
        Me.CheckBoxUhrzeit.Location = New System.Drawing.Point(128, 76)
        Me.CheckBoxUhrzeit.Size = New System.Drawing.Size(60, 20)
        Me.CheckBoxUhrzeit.Text = "Uhr"
        Me.CheckBoxUhrzeit.Name = "CheckBoxUhrzeit"
        '
        'DateTimePickerZeit
        '
        Me.DateTimePickerZeit.CustomFormat = "HH:mm"
        Me.DateTimePickerZeit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerZeit.Location = New System.Drawing.Point(196, 76)
        Me.DateTimePickerZeit.ShowUpDown = True
        Me.DateTimePickerZeit.Size = New System.Drawing.Size(80, 20)
        Me.DateTimePickerZeit.Name = "DateTimePickerZeit"
        '
        'CheckBoxMehrereTage
        '
        Me.CheckBoxMehrereTage.Location = New System.Drawing.Point(8, 104)
        Me.CheckBoxMehrereTage.Size = New System.Drawing.Size(150, 20)
        Me.CheckBoxMehrereTage.Text = "mehrere Tage bis"
        Me.CheckBoxMehrereTage.Name = "CheckBoxMehrereTage"
        '
        'DateTimePickerDatumEnde
        '
        Me.DateTimePickerDatumEnde.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePickerDatumEnde.Location = New System.Drawing.Point(166, 104)
        Me.DateTimePickerDatumEnde.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerDatumEnde.Name = "DateTimePickerDatumEnde"
        '
        'TextBoxText
        '
        Me.TextBoxText.Location = New System.Drawing.Point(8, 132)
        Me.TextBoxText.Multiline = True
        Me.TextBoxText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxText.Size = New System.Drawing.Size(268, 150)
        Me.TextBoxText.Name = "TextBoxText"
        '
        'LabelMail
        '
        Me.LabelMail.Location = New System.Drawing.Point(8, 293)
        Me.LabelMail.Size = New System.Drawing.Size(60, 20)
        Me.LabelMail.Text = "Mail"
        Me.LabelMail.Name = "LabelMail"
        '
        'TextBoxMail
        '
        Me.TextBoxMail.Location = New System.Drawing.Point(72, 290)
        Me.TextBoxMail.Size = New System.Drawing.Size(204, 20)
        Me.TextBoxMail.Name = "TextBoxMail"
        '
        'LabelTelefon
        '
        Me.LabelTelefon.Location = New System.Drawing.Point(8, 321)
        Me.LabelTelefon.Size = New System.Drawing.Size(60, 20)
        Me.LabelTelefon.Text = "Telefon"
        Me.LabelTelefon.Name = "LabelTelefon"
        '
        'TextBoxTelefon
        '
        Me.TextBoxTelefon.Location = New System.Drawing.Point(72, 318)
        Me.TextBoxTelefon.Size = New System.Drawing.Size(204, 20)
        Me.TextBoxTelefon.Name = "TextBoxTelefon"
        '
        'ButtonÜbernehmen
        '
        Me.ButtonÜbernehmen.Location = New System.Drawing.Point(8, 360)
        Me.ButtonÜbernehmen.Size = New System.Drawing.Size(268, 28)
        Me.ButtonÜbernehmen.Text = "Übernehmen"
        Me.ButtonÜbernehmen.Name = "ButtonÜbernehmen"
        '
        'ButtonOptionen
        '
        Me.ButtonOptionen.Location = New System.Drawing.Point(8, 610)
        Me.ButtonOptionen.Size = New System.Drawing.Size(284, 25)
        Me.ButtonOptionen.Text = "Optionen"
        Me.ButtonOptionen.Name = "ButtonOptionen"
        '
        'ButtonDrucken
        '
        Me.ButtonDrucken.Location = New System.Drawing.Point(8, 640)
        Me.ButtonDrucken.Size = New System.Drawing.Size(284, 25)
        Me.ButtonDrucken.Text = "Drucken"
        Me.ButtonDrucken.Name = "ButtonDrucken"
        '
        'ButtonTerminanzeige
        '
        Me.ButtonTerminanzeige.Location = New System.Drawing.Point(8, 670)
        Me.ButtonTerminanzeige.Size = New System.Drawing.Size(284, 25)
        Me.ButtonTerminanzeige.Text = "Terminanzeige"
        Me.ButtonTerminanzeige.Name = "ButtonTerminanzeige"
        '
        'TimerErinnerung
        '
        Me.TimerErinnerung.Enabled = True
        Me.TimerErinnerung.Interval = 60000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Geburtstagstermine"
        Me.NotifyIcon1.Visible = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 700)
        Me.Controls.Add(Me.PictureBoxKalender)
        Me.Controls.Add(Me.PanelRechts)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geburtstagstermine"
        Me.GroupBoxTermin.ResumeLayout(False)
        Me.GroupBoxTermin.PerformLayout()
        Me.PanelRechts.ResumeLayout(False)
        CType(Me.PictureBoxKalender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownJahr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBoxKalender As System.Windows.Forms.PictureBox
    Friend WithEvents PanelRechts As System.Windows.Forms.Panel
    Friend WithEvents LabelJahr As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownJahr As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelDatum As System.Windows.Forms.Label
    Friend WithEvents ListBoxTermine As System.Windows.Forms.ListBox
    Friend WithEvents ButtonTerminNeu As System.Windows.Forms.Button
    Friend WithEvents ButtonLöschen As System.Windows.Forms.Button
    Friend WithEvents GroupBoxTermin As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxTitel As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxArt As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePickerDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxUhrzeit As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePickerZeit As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBoxMehrereTage As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePickerDatumEnde As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxText As System.Windows.Forms.TextBox
    Friend WithEvents LabelMail As System.Windows.Forms.Label
    Friend WithEvents TextBoxMail As System.Windows.Forms.TextBox
    Friend WithEvents LabelTelefon As System.Windows.Forms.Label
    Friend WithEvents TextBoxTelefon As System.Windows.Forms.TextBox
    Friend WithEvents ButtonÜbernehmen As System.Windows.Forms.Button
    Friend WithEvents ButtonOptionen As System.Windows.Forms.Button
    Friend WithEvents ButtonDrucken As System.Windows.Forms.Button
    Friend WithEvents ButtonTerminanzeige As System.Windows.Forms.Button
    Friend WithEvents TimerWiederholung As System.Windows.Forms.Timer
    Friend WithEvents TimerErinnerung As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
End Class

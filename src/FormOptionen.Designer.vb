<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptionen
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

  'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
  'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
  'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.OK_Button = New System.Windows.Forms.Button()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.ButtonSchriftart = New System.Windows.Forms.Button()
    Me.CheckBox2 = New System.Windows.Forms.CheckBox()
    Me.CheckBoxSound = New System.Windows.Forms.CheckBox()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.NumericUpDownTerminvorlauf = New System.Windows.Forms.NumericUpDown()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.NumericUpDownAnzeigedauer = New System.Windows.Forms.NumericUpDown()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.NumericUpDownTerminvorwarnzeit = New System.Windows.Forms.NumericUpDown()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.NumericUpDownTransparenz = New System.Windows.Forms.NumericUpDown()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.ButtonSounddatei = New System.Windows.Forms.Button()
    Me.TextBoxSounddatei = New System.Windows.Forms.TextBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.NumericUpDownWiederholung = New System.Windows.Forms.NumericUpDown()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.CheckBoxTerminanzeige = New System.Windows.Forms.CheckBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.ButtonFile = New System.Windows.Forms.Button()
    Me.TextBoxFile = New System.Windows.Forms.TextBox()
    Me.ButtonReset = New System.Windows.Forms.Button()
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.TabPage2 = New System.Windows.Forms.TabPage()
    Me.PictureBox6 = New System.Windows.Forms.PictureBox()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.PictureBox4 = New System.Windows.Forms.PictureBox()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.PictureBox3 = New System.Windows.Forms.PictureBox()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.PictureBox2 = New System.Windows.Forms.PictureBox()
    Me.Label14 = New System.Windows.Forms.Label()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
    Me.GroupBox1.SuspendLayout()
    CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDownTerminvorlauf, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDownAnzeigedauer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDownTerminvorwarnzeit, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDownTransparenz, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NumericUpDownWiederholung, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    Me.TabControl1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'OK_Button
    '
    Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.OK_Button.Location = New System.Drawing.Point(719, 711)
    Me.OK_Button.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.OK_Button.Name = "OK_Button"
    Me.OK_Button.Size = New System.Drawing.Size(100, 35)
    Me.OK_Button.TabIndex = 0
    Me.OK_Button.Text = "OK"
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.NumericUpDown1)
    Me.GroupBox1.Controls.Add(Me.Label12)
    Me.GroupBox1.Controls.Add(Me.ButtonSchriftart)
    Me.GroupBox1.Controls.Add(Me.CheckBox2)
    Me.GroupBox1.Controls.Add(Me.CheckBoxSound)
    Me.GroupBox1.Controls.Add(Me.CheckBox1)
    Me.GroupBox1.Controls.Add(Me.Label11)
    Me.GroupBox1.Controls.Add(Me.Label10)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.NumericUpDownTerminvorlauf)
    Me.GroupBox1.Controls.Add(Me.Label9)
    Me.GroupBox1.Controls.Add(Me.Label7)
    Me.GroupBox1.Controls.Add(Me.NumericUpDownAnzeigedauer)
    Me.GroupBox1.Controls.Add(Me.Label6)
    Me.GroupBox1.Controls.Add(Me.NumericUpDownTerminvorwarnzeit)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.NumericUpDownTransparenz)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.ButtonSounddatei)
    Me.GroupBox1.Controls.Add(Me.TextBoxSounddatei)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.NumericUpDownWiederholung)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.CheckBoxTerminanzeige)
    Me.GroupBox1.Location = New System.Drawing.Point(34, 8)
    Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.GroupBox1.Size = New System.Drawing.Size(738, 535)
    Me.GroupBox1.TabIndex = 1
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Terminanzeige"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(628, 214)
    Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(45, 20)
    Me.Label3.TabIndex = 28
    Me.Label3.Text = "Tage"
    '
    'NumericUpDown1
    '
    Me.NumericUpDown1.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.SF_Geburtstagstermine.My.MySettings.Default, "Terminnachlauf", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.NumericUpDown1.Location = New System.Drawing.Point(538, 211)
    Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.NumericUpDown1.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
    Me.NumericUpDown1.Name = "NumericUpDown1"
    Me.NumericUpDown1.Size = New System.Drawing.Size(81, 26)
    Me.NumericUpDown1.TabIndex = 27
    Me.NumericUpDown1.Value = Global.SF_Geburtstagstermine.My.MySettings.Default.Terminnachlauf
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Location = New System.Drawing.Point(72, 214)
    Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(428, 20)
    Me.Label12.TabIndex = 26
    Me.Label12.Text = "Soviel Tage nachher soll der Termin noch angezeigt werden"
    '
    'ButtonSchriftart
    '
    Me.ButtonSchriftart.Location = New System.Drawing.Point(26, 291)
    Me.ButtonSchriftart.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ButtonSchriftart.Name = "ButtonSchriftart"
    Me.ButtonSchriftart.Size = New System.Drawing.Size(670, 34)
    Me.ButtonSchriftart.TabIndex = 25
    Me.ButtonSchriftart.Text = "Schriftart für die Terminvorschau ändern"
    Me.ButtonSchriftart.UseVisualStyleBackColor = True
    '
    'CheckBox2
    '
    Me.CheckBox2.AutoSize = True
    Me.CheckBox2.Checked = Global.SF_Geburtstagstermine.My.MySettings.Default.TerminfensterSofortSchließen
    Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
    Me.CheckBox2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.SF_Geburtstagstermine.My.MySettings.Default, "TerminfensterSofortSchließen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.CheckBox2.Location = New System.Drawing.Point(26, 491)
    Me.CheckBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.CheckBox2.Name = "CheckBox2"
    Me.CheckBox2.Size = New System.Drawing.Size(561, 24)
    Me.CheckBox2.TabIndex = 24
    Me.CheckBox2.Text = "Wenn keine Termine existieren soll das Fenster sofort geschlossen werden"
    Me.CheckBox2.UseVisualStyleBackColor = True
    '
    'CheckBoxSound
    '
    Me.CheckBoxSound.AutoSize = True
    Me.CheckBoxSound.Checked = Global.SF_Geburtstagstermine.My.MySettings.Default.SoundAbspielen
    Me.CheckBoxSound.CheckState = System.Windows.Forms.CheckState.Checked
    Me.CheckBoxSound.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.SF_Geburtstagstermine.My.MySettings.Default, "SoundAbspielen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.CheckBoxSound.Location = New System.Drawing.Point(76, 251)
    Me.CheckBoxSound.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.CheckBoxSound.Name = "CheckBoxSound"
    Me.CheckBoxSound.Size = New System.Drawing.Size(310, 24)
    Me.CheckBoxSound.TabIndex = 23
    Me.CheckBoxSound.Text = "Sounddatei abspielen (nur Zeittermine)"
    Me.CheckBoxSound.UseVisualStyleBackColor = True
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Checked = Global.SF_Geburtstagstermine.My.MySettings.Default.ProgrammNichtBeenden
    Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.SF_Geburtstagstermine.My.MySettings.Default, "ProgrammNichtBeenden", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.CheckBox1.Location = New System.Drawing.Point(26, 358)
    Me.CheckBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(499, 24)
    Me.CheckBox1.TabIndex = 22
    Me.CheckBox1.Text = "Das Programm soll nach der Terminanzeige nicht beendet werden"
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(628, 440)
    Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(66, 20)
    Me.Label11.TabIndex = 21
    Me.Label11.Text = "Minuten"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(628, 94)
    Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(23, 20)
    Me.Label10.TabIndex = 20
    Me.Label10.Text = "%"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(628, 174)
    Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(45, 20)
    Me.Label8.TabIndex = 19
    Me.Label8.Text = "Tage"
    '
    'NumericUpDownTerminvorlauf
    '
    Me.NumericUpDownTerminvorlauf.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.SF_Geburtstagstermine.My.MySettings.Default, "Terminvorlauf", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.NumericUpDownTerminvorlauf.Location = New System.Drawing.Point(538, 171)
    Me.NumericUpDownTerminvorlauf.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.NumericUpDownTerminvorlauf.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
    Me.NumericUpDownTerminvorlauf.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.NumericUpDownTerminvorlauf.Name = "NumericUpDownTerminvorlauf"
    Me.NumericUpDownTerminvorlauf.Size = New System.Drawing.Size(81, 26)
    Me.NumericUpDownTerminvorlauf.TabIndex = 18
    Me.NumericUpDownTerminvorlauf.Value = Global.SF_Geburtstagstermine.My.MySettings.Default.Terminvorlauf
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(72, 174)
    Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(375, 20)
    Me.Label9.TabIndex = 17
    Me.Label9.Text = "Soviel Tage vorher soll der Termin angezeigt werden"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(628, 134)
    Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(82, 20)
    Me.Label7.TabIndex = 16
    Me.Label7.Text = "Sekunden"
    '
    'NumericUpDownAnzeigedauer
    '
    Me.NumericUpDownAnzeigedauer.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.SF_Geburtstagstermine.My.MySettings.Default, "Anzeigedauer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.NumericUpDownAnzeigedauer.Location = New System.Drawing.Point(538, 131)
    Me.NumericUpDownAnzeigedauer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.NumericUpDownAnzeigedauer.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
    Me.NumericUpDownAnzeigedauer.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.NumericUpDownAnzeigedauer.Name = "NumericUpDownAnzeigedauer"
    Me.NumericUpDownAnzeigedauer.Size = New System.Drawing.Size(81, 26)
    Me.NumericUpDownAnzeigedauer.TabIndex = 15
    Me.NumericUpDownAnzeigedauer.Value = Global.SF_Geburtstagstermine.My.MySettings.Default.Anzeigedauer
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Location = New System.Drawing.Point(72, 134)
    Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(448, 20)
    Me.Label6.TabIndex = 14
    Me.Label6.Text = "Die Zeit nachdem sich das Terminfenster automatisch schließt"
    '
    'NumericUpDownTerminvorwarnzeit
    '
    Me.NumericUpDownTerminvorwarnzeit.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.SF_Geburtstagstermine.My.MySettings.Default, "TerminErinnerungVorzeit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.NumericUpDownTerminvorwarnzeit.Location = New System.Drawing.Point(538, 437)
    Me.NumericUpDownTerminvorwarnzeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.NumericUpDownTerminvorwarnzeit.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
    Me.NumericUpDownTerminvorwarnzeit.Name = "NumericUpDownTerminvorwarnzeit"
    Me.NumericUpDownTerminvorwarnzeit.Size = New System.Drawing.Size(81, 26)
    Me.NumericUpDownTerminvorwarnzeit.TabIndex = 13
    Me.NumericUpDownTerminvorwarnzeit.Value = Global.SF_Geburtstagstermine.My.MySettings.Default.TerminErinnerungVorzeit
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(72, 438)
    Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(411, 20)
    Me.Label5.TabIndex = 12
    Me.Label5.Text = "Soviel Minuten vorher soll eine Terminerinnerung erfolgen"
    '
    'NumericUpDownTransparenz
    '
    Me.NumericUpDownTransparenz.Increment = New Decimal(New Integer() {10, 0, 0, 0})
    Me.NumericUpDownTransparenz.Location = New System.Drawing.Point(538, 91)
    Me.NumericUpDownTransparenz.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.NumericUpDownTransparenz.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
    Me.NumericUpDownTransparenz.Name = "NumericUpDownTransparenz"
    Me.NumericUpDownTransparenz.Size = New System.Drawing.Size(81, 26)
    Me.NumericUpDownTransparenz.TabIndex = 11
    Me.NumericUpDownTransparenz.Value = New Decimal(New Integer() {10, 0, 0, 0})
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(72, 94)
    Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(187, 20)
    Me.Label4.TabIndex = 10
    Me.Label4.Text = "Transparenz der Anzeige"
    '
    'ButtonSounddatei
    '
    Me.ButtonSounddatei.Location = New System.Drawing.Point(633, 251)
    Me.ButtonSounddatei.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ButtonSounddatei.Name = "ButtonSounddatei"
    Me.ButtonSounddatei.Size = New System.Drawing.Size(63, 31)
    Me.ButtonSounddatei.TabIndex = 9
    Me.ButtonSounddatei.Text = "..."
    Me.ButtonSounddatei.UseVisualStyleBackColor = True
    '
    'TextBoxSounddatei
    '
    Me.TextBoxSounddatei.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.SF_Geburtstagstermine.My.MySettings.Default, "Sounddatei", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBoxSounddatei.Location = New System.Drawing.Point(384, 251)
    Me.TextBoxSounddatei.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxSounddatei.Name = "TextBoxSounddatei"
    Me.TextBoxSounddatei.Size = New System.Drawing.Size(234, 26)
    Me.TextBoxSounddatei.TabIndex = 8
    Me.TextBoxSounddatei.Text = Global.SF_Geburtstagstermine.My.MySettings.Default.Sounddatei
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(628, 400)
    Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(66, 20)
    Me.Label2.TabIndex = 5
    Me.Label2.Text = "Minuten"
    '
    'NumericUpDownWiederholung
    '
    Me.NumericUpDownWiederholung.DataBindings.Add(New System.Windows.Forms.Binding("Value", Global.SF_Geburtstagstermine.My.MySettings.Default, "TerminFensterWiederholung", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.NumericUpDownWiederholung.Location = New System.Drawing.Point(538, 397)
    Me.NumericUpDownWiederholung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.NumericUpDownWiederholung.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
    Me.NumericUpDownWiederholung.Name = "NumericUpDownWiederholung"
    Me.NumericUpDownWiederholung.Size = New System.Drawing.Size(81, 26)
    Me.NumericUpDownWiederholung.TabIndex = 4
    Me.NumericUpDownWiederholung.Value = Global.SF_Geburtstagstermine.My.MySettings.Default.TerminFensterWiederholung
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(72, 398)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(418, 20)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Alle x Minuten sollen die Termine wieder angezeigt werden"
    '
    'CheckBoxTerminanzeige
    '
    Me.CheckBoxTerminanzeige.AutoSize = True
    Me.CheckBoxTerminanzeige.Checked = Global.SF_Geburtstagstermine.My.MySettings.Default.TerminAnzeige
    Me.CheckBoxTerminanzeige.CheckState = System.Windows.Forms.CheckState.Checked
    Me.CheckBoxTerminanzeige.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Global.SF_Geburtstagstermine.My.MySettings.Default, "TerminAnzeige", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.CheckBoxTerminanzeige.Location = New System.Drawing.Point(26, 54)
    Me.CheckBoxTerminanzeige.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.CheckBoxTerminanzeige.Name = "CheckBoxTerminanzeige"
    Me.CheckBoxTerminanzeige.Size = New System.Drawing.Size(430, 24)
    Me.CheckBoxTerminanzeige.TabIndex = 2
    Me.CheckBoxTerminanzeige.Text = "Die Termine sollen beim Rechnerstart angezeigt werden"
    Me.CheckBoxTerminanzeige.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.ButtonFile)
    Me.GroupBox2.Controls.Add(Me.TextBoxFile)
    Me.GroupBox2.Location = New System.Drawing.Point(34, 553)
    Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.GroupBox2.Size = New System.Drawing.Size(738, 95)
    Me.GroupBox2.TabIndex = 2
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Standarddatei"
    '
    'ButtonFile
    '
    Me.ButtonFile.Location = New System.Drawing.Point(633, 40)
    Me.ButtonFile.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ButtonFile.Name = "ButtonFile"
    Me.ButtonFile.Size = New System.Drawing.Size(63, 31)
    Me.ButtonFile.TabIndex = 10
    Me.ButtonFile.Text = "..."
    Me.ButtonFile.UseVisualStyleBackColor = True
    '
    'TextBoxFile
    '
    Me.TextBoxFile.DataBindings.Add(New System.Windows.Forms.Binding("Text", Global.SF_Geburtstagstermine.My.MySettings.Default, "Filename", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.TextBoxFile.Location = New System.Drawing.Point(26, 40)
    Me.TextBoxFile.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxFile.Name = "TextBoxFile"
    Me.TextBoxFile.Size = New System.Drawing.Size(592, 26)
    Me.TextBoxFile.TabIndex = 0
    Me.TextBoxFile.Text = Global.SF_Geburtstagstermine.My.MySettings.Default.Filename
    '
    'ButtonReset
    '
    Me.ButtonReset.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.ButtonReset.Location = New System.Drawing.Point(30, 711)
    Me.ButtonReset.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ButtonReset.Name = "ButtonReset"
    Me.ButtonReset.Size = New System.Drawing.Size(312, 35)
    Me.ButtonReset.TabIndex = 3
    Me.ButtonReset.Text = "Alle Einstellungen zurücksetzen"
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Location = New System.Drawing.Point(29, 12)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(793, 691)
    Me.TabControl1.TabIndex = 4
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.GroupBox1)
    Me.TabPage1.Controls.Add(Me.GroupBox2)
    Me.TabPage1.Location = New System.Drawing.Point(4, 29)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(785, 658)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "Allgemein"
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.PictureBox6)
    Me.TabPage2.Controls.Add(Me.Label18)
    Me.TabPage2.Controls.Add(Me.PictureBox4)
    Me.TabPage2.Controls.Add(Me.Label16)
    Me.TabPage2.Controls.Add(Me.PictureBox3)
    Me.TabPage2.Controls.Add(Me.Label15)
    Me.TabPage2.Controls.Add(Me.PictureBox2)
    Me.TabPage2.Controls.Add(Me.Label14)
    Me.TabPage2.Controls.Add(Me.PictureBox1)
    Me.TabPage2.Controls.Add(Me.Label13)
    Me.TabPage2.Location = New System.Drawing.Point(4, 29)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage2.Size = New System.Drawing.Size(785, 658)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "Farben"
    Me.TabPage2.UseVisualStyleBackColor = True
    '
    'PictureBox6
    '
    Me.PictureBox6.BackColor = Global.SF_Geburtstagstermine.My.MySettings.Default.FarbeMehrfach
    Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox6.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.SF_Geburtstagstermine.My.MySettings.Default, "FarbeMehrfach", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.PictureBox6.Location = New System.Drawing.Point(290, 182)
    Me.PictureBox6.Name = "PictureBox6"
    Me.PictureBox6.Size = New System.Drawing.Size(24, 24)
    Me.PictureBox6.TabIndex = 11
    Me.PictureBox6.TabStop = False
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.Location = New System.Drawing.Point(61, 182)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(129, 20)
    Me.Label18.TabIndex = 10
    Me.Label18.Text = "Mehrere Termine"
    '
    'PictureBox4
    '
    Me.PictureBox4.BackColor = Global.SF_Geburtstagstermine.My.MySettings.Default.FarbeNamenstag
    Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox4.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.SF_Geburtstagstermine.My.MySettings.Default, "FarbeNamenstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.PictureBox4.Location = New System.Drawing.Point(290, 136)
    Me.PictureBox4.Name = "PictureBox4"
    Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
    Me.PictureBox4.TabIndex = 7
    Me.PictureBox4.TabStop = False
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Location = New System.Drawing.Point(61, 136)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(91, 20)
    Me.Label16.TabIndex = 6
    Me.Label16.Text = "Namenstag"
    '
    'PictureBox3
    '
    Me.PictureBox3.BackColor = Global.SF_Geburtstagstermine.My.MySettings.Default.FarbeHochzeit
    Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox3.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.SF_Geburtstagstermine.My.MySettings.Default, "FarbeHochzeit", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.PictureBox3.Location = New System.Drawing.Point(290, 106)
    Me.PictureBox3.Name = "PictureBox3"
    Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
    Me.PictureBox3.TabIndex = 5
    Me.PictureBox3.TabStop = False
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Location = New System.Drawing.Point(61, 106)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(103, 20)
    Me.Label15.TabIndex = 4
    Me.Label15.Text = "Hochzeitstag"
    '
    'PictureBox2
    '
    Me.PictureBox2.BackColor = Global.SF_Geburtstagstermine.My.MySettings.Default.FarbeGeburtstag
    Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox2.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.SF_Geburtstagstermine.My.MySettings.Default, "FarbeGeburtstag", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.PictureBox2.Location = New System.Drawing.Point(290, 76)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
    Me.PictureBox2.TabIndex = 3
    Me.PictureBox2.TabStop = False
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(61, 76)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(90, 20)
    Me.Label14.TabIndex = 2
    Me.Label14.Text = "Geburtstag"
    '
    'PictureBox1
    '
    Me.PictureBox1.BackColor = Global.SF_Geburtstagstermine.My.MySettings.Default.FarbeTermin
    Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictureBox1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", Global.SF_Geburtstagstermine.My.MySettings.Default, "FarbeTermin", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    Me.PictureBox1.Location = New System.Drawing.Point(290, 46)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
    Me.PictureBox1.TabIndex = 1
    Me.PictureBox1.TabStop = False
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Location = New System.Drawing.Point(61, 46)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(127, 20)
    Me.Label13.TabIndex = 0
    Me.Label13.Text = "Termin Standard"
    '
    'ColorDialog1
    '
    Me.ColorDialog1.FullOpen = True
    '
    'FormOptionen
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(856, 765)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.ButtonReset)
    Me.Controls.Add(Me.OK_Button)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FormOptionen"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Optionen"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDownTerminvorlauf, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDownAnzeigedauer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDownTerminvorwarnzeit, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDownTransparenz, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NumericUpDownWiederholung, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage1.ResumeLayout(False)
    Me.TabPage2.ResumeLayout(False)
    Me.TabPage2.PerformLayout()
    CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents OK_Button As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents CheckBoxTerminanzeige As System.Windows.Forms.CheckBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents NumericUpDownWiederholung As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents ButtonSounddatei As System.Windows.Forms.Button
  Friend WithEvents TextBoxSounddatei As System.Windows.Forms.TextBox
  Friend WithEvents NumericUpDownTransparenz As System.Windows.Forms.NumericUpDown
  Friend WithEvents NumericUpDownTerminvorwarnzeit As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents NumericUpDownAnzeigedauer As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents NumericUpDownTerminvorlauf As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBoxSound As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents ButtonFile As System.Windows.Forms.Button
  Friend WithEvents TextBoxFile As System.Windows.Forms.TextBox
  Friend WithEvents ButtonSchriftart As System.Windows.Forms.Button
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents ButtonReset As System.Windows.Forms.Button
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
  Friend WithEvents Label18 As System.Windows.Forms.Label
  Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDrucken
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDrucken))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDownStartmonat = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownAnzahlMonate = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButtonDruckenKalender = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.NumericUpDownSeiteBis = New System.Windows.Forms.NumericUpDown()
        Me.RadioButtonAlleTage = New System.Windows.Forms.RadioButton()
        Me.RadioButtonNurTermine = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDownSeitenanzahl = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ButtonDrucken = New System.Windows.Forms.Button()
        Me.ButtonVorschau = New System.Windows.Forms.Button()
        Me.ButtonAbbruch = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDownDruckAusgleichY = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDownDruckAusgleichX = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDownStartmonat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAnzahlMonate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSeiteBis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSeitenanzahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDownDruckAusgleichY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDruckAusgleichX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.UseAntiAlias = True
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.AllowSomePages = True
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownStartmonat)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownAnzahlMonate)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.RadioButtonDruckenKalender)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownSeiteBis)
        Me.GroupBox1.Controls.Add(Me.RadioButtonAlleTage)
        Me.GroupBox1.Controls.Add(Me.RadioButtonNurTermine)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.NumericUpDownSeitenanzahl)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 18)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(684, 277)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Seiteneinstellungen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(272, 126)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 20)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Startmonat"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NumericUpDownStartmonat
        '
        Me.NumericUpDownStartmonat.Location = New System.Drawing.Point(368, 118)
        Me.NumericUpDownStartmonat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownStartmonat.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownStartmonat.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownStartmonat.Name = "NumericUpDownStartmonat"
        Me.NumericUpDownStartmonat.Size = New System.Drawing.Size(76, 26)
        Me.NumericUpDownStartmonat.TabIndex = 21
        Me.NumericUpDownStartmonat.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDownAnzahlMonate
        '
        Me.NumericUpDownAnzahlMonate.Location = New System.Drawing.Point(526, 118)
        Me.NumericUpDownAnzahlMonate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownAnzahlMonate.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDownAnzahlMonate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownAnzahlMonate.Name = "NumericUpDownAnzahlMonate"
        Me.NumericUpDownAnzahlMonate.Size = New System.Drawing.Size(76, 26)
        Me.NumericUpDownAnzahlMonate.TabIndex = 20
        Me.NumericUpDownAnzahlMonate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(453, 126)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 20)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Monate"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RadioButtonDruckenKalender
        '
        Me.RadioButtonDruckenKalender.AutoSize = True
        Me.RadioButtonDruckenKalender.Location = New System.Drawing.Point(58, 123)
        Me.RadioButtonDruckenKalender.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButtonDruckenKalender.Name = "RadioButtonDruckenKalender"
        Me.RadioButtonDruckenKalender.Size = New System.Drawing.Size(158, 24)
        Me.RadioButtonDruckenKalender.TabIndex = 17
        Me.RadioButtonDruckenKalender.Text = "Kalender drucken"
        Me.RadioButtonDruckenKalender.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(366, 183)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 20)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Anzahl der Tage"
        '
        'NumericUpDownSeiteBis
        '
        Me.NumericUpDownSeiteBis.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DruckenAnzahlTage", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownSeiteBis.Location = New System.Drawing.Point(528, 180)
        Me.NumericUpDownSeiteBis.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownSeiteBis.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.NumericUpDownSeiteBis.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSeiteBis.Name = "NumericUpDownSeiteBis"
        Me.NumericUpDownSeiteBis.Size = New System.Drawing.Size(75, 26)
        Me.NumericUpDownSeiteBis.TabIndex = 15
        Me.NumericUpDownSeiteBis.Value = My.MySettings.Default.DruckenAnzahlTage
        '
        'RadioButtonAlleTage
        '
        Me.RadioButtonAlleTage.AutoSize = True
        Me.RadioButtonAlleTage.Location = New System.Drawing.Point(58, 215)
        Me.RadioButtonAlleTage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButtonAlleTage.Name = "RadioButtonAlleTage"
        Me.RadioButtonAlleTage.Size = New System.Drawing.Size(231, 24)
        Me.RadioButtonAlleTage.TabIndex = 13
        Me.RadioButtonAlleTage.Text = "Liste mit allen Tage drucken"
        Me.RadioButtonAlleTage.UseVisualStyleBackColor = True
        '
        'RadioButtonNurTermine
        '
        Me.RadioButtonNurTermine.AutoSize = True
        Me.RadioButtonNurTermine.Checked = True
        Me.RadioButtonNurTermine.Location = New System.Drawing.Point(58, 180)
        Me.RadioButtonNurTermine.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RadioButtonNurTermine.Name = "RadioButtonNurTermine"
        Me.RadioButtonNurTermine.Size = New System.Drawing.Size(224, 24)
        Me.RadioButtonNurTermine.TabIndex = 12
        Me.RadioButtonNurTermine.TabStop = True
        Me.RadioButtonNurTermine.Text = "Liste mit Terminen drucken"
        Me.RadioButtonNurTermine.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(366, 46)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 20)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Kopien"
        '
        'NumericUpDownSeitenanzahl
        '
        Me.NumericUpDownSeitenanzahl.Location = New System.Drawing.Point(528, 43)
        Me.NumericUpDownSeitenanzahl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownSeitenanzahl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSeitenanzahl.Name = "NumericUpDownSeitenanzahl"
        Me.NumericUpDownSeitenanzahl.Size = New System.Drawing.Size(75, 26)
        Me.NumericUpDownSeitenanzahl.TabIndex = 10
        Me.NumericUpDownSeitenanzahl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 46)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(138, 20)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Anzahl der Kopien"
        '
        'ButtonDrucken
        '
        Me.ButtonDrucken.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonDrucken.Location = New System.Drawing.Point(561, 478)
        Me.ButtonDrucken.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonDrucken.Name = "ButtonDrucken"
        Me.ButtonDrucken.Size = New System.Drawing.Size(144, 51)
        Me.ButtonDrucken.TabIndex = 1
        Me.ButtonDrucken.Text = "Drucken"
        Me.ButtonDrucken.UseVisualStyleBackColor = True
        '
        'ButtonVorschau
        '
        Me.ButtonVorschau.Location = New System.Drawing.Point(408, 478)
        Me.ButtonVorschau.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonVorschau.Name = "ButtonVorschau"
        Me.ButtonVorschau.Size = New System.Drawing.Size(144, 51)
        Me.ButtonVorschau.TabIndex = 2
        Me.ButtonVorschau.Text = "Vorschau"
        Me.ButtonVorschau.UseVisualStyleBackColor = True
        '
        'ButtonAbbruch
        '
        Me.ButtonAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonAbbruch.Location = New System.Drawing.Point(21, 478)
        Me.ButtonAbbruch.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonAbbruch.Name = "ButtonAbbruch"
        Me.ButtonAbbruch.Size = New System.Drawing.Size(144, 51)
        Me.ButtonAbbruch.TabIndex = 3
        Me.ButtonAbbruch.Text = "Abbruch"
        Me.ButtonAbbruch.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownDruckAusgleichY)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.NumericUpDownDruckAusgleichX)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 305)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(684, 151)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Druckerjustierung"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(612, 102)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 20)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "mm"
        '
        'NumericUpDownDruckAusgleichY
        '
        Me.NumericUpDownDruckAusgleichY.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DruckAusgleichY", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownDruckAusgleichY.DecimalPlaces = 2
        Me.NumericUpDownDruckAusgleichY.Location = New System.Drawing.Point(528, 91)
        Me.NumericUpDownDruckAusgleichY.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownDruckAusgleichY.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownDruckAusgleichY.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NumericUpDownDruckAusgleichY.Name = "NumericUpDownDruckAusgleichY"
        Me.NumericUpDownDruckAusgleichY.Size = New System.Drawing.Size(75, 26)
        Me.NumericUpDownDruckAusgleichY.TabIndex = 7
        Me.NumericUpDownDruckAusgleichY.Value = My.MySettings.Default.DruckAusgleichY
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 94)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(443, 20)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Um wieviel soll der Ausdruck nach unten verschoben werden?"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(612, 62)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 20)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "mm"
        '
        'NumericUpDownDruckAusgleichX
        '
        Me.NumericUpDownDruckAusgleichX.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "DruckAusgleichX", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.NumericUpDownDruckAusgleichX.DecimalPlaces = 2
        Me.NumericUpDownDruckAusgleichX.Location = New System.Drawing.Point(528, 51)
        Me.NumericUpDownDruckAusgleichX.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDownDruckAusgleichX.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDownDruckAusgleichX.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NumericUpDownDruckAusgleichX.Name = "NumericUpDownDruckAusgleichX"
        Me.NumericUpDownDruckAusgleichX.Size = New System.Drawing.Size(75, 26)
        Me.NumericUpDownDruckAusgleichX.TabIndex = 4
        Me.NumericUpDownDruckAusgleichX.Value = My.MySettings.Default.DruckAusgleichX
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 54)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(446, 20)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Um wieviel soll der Ausdruck nach rechts verschoben werden?"
        '
        'FormDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(723, 548)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ButtonAbbruch)
        Me.Controls.Add(Me.ButtonVorschau)
        Me.Controls.Add(Me.ButtonDrucken)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormDrucken"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Drucken"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDownStartmonat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAnzahlMonate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSeiteBis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSeitenanzahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDownDruckAusgleichY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDruckAusgleichX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonDrucken As System.Windows.Forms.Button
    Friend WithEvents ButtonVorschau As System.Windows.Forms.Button
    Friend WithEvents ButtonAbbruch As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSeitenanzahl As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDruckAusgleichY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownDruckAusgleichX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSeiteBis As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButtonAlleTage As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonNurTermine As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonDruckenKalender As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDownAnzahlMonate As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownStartmonat As System.Windows.Forms.NumericUpDown
End Class

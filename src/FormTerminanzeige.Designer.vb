<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTerminanzeige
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTerminanzeige))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBoxTermine = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TermineEditierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerminLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuenTeminEingebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBoxTermine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "Critical.bmp")
        Me.ImageList1.Images.SetKeyName(1, "Control_MonthCalendar.bmp")
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PictureBoxTermine)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(266, 108)
        Me.Panel1.TabIndex = 0
        '
        'PictureBoxTermine
        '
        Me.PictureBoxTermine.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBoxTermine.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxTermine.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxTermine.Name = "PictureBoxTermine"
        Me.PictureBoxTermine.Size = New System.Drawing.Size(266, 3)
        Me.PictureBoxTermine.TabIndex = 0
        Me.PictureBoxTermine.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TermineEditierenToolStripMenuItem, Me.TerminLöschenToolStripMenuItem, Me.NeuenTeminEingebenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 70)
        '
        'TermineEditierenToolStripMenuItem
        '
        Me.TermineEditierenToolStripMenuItem.Image = CType(resources.GetObject("TermineEditierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TermineEditierenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.TermineEditierenToolStripMenuItem.Name = "TermineEditierenToolStripMenuItem"
        Me.TermineEditierenToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.TermineEditierenToolStripMenuItem.Text = "Termine bearbeiten"
        '
        'TerminLöschenToolStripMenuItem
        '
        Me.TerminLöschenToolStripMenuItem.Image = CType(resources.GetObject("TerminLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TerminLöschenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.TerminLöschenToolStripMenuItem.Name = "TerminLöschenToolStripMenuItem"
        Me.TerminLöschenToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.TerminLöschenToolStripMenuItem.Text = "Termin löschen"
        Me.TerminLöschenToolStripMenuItem.Visible = False
        '
        'NeuenTeminEingebenToolStripMenuItem
        '
        Me.NeuenTeminEingebenToolStripMenuItem.Image = CType(resources.GetObject("NeuenTeminEingebenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuenTeminEingebenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.NeuenTeminEingebenToolStripMenuItem.Name = "NeuenTeminEingebenToolStripMenuItem"
        Me.NeuenTeminEingebenToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.NeuenTeminEingebenToolStripMenuItem.Text = "Neuen Temin eingeben"
        '
        'FormTerminanzeige
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LemonChiffon
        Me.ClientSize = My.MySettings.Default.TerminFensterSize
        Me.Controls.Add(Me.Panel1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Opacity", My.MySettings.Default, "TransparenzTermin", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "TerminFensterLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ClientSize", My.MySettings.Default, "TerminFensterSize", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.Location = My.MySettings.Default.TerminFensterLocation
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(190, 80)
        Me.Name = "FormTerminanzeige"
        Me.Opacity = My.MySettings.Default.TransparenzTermin
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBoxTermine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxTermine As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TermineEditierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuenTeminEingebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

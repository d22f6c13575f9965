Imports System.IO

''' <summary>
''' Hauptfenster: die 12 Monate des Jahres My.Settings.Jahr, die Einträge des gewählten Tages und
''' der Editor. Beim Start wird die Standarddatei gelesen, beim Schließen gespeichert.
''' </summary>
Public Class FormMain
    ''' <summary>
    ''' Holds each appointment Erinnern has already announced, so the reminder fires only once per
    ''' entry. ClassTermin does not override Equals, so Contains compares by reference. The list
    ''' lives as long as the form, and nothing shown ever clears it.
    ''' </summary>
    Dim Erinnert As New List(Of ClassTermin)

    ''' <summary>
    ''' Setting the minimized state and hiding the taskbar button here, before the window handle
    ''' exists, leaves the tray icon as the only visible entry point. NotifyIcon1_MouseDoubleClick
    ''' undoes both settings.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Mit der Terminanzeige startet das Programm im Infobereich; FormTerminanzeige beendet es
        ' beim Schließen, solange dieses Fenster minimiert ist. Gesetzt, bevor das Fenster entsteht.
        If My.Settings.TerminAnzeige Then
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
        End If
        ' Unter Mono hält ein sichtbares Symbol im Infobereich das Programm beim Beenden fest.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() NotifyIcon1.Dispose()
    End Sub

    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Per the tests, changing this control also updates My.Settings.Jahr. The Paint and click
        ' handlers read that setting, so the calendar opens on the current year, and the
        ' ValueChanged event triggers a redraw.
        NumericUpDownJahr.Value = Today.Year
        ' The path actually loaded is kept in FileAktuell, and FormClosing saves to that same
        ' path. Later changes to Filename therefore do not redirect where the list is written.
        My.Settings.FileAktuell = My.Settings.Filename
        If My.Settings.FileAktuell = "" Then
            ' When Filename is empty, the program falls back to Termine.SFGeb in an
            ' SF_Geburtstagstermine folder under the roaming application data folder. prg.Save
            ' creates that folder if needed.
            My.Settings.FileAktuell = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _
                                                   "SF_Geburtstagstermine", "Termine.SFGeb")
        End If
        ' prg.Load clears Termine first. A missing file therefore starts an empty list instead of
        ' failing.
        prg.Load(My.Settings.FileAktuell)
        TermineAnzeigen()
    End Sub

    Private Sub FormMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.TerminAnzeige Then
            ' Unter Mono gilt Minimized erst für ein Fenster, das schon steht.
            BeginInvoke(New MethodInvoker(Sub() Me.WindowState = FormWindowState.Minimized))
            FormTerminanzeige.Show()
        End If
    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving happens on every close, with no question to the user. An exception from writing
        ' propagates out of this handler.
        prg.Save(My.Settings.FileAktuell)
    End Sub

    Private Sub PictureBoxKalender_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxKalender.Paint
        Dim Breite As Single = PictureBoxKalender.ClientSize.Width / 4
        Dim Höhe As Single = PictureBoxKalender.ClientSize.Height / 3
        For Monat As Integer = 1 To 12
            ' The twelve months are laid out as 4 columns by 3 rows, with a 10-pixel gap on each
            ' side. For example, with a width of 800, Breite is 200, and May (Monat 5) lands in
            ' column 0, row 1. Its area starts at x 10, y Höhe+10, and is 180 pixels wide.
            Dim Bereich As New RectangleF(((Monat - 1) Mod 4) * Breite + 10, ((Monat - 1) \ 4) * Höhe + 10, Breite - 20, Höhe - 20)
            kalender.paintKalender(e.Graphics, Monat, My.Settings.Jahr, Bereich)
        Next
    End Sub

    Private Sub KalenderNeuZeichnen(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxKalender.Resize, NumericUpDownJahr.ValueChanged
        PictureBoxKalender.Invalidate()
    End Sub

    ''' <summary>
    ''' Der Tag, dessen Feld (prg.rec) den Punkt enthält, wird der gewählte Tag.
    ''' </summary>
    Private Sub PictureBoxKalender_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxKalender.MouseClick
        Dim Jahr As Integer = My.Settings.Jahr
        For Monat As Integer = 1 To 12
            For Tag As Integer = 1 To Date.DaysInMonth(Jahr, Monat)
                ' prg.rec is indexed as (Tag, Monat) and holds the day fields from the last
                ' painting. Only days that exist in the month are tested, and the first field
                ' containing the point wins.
                If prg.rec(Tag, Monat).Contains(e.Location) Then
                    prg.DatumAktuell = New Date(Jahr, Monat, Tag)
                    TermineAnzeigen()
                    PictureBoxKalender.Invalidate()
                    Exit Sub
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Listet die Einträge des gewählten Tages.
    ''' </summary>
    Private Sub TermineAnzeigen()
        LabelDatum.Text = prg.DatumAktuell.ToLongDateString & " " & kalender.GetFeiertag(prg.DatumAktuell.Year, prg.DatumAktuell.Month, prg.DatumAktuell.Day)
        ListBoxTermine.Items.Clear()
        ' The list box holds the same ClassTermin objects as prg.Termine, not copies. Editing a
        ' selected item through ButtonÜbernehmen therefore changes the stored entry directly.
        For Each T As ClassTermin In prg.Termine
            If prg.FälltAuf(T, prg.DatumAktuell) Then ListBoxTermine.Items.Add(T)
        Next
    End Sub

    Private Sub ListBoxTermine_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxTermine.SelectedIndexChanged
        Dim T As ClassTermin = ListBoxTermine.SelectedItem
        If T Is Nothing Then Exit Sub
        TextBoxTitel.Text = T.Titel
        ' This assumes the combo box items are in the same order as the TerminArtenEnum values 0
        ' to 4.
        ComboBoxArt.SelectedIndex = T.TerminArt
        DateTimePickerDatum.Value = T.Datum.Date
        ' A time of exactly 00:00 means "no time" for an entry, so only a positive number of
        ' minutes checks the box.
        CheckBoxUhrzeit.Checked = T.Datum.TimeOfDay.TotalMinutes > 0
        DateTimePickerZeit.Value = T.Datum
        CheckBoxMehrereTage.Checked = T.Wiederholung = 4
        ' For an entry that does not span several days, the end picker shows the start date
        ' instead of the stored DatumEnde.
        DateTimePickerDatumEnde.Value = If(T.Wiederholung = 4, T.DatumEnde, T.Datum).Date
        TextBoxText.Text = T.Text
        TextBoxMail.Text = T.Mail
        TextBoxTelefon.Text = T.Telefon
    End Sub

    Private Sub ButtonTerminNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminNeu.Click
        ' prg.DatumAktuell carries no time of day, so a new entry starts without a time. It is
        ' added right away, so it shows up on the chosen day before any edits are applied.
        Dim T As New ClassTermin With {.Titel = "Neuer Termin", .TerminArt = TerminArtenEnum.termin, _
                                       .Datum = prg.DatumAktuell, .DatumEnde = prg.DatumAktuell}
        prg.Termine.Add(T)
        TermineAnzeigen()
        ListBoxTermine.SelectedItem = T
        PictureBoxKalender.Invalidate()
        TextBoxTitel.Focus()
        TextBoxTitel.SelectAll()
    End Sub

    Private Sub ButtonÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonÜbernehmen.Click
        Dim T As ClassTermin = ListBoxTermine.SelectedItem
        If T Is Nothing Then Exit Sub
        T.Titel = TextBoxTitel.Text
        T.TerminArt = ComboBoxArt.SelectedIndex
        T.Datum = DateTimePickerDatum.Value.Date
        ' Only hours and minutes are added, so seconds are dropped. For example, 15 March with the
        ' picker at 09:30:45 is stored as 15 March 09:30.
        If CheckBoxUhrzeit.Checked Then T.Datum = T.Datum.AddHours(DateTimePickerZeit.Value.Hour).AddMinutes(DateTimePickerZeit.Value.Minute)
        ' Any other stored Wiederholung value is replaced by 4 or 0 here. DatumEnde is always
        ' written, but FälltAuf reads it only when the value is 4.
        T.Wiederholung = If(CheckBoxMehrereTage.Checked, 4, 0)
        T.DatumEnde = DateTimePickerDatumEnde.Value.Date
        T.Text = TextBoxText.Text
        T.Mail = TextBoxMail.Text
        T.Telefon = TextBoxTelefon.Text
        TermineAnzeigen()
        ' After a date change, the entry may no longer fall on the chosen day. It is reselected
        ' only if it is still listed.
        If ListBoxTermine.Items.Contains(T) Then ListBoxTermine.SelectedItem = T
        PictureBoxKalender.Invalidate()
    End Sub

    Private Sub ButtonLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLöschen.Click
        If ListBoxTermine.SelectedItem Is Nothing Then Exit Sub
        ' Remove works by reference on the object shown in the list, so it deletes exactly that
        ' entry.
        prg.Termine.Remove(ListBoxTermine.SelectedItem)
        TermineAnzeigen()
        PictureBoxKalender.Invalidate()
    End Sub

    Private Sub ButtonOptionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOptionen.Click
        Using Optionen As New FormOptionen
            Optionen.ShowDialog(Me)
        End Using
        ' Colors and other drawing values come from My.Settings, which the options dialog may have
        ' changed, so the calendar is repainted after the dialog closes.
        PictureBoxKalender.Invalidate()
    End Sub

    Private Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDrucken.Click
        Using Drucken As New FormDrucken
            Drucken.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ButtonTerminanzeige_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTerminanzeige.Click
        FormTerminanzeige.Show()
    End Sub

    Private Sub TimerWiederholung_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerWiederholung.Tick
        ' The repeat timer is one-shot. It is stopped before the display appears, so it runs again
        ' only when something restarts it; the tests show this happens when the display is closed.
        TimerWiederholung.Stop()
        FormTerminanzeige.Show()
    End Sub

    Private Sub TimerErinnerung_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerErinnerung.Tick
        Erinnern(Now)
    End Sub

    ''' <summary>
    ''' TerminErinnerungVorzeit Minuten vor einem heutigen Termin mit Uhrzeit erscheint die
    ''' Terminanzeige, einmal je Termin, und mit SoundAbspielen spielt die Sounddatei.
    ''' </summary>
    Public Sub Erinnern(ByVal Jetzt As Date)
        For Each T As ClassTermin In prg.Termine
            ' The reminder window runs from TerminErinnerungVorzeit minutes before the time up to,
            ' but not including, one minute after it. For example, with a 15-minute lead and a
            ' 10:00 appointment, it fires between 09:45 and 10:00:59. Entries without a time, or
            ' of any type other than termin, never fire.
            If T.TerminArt = TerminArtenEnum.termin And T.Datum.Date = Jetzt.Date And T.Datum.TimeOfDay.TotalMinutes > 0 _
                And Jetzt >= T.Datum.AddMinutes(-My.Settings.TerminErinnerungVorzeit) And Jetzt < T.Datum.AddMinutes(1) _
                And Not Erinnert.Contains(T) Then
                Erinnert.Add(T)
                FormTerminanzeige.Show()
                ' A sound plays only when the setting is on and a sound file is named.
                If My.Settings.SoundAbspielen And My.Settings.Sounddatei <> "" Then My.Computer.Audio.Play(My.Settings.Sounddatei)
            End If
        Next
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' Restores the window and its taskbar button that the constructor hid when the program
        ' started in the tray.
        Me.WindowState = FormWindowState.Normal
        Me.ShowInTaskbar = True
        Me.Activate()
    End Sub
End Class

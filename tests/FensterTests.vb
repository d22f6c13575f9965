Imports Einstellungen = SF_Geburtstagstermine.My.MySettings
Imports System.IO
Imports System.Reflection

'Die Fenster, wie das Programm sie verbindet: FormMain, FormTerminanzeige und FormDrucken.
<Collection("Programm")>
Public Class FensterTests

    ''' <summary>
    ''' Each test gets its own file in a fresh GUID folder under the temp path. TerminAnzeige is
    ''' off, so FormMain neither starts minimized nor opens the display.
    ''' </summary>
    Public Sub New()
        Dim S = Einstellungen.Default
        S.TerminAnzeige = False
        S.ProgrammNichtBeenden = False
        S.TerminFensterWiederholung = 0
        S.Sounddatei = ""
        S.Filename = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "Termine.SFGeb")
        prg.Termine.Clear()
    End Sub

    Private Shared Function Hauptfenster() As FormMain
        ' This is the default instance from My.Forms, shared by all tests. It is shown only once,
        ' and DoEvents lets Load and Shown run before the test continues.
        Dim F As FormMain = SF_Geburtstagstermine.My.MyProject.Forms.FormMain
        If Not F.Visible Then F.Show()
        Application.DoEvents()
        Return F
    End Function

    Private Shared Function Terminanzeige_offen() As FormTerminanzeige
        Return Application.OpenForms.OfType(Of FormTerminanzeige)().FirstOrDefault()
    End Function

    <Fact>
    Public Sub Klick_auf_einen_Tag_waehlt_ihn_und_ein_neuer_Termin_landet_darauf()
        Dim F = Hauptfenster()
        ' Refresh paints synchronously, so prg.rec holds the current day fields before the click
        ' position is taken from them.
        F.PictureBoxKalender.Refresh()
        Dim Feld As RectangleF = prg.rec(15, 3)
        Dim Klick As New MouseEventArgs(MouseButtons.Left, 1, CInt(Feld.X + Feld.Width / 2), CInt(Feld.Y + Feld.Height / 2), 0)
        ' OnMouseClick is protected, so it is called through reflection. It raises MouseClick
        ' exactly as a real click would.
        GetType(Control).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.PictureBoxKalender, {Klick})
        Assert.Equal(New Date(Today.Year, 3, 15), prg.DatumAktuell)

        F.ButtonTerminNeu.PerformClick()
        F.TextBoxTitel.Text = "Anna"
        F.ComboBoxArt.SelectedIndex = TerminArtenEnum.geburtstag
        F.ButtonÜbernehmen.PerformClick()
        Dim T As ClassTermin = prg.Termine.Single()
        Assert.Equal("Anna", T.Titel)
        Assert.Equal(New Date(Today.Year, 3, 15), T.Datum)
        ' The entry was turned into a birthday, so it is yearly and also falls on 15 March of next
        ' year. It is the only match, so the color is FarbeGeburtstag.
        Assert.True(prg.IsTermin(Today.Year + 1, 3, 15))
        Assert.Equal(Einstellungen.Default.FarbeGeburtstag, prg.TerminFarbe)
        Assert.Same(T, F.ListBoxTermine.SelectedItem)

        F.ButtonLöschen.PerformClick()
        Assert.Empty(prg.Termine)
        Assert.Equal(0, F.ListBoxTermine.Items.Count)
    End Sub

    <Fact>
    Public Sub Start_liest_die_Standarddatei_und_Schliessen_schreibt_sie()
        Dim Datei As String = Einstellungen.Default.Filename
        prg.Termine.Add(New ClassTermin With {.Titel = "Anna", .TerminArt = TerminArtenEnum.geburtstag, .Datum = New Date(1990, 1, 3)})
        prg.Save(Datei)
        prg.Termine.Clear()
        ' Show raises Load, which reads the file named in Filename into prg.Termine.
        Using F As New FormMain
            F.Show()
            Assert.Equal(Datei, Einstellungen.Default.FileAktuell)
            Assert.Equal("Anna", prg.Termine.Single().Titel)
            prg.Termine.Add(New ClassTermin With {.Titel = "Arzt", .TerminArt = TerminArtenEnum.termin, .Datum = Today})
            'Nach "Alle Einstellungen zurücksetzen" bleibt die offene Datei die, in die geschrieben wird.
            Using Optionen As New FormOptionen
                Optionen.Show()
                ' The reset asks for confirmation, which Bestaetigt accepts. Close then saves to
                ' FileAktuell, and reloading must yield both entries in the order they were added.
                Bestaetigt(AddressOf Optionen.ButtonReset.PerformClick)
            End Using
            F.Close()
        End Using
        prg.Load(Datei)
        Assert.Equal({"Anna", "Arzt"}, prg.Termine.Select(Function(T) T.Titel).ToArray())
        ' Removes the GUID folder together with the file written by the close.
        Directory.Delete(Path.GetDirectoryName(Datei), True)
    End Sub

    <Fact>
    Public Sub Kalender_fuellt_Tage_nach_Art_und_den_gewaehlten_orange()
        Dim F = Hauptfenster()
        prg.Termine.Add(New ClassTermin With {.TerminArt = TerminArtenEnum.namenstag, .Datum = New Date(1990, 2, 10)})
        ' On 12 February the timed appointment and the task both match, so that day gets
        ' FarbeMehrfach. 10 February gets the yearly name day color, 11 February is the chosen
        ' day, and 13 February keeps one of the two box colors.
        prg.Termine.Add(New ClassTermin With {.TerminArt = TerminArtenEnum.termin, .Datum = New Date(Today.Year, 2, 12, 9, 0, 0)})
        prg.Termine.Add(New ClassTermin With {.TerminArt = TerminArtenEnum.aufgabe, .Datum = New Date(Today.Year, 2, 12)})
        prg.DatumAktuell = New Date(Today.Year, 2, 11)
        Dim Bild As New Bitmap(F.PictureBoxKalender.Width, F.PictureBoxKalender.Height)
        F.PictureBoxKalender.DrawToBitmap(Bild, New Rectangle(Point.Empty, Bild.Size))
        ' Samples the pixel 3 pixels inside the bottom-right corner of the day field, where the
        ' fill color shows.
        Dim Farbe = Function(Tag As Integer) Bild.GetPixel(CInt(prg.rec(Tag, 2).Right - 3), CInt(prg.rec(Tag, 2).Bottom - 3)).ToArgb()
        Assert.Equal(Einstellungen.Default.FarbeNamenstag.ToArgb(), Farbe(10))
        Assert.Equal(Color.Orange.ToArgb(), Farbe(11))
        Assert.Equal(Einstellungen.Default.FarbeMehrfach.ToArgb(), Farbe(12))
        Assert.Contains(Farbe(13), {Color.White.ToArgb(), Color.WhiteSmoke.ToArgb()})
    End Sub

    <Fact>
    Public Sub Jahr_wechseln_zeichnet_das_neue_Jahr()
        Dim F = Hauptfenster()
        Try
            ' Setting the control also changes the year setting, and repainting fills prg.Feiertag
            ' for 2027, in which Good Friday falls on 26 March. The Finally block restores the
            ' current year, because the main window is shared with other tests.
            F.NumericUpDownJahr.Value = 2027
            Assert.Equal(2027, Einstellungen.Default.Jahr)
            F.PictureBoxKalender.Refresh()
            Assert.Equal("Karfreitag", prg.Feiertag(3, 26))
        Finally
            F.NumericUpDownJahr.Value = Today.Year
        End Try
    End Sub

    <Fact>
    Public Sub Terminanzeige_kommt_nach_der_Wiederholungszeit_wieder()
        Dim F = Hauptfenster()
        Einstellungen.Default.TerminFensterWiederholung = 5
        F.ButtonTerminanzeige.PerformClick()
        Terminanzeige_offen().Close()
        Assert.True(F.TimerWiederholung.Enabled)
        ' Closing the display started the repeat timer with the setting converted to milliseconds:
        ' 5 × 60000 = 300000.
        Assert.Equal(5 * 60000, F.TimerWiederholung.Interval)
        ' Runs the Tick handler through reflection instead of waiting five minutes. The handler
        ' stops the timer and opens the display again.
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.TimerWiederholung, {EventArgs.Empty})
        Assert.False(F.TimerWiederholung.Enabled)
        Dim Anzeige = Terminanzeige_offen()
        Assert.NotNull(Anzeige)
        ' The setting is put back to 0 before the final close, so that close runs with the value
        ' the constructor sets.
        Einstellungen.Default.TerminFensterWiederholung = 0
        Anzeige.Close()
    End Sub

    Private Shared Function Benutzerdatei() As String
        ' Saving first makes sure the file exists and is current. The newest user.config whose
        ' path contains the test assembly name is then the one this run wrote.
        Einstellungen.Default.Save()
        Return Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", SearchOption.AllDirectories) _
            .Where(Function(D) D.Contains("SFGeburtstagstermine.Tests")).OrderBy(Function(D) File.GetLastWriteTime(D)).Last()
    End Function

    <Fact>
    Public Sub Optionen_schreiben_die_Transparenz_und_Einstellungen_ueberstehen_einen_Neustart()
        'Ohne user.config kommen alle Werte aus den Vorgaben.
        File.Delete(Benutzerdatei())
        ' After the file is deleted, Reload brings every setting back to its default value.
        Einstellungen.Default.Reload()
        Using Optionen As New FormOptionen
            Optionen.Show()
            ' The control is in percent, and the setting stores a fraction, so 50 becomes 0.5.
            Optionen.NumericUpDownTransparenz.Value = 50
            Optionen.OK_Button.PerformClick()
        End Using
        Assert.Equal(0.5, Einstellungen.Default.TransparenzTermin)
        'Was ein Neustart liest, steht in der user.config.
        Dim Inhalt As String = File.ReadAllText(Benutzerdatei()).Replace(vbCr, "").Replace(vbLf, "").Replace(" ", "")
        Assert.Contains("<settingname=""TransparenzTermin""serializeAs=""String""><value>0.5</value>", Inhalt)
        Assert.Contains("<settingname=""Terminvorlauf""serializeAs=""String""><value>" & Einstellungen.Default.Terminvorlauf & "</value>", Inhalt)
    End Sub

    <Fact>
    Public Sub Erinnerung_kommt_zur_Vorzeit_und_nur_einmal()
        Dim F = Hauptfenster()
        Einstellungen.Default.TerminErinnerungVorzeit = 15
        prg.Termine.Add(New ClassTermin With {.Titel = "Arzt", .TerminArt = TerminArtenEnum.termin, .Datum = Today.AddHours(10)})
        ' With a 15-minute lead and a 10:00 appointment, 09:44 is too early and 09:45 opens the
        ' display. At 09:46 nothing opens, because Erinnert already holds the entry.
        F.Erinnern(Today.AddHours(9).AddMinutes(44))
        Assert.Null(Terminanzeige_offen())
        F.Erinnern(Today.AddHours(9).AddMinutes(45))
        Dim Anzeige = Terminanzeige_offen()
        Assert.NotNull(Anzeige)
        Anzeige.Close()
        F.Erinnern(Today.AddHours(9).AddMinutes(46))
        Assert.Null(Terminanzeige_offen())
    End Sub

    Private Shared Function Terminanzeige_Bild() As Bitmap
        ' Renders the display's picture box into a bitmap while the window is open, then closes
        ' it.
        Using Anzeige As New FormTerminanzeige
            Anzeige.Show()
            Dim Bild As New Bitmap(Anzeige.PictureBoxTermine.Width, Anzeige.PictureBoxTermine.Height)
            Anzeige.PictureBoxTermine.DrawToBitmap(Bild, New Rectangle(Point.Empty, Bild.Size))
            Anzeige.Close()
            Return Bild
        End Using
    End Function

    Private Shared Function Gleich(ByVal A As Bitmap, ByVal B As Bitmap) As Boolean
        If A.Size <> B.Size Then Return False
        For x As Integer = 0 To A.Width - 1
            For y As Integer = 0 To A.Height - 1
                ' Any single differing pixel or a different size makes the images unequal.
                If A.GetPixel(x, y) <> B.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    <Fact>
    Public Sub Terminanzeige_zeigt_Geburtstag_im_naechsten_Jahr_mit_dessen_Wochentag_und_Alter()
        ' D is the day before the same date next year, and Terminvorlauf just reaches it. For
        ' example, if today is 10 June 2026, D is 9 June 2027. A birthday from 2000 must then draw
        ' exactly like a one-off appointment on D titled "Anna (27)".
        Dim D As Date = Today.AddYears(1).AddDays(-1)
        Einstellungen.Default.Terminnachlauf = 0
        Einstellungen.Default.Terminvorlauf = (D - Today).Days + 1
        prg.Termine.Add(New ClassTermin With {.Titel = "Anna", .TerminArt = TerminArtenEnum.geburtstag, .Datum = New Date(2000, D.Month, D.Day)})
        Dim Geburtstag As Bitmap = Terminanzeige_Bild()
        prg.Termine.Clear()
        prg.Termine.Add(New ClassTermin With {.Titel = "Anna (" & D.Year - 2000 & ")", .TerminArt = TerminArtenEnum.termin, .Datum = D})
        Assert.True(Gleich(Geburtstag, Terminanzeige_Bild()))
    End Sub
End Class

Friend Module Bestaetigen
    'Führt Aktion aus und bestätigt das Fenster, das sie öffnet (Druckdialog, Rückfrage), mit seiner OK-Taste.
    Sub Bestaetigt(ByVal Aktion As Action)
        ' Every 200 ms, the timer clicks the AcceptButton of the first open form that has one. The
        ' timer keeps ticking while Aktion blocks in a modal dialog, because that dialog runs the
        ' UI message loop. The timer stops before clicking, so only one dialog is confirmed.
        Dim Bestätigen As New Timer With {.Interval = 200}
        AddHandler Bestätigen.Tick, Sub()
                                        For Each F As Form In Application.OpenForms
                                            If F.AcceptButton IsNot Nothing Then
                                                Bestätigen.Stop()
                                                F.AcceptButton.PerformClick()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
        Bestätigen.Start()
        Aktion()
        ' Aktion has returned by this point, so a timer that found no dialog is disposed without
        ' ever clicking.
        Bestätigen.Dispose()
    End Sub
End Module

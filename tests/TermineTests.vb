Imports Einstellungen = SF_Geburtstagstermine.My.MySettings
Imports System.IO

'Die Einträge und ihre Regeln (prg.GetTermin, IsTermin, Save/Load, Sort).
<Collection("Programm")>
Public Class TermineTests

    ''' <summary>
    ''' Adds the entry straight to the shared list with DatumEnde equal to Datum, so it is a one-day
    ''' entry unless a test changes it.
    ''' </summary>
    Private Shared Function Neu(ByVal Art As TerminArtenEnum, ByVal Datum As Date, Optional ByVal Titel As String = "T") As ClassTermin
        Dim T As New ClassTermin With {.TerminArt = Art, .Datum = Datum, .DatumEnde = Datum, .Titel = Titel}
        prg.Termine.Add(T)
        Return T
    End Function

    ''' <summary>
    ''' xUnit creates a new instance for each test, so this clears the shared list before every
    ''' test; the collection attribute keeps these tests from running in parallel with others in the
    ''' same collection that use the same list.
    ''' </summary>
    Public Sub New()
        prg.Termine.Clear()
    End Sub

    <Fact>
    Public Sub GetTermin_ueber_den_Jahreswechsel_verschiebt_jaehrliche_Eintraege_ins_Jahr_des_Tages()
        Neu(TerminArtenEnum.geburtstag, New Date(1990, 1, 3, 9, 30, 0), "Anna")
        Neu(TerminArtenEnum.termin, New Date(2026, 12, 31), "Silvesterfeier")
        ' The window starts on 30 December and runs five days, to 3 January 2027, so the yearly
        ' birthday must be looked up in the following year.
        Dim Liste = prg.GetTermin(2026, 12, 30, 5, False)
        Assert.Equal({"Silvesterfeier", "Anna"}, Liste.Select(Function(T) T.Titel).ToArray())
        ' The listed birthday is moved to 2027 and keeps its time of day.
        Assert.Equal(New Date(2027, 1, 3, 9, 30, 0), Liste(1).Datum)
        ' DatumEnde keeps 1990, so the difference gives the age: 2027 - 1990 = 37.
        Assert.Equal(37, Liste(1).Datum.Year - Liste(1).DatumEnde.Year)
        ' The stored entry stays in 1990, so GetTermin must not change the entries in the list.
        Assert.Equal(1990, prg.Termine(0).Datum.Year)
    End Sub

    <Fact>
    Public Sub GetTermin_Termin_ueber_mehrere_Tage_wird_einmal_gelistet()
        Dim T = Neu(TerminArtenEnum.termin, New Date(2026, 12, 10))
        T.Wiederholung = 4
        T.DatumEnde = New Date(2026, 12, 20)
        ' The window 14 to 16 December lies inside the span 10 to 20, and the entry appears once,
        ' not once per day.
        Assert.Single(prg.GetTermin(2026, 12, 14, 3, False))
        Assert.Single(prg.GetTermin(2026, 12, 20, 1, False))
        ' The window starting on 21 December lies after the span, and the window 5 to 9 December
        ' ends before it.
        Assert.Empty(prg.GetTermin(2026, 12, 21, 5, False))
        Assert.Empty(prg.GetTermin(2026, 12, 5, 5, False))
    End Sub

    <Fact>
    Public Sub GetTermin_Aufgaben_immer_mit_True_und_an_ihrem_Tag_mit_False()
        Neu(TerminArtenEnum.aufgabe, New Date(2026, 1, 5))
        ' With True, tasks are listed even far from their date; with False, only on their own day.
        Assert.Single(prg.GetTermin(2026, 12, 15, 3, True))
        Assert.Empty(prg.GetTermin(2026, 12, 15, 3, False))
        Assert.Single(prg.GetTermin(2026, 1, 5, 1, False))
    End Sub

    <Fact>
    Public Sub GetTermin_29_Februar_faellt_in_anderen_Jahren_auf_den_1_Maerz()
        Neu(TerminArtenEnum.geburtstag, New Date(2000, 2, 29))
        ' 2027 is not a leap year, so the window 27 February to 3 March shows the entry on 1
        ' March.
        Assert.Equal(New Date(2027, 3, 1), prg.GetTermin(2027, 2, 27, 5, False).Single().Datum)
        Assert.Equal(New Date(2028, 2, 29), prg.GetTermin(2028, 2, 27, 5, False).Single().Datum)
    End Sub

    <Fact>
    Public Sub IsTermin_setzt_die_Farbe_der_Art_und_bei_mehreren_FarbeMehrfach()
        ' IsTermin returns whether the day has an entry and sets prg.TerminFarbe as a side effect.
        Assert.False(prg.IsTermin(2026, 6, 1))
        Neu(TerminArtenEnum.geburtstag, New Date(1980, 6, 1))
        Assert.True(prg.IsTermin(2026, 6, 1))
        Assert.Equal(Einstellungen.Default.FarbeGeburtstag, prg.TerminFarbe)
        ' A second entry on the same day switches the colour to the one for several entries.
        Neu(TerminArtenEnum.termin, New Date(2026, 6, 1, 14, 0, 0))
        Assert.True(prg.IsTermin(2026, 6, 1))
        Assert.Equal(Einstellungen.Default.FarbeMehrfach, prg.TerminFarbe)
        Assert.False(prg.IsTermin(2026, 6, 2))
    End Sub

    <Fact>
    Public Sub Save_und_Load_geben_dieselben_Eintraege()
        Dim T = Neu(TerminArtenEnum.jahrestag, New Date(2001, 5, 4, 18, 15, 0), "Hochzeit")
        T.Text = "Text" : T.Mail = "a@b.de" : T.Telefon = "0123" : T.Wiederholung = 4 : T.DatumEnde = New Date(2001, 5, 6)
        ' A fresh GUID folder keeps test runs from sharing a file; the whole folder is deleted at
        ' the end.
        Dim Datei As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "Termine.SFGeb")
        prg.Save(Datei)
        prg.Termine.Clear()
        prg.Load(Datei)
        Dim G = prg.Termine.Single()
        Assert.Equal({"Hochzeit", "Text", "a@b.de", "0123"}, {G.Titel, G.Text, G.Mail, G.Telefon})
        Assert.Equal(T.Datum, G.Datum)
        Assert.Equal(T.DatumEnde, G.DatumEnde)
        Assert.Equal(TerminArtenEnum.jahrestag, G.TerminArt)
        Assert.Equal(4, G.Wiederholung)
        Directory.Delete(Path.GetDirectoryName(Datei), True)
    End Sub

    <Fact>
    Public Sub Sort_ordnet_nach_Datum()
        Neu(TerminArtenEnum.termin, New Date(2026, 3, 2, 10, 0, 0), "B")
        Neu(TerminArtenEnum.termin, New Date(2026, 3, 2, 8, 0, 0), "A")
        Neu(TerminArtenEnum.termin, New Date(2026, 1, 1), "0")
        ' Sorting uses the entries' own comparison, here by date and then time: 0 (1 January), A
        ' (08:00), B (10:00).
        prg.Termine.Sort()
        Assert.Equal("0AB", String.Concat(prg.Termine.Select(Function(T) T.Titel)))
    End Sub
End Class

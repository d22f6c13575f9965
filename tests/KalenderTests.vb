Imports Einstellungen = SF_Geburtstagstermine.My.MySettings

'Die Kalenderregeln von ClassKalender: Feiertage, Ostern, Namen, Kalenderwochen.
<Collection("Programm")>
Public Class KalenderTests

    <Fact>
    Public Sub Ostern_gregorianisch_julianisch_und_vor_dem_Jahr_1()
        Assert.Equal(New Date(2024, 3, 31), kalender.GetEasterDate(2024))
        Assert.Equal(New Date(2026, 4, 5), kalender.GetEasterDate(2026))
        Assert.Equal(New Date(2019, 4, 21), kalender.GetEasterDate(2019))
        ' 1500 is computed with the Julian rule, as the test name says. Year 0 is rejected with
        ' ArgumentOutOfRangeException.
        Assert.Equal(New Date(1500, 4, 19), kalender.GetEasterDate(1500))
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() kalender.GetEasterDate(0))
    End Sub

    <Fact>
    Public Sub SetFeiertage_benennt_alle_und_markiert_die_abgeschalteten_als_Halbfeiertag()
        ' SetFeiertage fills prg.Feiertag and prg.Halbfeiertag for the whole year. Named days such
        ' as Rosenmontag and Muttertag are marked as Halbfeiertag, while public holidays such as
        ' Karfreitag are not.
        kalender.SetFeiertage(2026)
        Assert.Equal("Karfreitag", prg.Feiertag(4, 3))
        Assert.False(prg.Halbfeiertag(4, 3))
        Assert.Equal("Rosenmontag", prg.Feiertag(2, 16))
        Assert.True(prg.Halbfeiertag(2, 16))
        Assert.Equal("Chr. Himmelfahrt", prg.Feiertag(5, 14))
        Assert.Equal("Muttertag", prg.Feiertag(5, 10))
        Assert.True(prg.Halbfeiertag(5, 10))
        Assert.Equal("Buß- u.Bettag", prg.Feiertag(11, 18))
        Assert.Equal("1.Advent", prg.Feiertag(11, 29))
        Assert.Equal("4.Advent", prg.Feiertag(12, 20))
        Assert.Equal("Tag d.Dt. Einheit", prg.Feiertag(10, 3))
        Assert.False(prg.Halbfeiertag(10, 3))
        Assert.Equal("", prg.Feiertag(10, 26))
        Assert.Equal("1. Weihnachtsf.", kalender.GetFeiertag(2026, 12, 25))
        Assert.Equal("", prg.Feiertag(3, 3))
    End Sub

    <Fact>
    Public Sub Land_16_benennt_die_Weihnachtstage_um()
        ' Land is a shared setting, so the Finally block sets it back to 0 for the other tests.
        Einstellungen.Default.Land = 16
        Try
            kalender.SetFeiertage(2026)
            Assert.Equal("Christtag", prg.Feiertag(12, 25))
            Assert.Equal("Stefanitag", prg.Feiertag(12, 26))
            Assert.False(prg.Halbfeiertag(12, 26))
        Finally
            Einstellungen.Default.Land = 0
        End Try
    End Sub

    <Fact>
    Public Sub Muttertag_weicht_dem_Pfingstsonntag_eine_Woche_aus()
        ' In 2008, Pentecost Sunday fell on 11 May, the second Sunday of May, so Mother's Day
        ' moves one week earlier to 4 May.
        kalender.SetFeiertage(2008)
        Assert.Equal("Pfingstsonntag", prg.Feiertag(5, 11))
        Assert.Equal("Muttertag", prg.Feiertag(5, 4))
    End Sub

    <Fact>
    Public Sub Monats_und_Wochentagsnamen()
        Assert.Equal("März", kalender.getMonat(3))
        ' A month number outside 1 to 12 returns an empty string instead of failing.
        Assert.Equal("", kalender.getMonat(13))
        Assert.Equal("Di", kalender.GetWochentag(2026, 12, 15))
        Assert.Equal("So", kalender.GetWochentag(2027, 1, 3))
    End Sub

    <Fact>
    Public Sub Kalenderwochen_nach_ISO_8601()
        Assert.Equal("KW 51 2026", kalender.GetCalendarWeek(New Date(2026, 12, 15)).ToString())
        ' 30 December 2024 is a Monday in the week containing Thursday 2 January 2025, so it
        ' belongs to week 1 of 2025. Friday 1 January 2021 still belongs to week 53 of 2020.
        Assert.Equal("KW 1 2025", kalender.GetCalendarWeek(New Date(2024, 12, 30)).ToString())
        Assert.Equal("KW 53 2020", kalender.GetCalendarWeek(New Date(2021, 1, 1)).ToString())
        ' 2020 is a leap year that starts on a Wednesday, so it has 53 weeks. 2021 starts on a
        ' Friday and has 52.
        Assert.Equal(53, ClassKalender.GetNumberOfCalenderWeeks(2020))
        Assert.Equal(52, ClassKalender.GetNumberOfCalenderWeeks(2021))
    End Sub
End Class

Imports Einstellungen = SF_Geburtstagstermine.My.MySettings
Imports System.Drawing.Printing

'FormDrucken: Liste und Kalender, Kopien und Druckerausgleich (braucht einen Drucker, z. B. CUPS-PDF).
<Collection("Programm")>
Public Class DruckenTests

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts with one birthday on 5
    ''' March and zero printer offsets. The Programm collection runs these tests one after another
    ''' with the other classes that share prg and the settings.
    ''' </summary>
    Public Sub New()
        prg.Termine.Clear()
        prg.Termine.Add(New ClassTermin With {.Titel = "Anna", .TerminArt = TerminArtenEnum.geburtstag, .Datum = New Date(1990, 3, 5)})
        Einstellungen.Default.DruckAusgleichX = 0
        Einstellungen.Default.DruckAusgleichY = 0
    End Sub

    ''' <summary>
    ''' Prints the range from 1 March 2026 to Ende into a PreviewPrintController instead of a
    ''' printer, and returns one bitmap per page. Kalender chooses the calendar layout instead of
    ''' the list layout through the setting.
    ''' </summary>
    Private Shared Function Seiten(ByVal Kalender As Boolean, ByVal Ende As Date, Optional ByVal AlleTage As Boolean = False) As Bitmap()
        Einstellungen.Default.DruckenKalender = Kalender
        Using Drucken As New FormDrucken
            Drucken.RadioButtonAlleTage.Checked = AlleTage
            Dim Vorschau As New PreviewPrintController
            Drucken.druckDatum = New Date(2026, 3, 1)
            Drucken.druckDatumEnde = Ende
            Drucken.PrintDocument1.PrintController = Vorschau
            Drucken.PrintDocument1.Print()
            Return Vorschau.GetPreviewPageInfo().Select(Function(S) CType(S.Image, Bitmap)).ToArray()
        End Using
    End Function

    'Erste Spalte und Zeile mit Druck
    Private Shared Function Anfang(ByVal Seite As Bitmap) As Point
        ' Starting at the full width and height means a page with no ink returns (Width, Height).
        ' A pixel with brightness below 0.5 counts as printed.
        Dim Links As Integer = Seite.Width, Oben As Integer = Seite.Height
        For x As Integer = 0 To Seite.Width - 1
            For y As Integer = 0 To Seite.Height - 1
                If Seite.GetPixel(x, y).GetBrightness() < 0.5 Then
                    Links = Math.Min(Links, x)
                    Oben = Math.Min(Oben, y)
                End If
            Next
        Next
        Return New Point(Links, Oben)
    End Function

    <Fact>
    Public Sub Kalender_druckt_zwei_Monate_je_Seite()
        ' With two months per page, March to April fits on one page, and March to May needs two.
        Assert.Single(Seiten(True, New Date(2026, 4, 30)))
        Assert.Equal(2, Seiten(True, New Date(2026, 5, 31)).Length)
    End Sub

    <Fact>
    Public Sub Kalender_führt_auch_Tage_ohne_Einträge_nicht_über_den_Seitenrand()
        For Tag As Integer = 2 To 9
            ' Name days are yearly entries, so the year-2000 dates still fall on 2 to 9 March 2026
            ' and fill those day fields.
            prg.Termine.Add(New ClassTermin With {.Titel = "Eintrag", .TerminArt = TerminArtenEnum.namenstag, .Datum = New Date(2000, 3, Tag)})
        Next
        Dim Seite As Bitmap = Seiten(True, New Date(2026, 3, 31))(0)
        Dim Unten As Integer = 0
        For y As Integer = 0 To Seite.Height - 1
            For x As Integer = 0 To Seite.Width / 2
                If Seite.GetPixel(x, y).GetBrightness() < 0.5 Then Unten = y
            Next
        Next
        ' Only the left half of the page is scanned. The lowest ink must stay within 277/297 of
        ' the page height, which leaves the bottom 20 of 297 parts empty.
        Assert.InRange(Unten, 0, 277 * Seite.Height / 297)
    End Sub

    <Fact>
    Public Sub Liste_aller_Tage_druckt_jeden_Tag_einmal()
        ' With no entries left, each printed line is a day heading. March 31 days plus April 30
        ' days gives 61 lines.
        prg.Termine.Clear()
        Dim Zeilen As Integer = 0
        For Each Seite As Bitmap In Seiten(False, New Date(2026, 4, 30), True)
            Dim Vorher As Boolean = False
            For y As Integer = 0 To Seite.Height - 1
                Dim Tinte As Boolean = False
                For x As Integer = 0 To Seite.Width / 2
                    If Seite.GetPixel(x, y).GetBrightness() < 0.5 Then Tinte = True
                Next
                ' A line is counted at each change from an empty pixel row to an inked one, so one
                ' line of text spanning many pixel rows counts once.
                If Tinte And Not Vorher Then Zeilen += 1
                Vorher = Tinte
            Next
        Next
        Assert.Equal(61, Zeilen)
    End Sub

    <Fact>
    Public Sub Druckerausgleich_verschiebt_die_Seite_nach_rechts_und_unten()
        Dim Ohne As Point = Anfang(Seiten(False, New Date(2026, 3, 31))(0))
        Einstellungen.Default.DruckAusgleichX = 10
        Einstellungen.Default.DruckAusgleichY = 5
        Dim Mit As Point = Anfang(Seiten(False, New Date(2026, 3, 31))(0))
        ' The page is 827 pixels wide for 210 mm, about 3.94 pixels per mm. The 10 mm and 5 mm
        ' offsets should therefore move the first ink about 39 pixels right and 20 down, within a
        ' tolerance of 3 pixels.
        Dim ProMillimeter As Double = 827 / 210
        Assert.InRange(Mit.X - Ohne.X, 10 * ProMillimeter - 3, 10 * ProMillimeter + 3)
        Assert.InRange(Mit.Y - Ohne.Y, 5 * ProMillimeter - 3, 5 * ProMillimeter + 3)
    End Sub

    <Fact>
    Public Sub Drucken_gibt_die_Anzahl_der_Kopien_an_den_Drucker()
        Einstellungen.Default.DruckenKalender = False
        Einstellungen.Default.DruckenAnzahlMonate = 3
        Using Drucken As New FormDrucken
            Drucken.Show()
            'Die gespeicherte Zahl der Monate steht im Dialog, eine neue wird gespeichert.
            Assert.Equal(3D, Drucken.NumericUpDownAnzahlMonate.Value)
            Drucken.NumericUpDownAnzahlMonate.Value = 2
            Assert.Equal(2, Einstellungen.Default.DruckenAnzahlMonate)
            Drucken.NumericUpDownSeitenanzahl.Value = 3
            Drucken.PrintDocument1.PrintController = New PreviewPrintController
            ' The print dialog opened by the button is confirmed through its OK button, so the
            ' Copies value from the dialog reaches PrinterSettings.
            Bestaetigt(AddressOf Drucken.ButtonDrucken.PerformClick)
            Assert.Equal(3, Drucken.PrintDocument1.PrinterSettings.Copies)
        End Using
    End Sub
End Class

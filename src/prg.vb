Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Gemeinsamer Programmzustand: Feiertage, Tagesfelder des Kalenders, der gewählte Tag und die
''' Einträge der Termindatei.
''' </summary>
Public Module prg
    Public Feiertag(12, 31) As String
    Public Halbfeiertag(12, 31) As Boolean
    Public rec(31, 12) As RectangleF
    Public DatumAktuell As Date = Today
    Public TerminFarbe As Color
    Public TerminAnzeige As New List(Of ClassTermin)
    Public Termine As New List(Of ClassTermin)
    Public vorschau As Boolean
    Public drucken As Boolean
    Public Wochentage() As String = {"", "Sonntag", "Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag"}
    Private Serializer As New XmlSerializer(GetType(List(Of ClassTermin)))
    Public kalender As New ClassKalender With {.Transparenz = 255, .RahmenStärke = 1, .FarbeRahmen = Color.Gray,
        .FarbeBox1 = Color.White, .FarbeBox2 = Color.WhiteSmoke, .FarbeBoxTermin = Color.LightSkyBlue}

    ''' <summary>
    ''' True, wenn der Eintrag auf den Tag fällt. Jährliche Einträge fallen auf ihren Monat und Tag,
    ''' der 29. Februar in anderen Jahren auf den 1. März.
    ''' </summary>
    Public Function FälltAuf(ByVal T As ClassTermin, ByVal Tag As Date) As Boolean
        If T.TerminArt < TerminArtenEnum.termin Then
            If T.Datum.Month = 2 And T.Datum.Day = 29 And Not Date.IsLeapYear(Tag.Year) Then
                Return Tag.Month = 3 And Tag.Day = 1
            End If
            Return T.Datum.Month = Tag.Month And T.Datum.Day = Tag.Day
        End If
        If T.TerminArt = TerminArtenEnum.termin And T.Wiederholung = 4 Then
            Return Tag >= T.Datum.Date And Tag <= T.DatumEnde.Date
        End If
        Return T.Datum.Date = Tag
    End Function

    ''' <summary>
    ''' Neue Liste der Einträge an anzahlTage Tagen ab dem Datum. Jährliche Einträge kommen als Kopie
    ''' mit Datum im Jahr des Tages und DatumEnde mit ihrem ursprünglichen Datum.
    ''' </summary>
    Public Function GetTermin(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer, ByVal anzahlTage As Integer, ByVal mitAufgaben As Boolean) As List(Of ClassTermin)
        Dim Liste As New List(Of ClassTermin)
        For i As Integer = 0 To anzahlTage - 1
            Dim Datum As Date = New Date(jahr, monat, tag).AddDays(i)
            For Each T As ClassTermin In Termine
                If mitAufgaben And T.TerminArt = TerminArtenEnum.aufgabe Then
                    If i = 0 Then Liste.Add(T)
                ElseIf FälltAuf(T, Datum) Then
                    If T.TerminArt < TerminArtenEnum.termin Then
                        Dim Kopie As ClassTermin = T.Kopie()
                        Kopie.Datum = Datum.Add(T.Datum.TimeOfDay)
                        Kopie.DatumEnde = T.Datum
                        Liste.Add(Kopie)
                    ElseIf Not Liste.Contains(T) Then
                        Liste.Add(T)
                    End If
                End If
            Next
        Next
        Return Liste
    End Function

    ''' <summary>
    ''' True, wenn ein Eintrag auf den Tag fällt; TerminFarbe wird die Farbe seiner Art, bei mehreren
    ''' FarbeMehrfach.
    ''' </summary>
    Public Function IsTermin(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As Boolean
        Dim Anzahl As Integer = 0
        Dim Datum As New Date(jahr, monat, tag)
        For Each T As ClassTermin In Termine
            If FälltAuf(T, Datum) Then
                Anzahl += 1
                Select Case T.TerminArt
                    Case TerminArtenEnum.geburtstag : TerminFarbe = My.Settings.FarbeGeburtstag
                    Case TerminArtenEnum.namenstag : TerminFarbe = My.Settings.FarbeNamenstag
                    Case TerminArtenEnum.jahrestag : TerminFarbe = My.Settings.FarbeHochzeit
                    Case TerminArtenEnum.termin : TerminFarbe = My.Settings.FarbeTermin
                    Case Else : TerminFarbe = My.Settings.FarbeAufgabe
                End Select
            End If
        Next
        If Anzahl > 1 Then TerminFarbe = My.Settings.FarbeMehrfach
        Return Anzahl > 0
    End Function

    Public Sub Save(ByVal Datei As String)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(Datei)))
        Using Stream As New FileStream(Datei, FileMode.Create)
            Serializer.Serialize(Stream, Termine)
        End Using
    End Sub

    ''' <summary>
    ''' Liest alle Einträge der Datei; fehlt sie, bleibt die Liste leer.
    ''' </summary>
    Public Sub Load(ByVal Datei As String)
        Termine.Clear()
        If Not File.Exists(Datei) Then Exit Sub
        Using Stream As New FileStream(Datei, FileMode.Open, FileAccess.Read)
            Termine.AddRange(CType(Serializer.Deserialize(Stream), List(Of ClassTermin)))
        End Using
    End Sub
End Module

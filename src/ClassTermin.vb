''' <summary>
''' Ein Eintrag der Termindatei: Geburtstag, Namenstag, Jahrestag, Termin oder Aufgabe.
''' Datum trägt die Uhrzeit; 00:00 heißt ohne Uhrzeit.
''' </summary>
Public Class ClassTermin
    Implements IComparable(Of ClassTermin)

    Public Property Titel As String = ""
    Public Property Text As String = ""
    Public Property Mail As String = ""
    Public Property Telefon As String = ""
    Public Property Datum As Date
    Public Property DatumEnde As Date
    Public Property TerminArt As TerminArtenEnum
    'Wiederholung 4: der Termin gilt an jedem Tag von Datum bis DatumEnde
    Public Property Wiederholung As Integer

    Public Function CompareTo(ByVal other As ClassTermin) As Integer Implements IComparable(Of ClassTermin).CompareTo
        Return Datum.CompareTo(other.Datum)
    End Function

    Public Function Kopie() As ClassTermin
        Return CType(MemberwiseClone(), ClassTermin)
    End Function
End Class

'Arten unter 3 kommen jedes Jahr wieder
Public Enum TerminArtenEnum
    geburtstag = 0
    namenstag = 1
    jahrestag = 2
    termin = 3
    aufgabe = 4
End Enum

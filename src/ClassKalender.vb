' Draws one month as a grid of day cells onto a GDI+ Graphics surface, in a screen variant and a
' print variant, and fills the holiday data for a year. Both drawing methods first call
' SetFeiertage. It clears prg.Feiertag and prg.Halbfeiertag, indexed by month and day, and refills
' them from the Easter date given by GetEasterDate and from My.Settings switches. The day loop
' then reads those entries through GetFeiertag, so they must be filled for the drawn year before
' any lookup. Each drawn cell rectangle is stored in prg.rec. The shared functions at the end
' compute ISO 8601 week numbers.
Imports System.Drawing.Drawing2D

Public Class ClassKalender
    Dim _BildRand As Single
    ''' <summary>
    ''' Pen width of the cell frames in both drawing methods. Zero or less draws no frames at all,
    ''' including the inner frame that marks today on screen.
    ''' </summary>
    Dim _RahmenStärke As Single
    Dim _BildRahmenStärke As Single
    Dim _BildSchattenStärke As Single
    ''' <summary>
    ''' In paintKalender the shadow rectangle is shifted right and down by this amount. In
    ''' printKalender it only switches the shadow on when above zero, and the shift there is fixed
    ''' at 1.
    ''' </summary>
    Dim _SchattenStärke As Single
    ''' <summary>
    ''' Used as the alpha value of every cell fill through Color.FromArgb. It must therefore lie
    ''' between 0 and 255, or the fill call throws ArgumentException. 0 makes the fills invisible
    ''' and 255 makes them opaque.
    ''' </summary>
    Dim _Transparenz As Single
    ''' <summary>
    ''' Both drawing methods overwrite this with 7 on entry, so column count, cell width and row
    ''' count there always follow a seven-day week.
    ''' </summary>
    Dim _Spalten As Single
    Dim _Höhe As Single
    Dim _Breite As Single
    Dim _Seitenanzahl As Single
    Dim _PaintTerminText As Boolean
    Dim _PaintMonat As Boolean
    Dim _PaintWochentagOben As Boolean
    Dim _Querformat As Boolean
    Dim _FontTitel As Font
    Dim _FontMonat As Font
    Dim _FontDatumZahl As Font
    Dim _FontDatumWochentag As Font
    Dim _FontFeiertag As Font
    Dim _FontTermin As Font
    Dim _FontBildUnterschrift As Font
    Dim _FontFußzeile As Font
    Dim _FontWochennummer As Font
    Dim _FarbeTitel As Color
    Dim _FarbeMonat As Color
    Dim _FarbeDatum As Color
    Dim _FarbeDatumSo As Color
    Dim _FarbeFeiertag As Color
    Dim _FarbeTermin As Color
    Dim _FarbeBildUnterschrift As Color
    Dim _FarbeFußzeile As Color
    Dim _BildFarbeRahmen As Color
    Dim _BildFarbeSchatten As Color
    Dim _FarbeRahmen As Color
    Dim _FarbeSchatten As Color
    Dim _FarbeBox1 As Color
    Dim _FarbeBox2 As Color
    Dim _FarbeBoxSonntag As Color
    Dim _FarbeBoxTermin As Color
    Dim _FarbeWochentag As Color
    Dim _FarbeBoxSa As Color
    Dim _FarbeDatumSa As Color
    Dim _FarbeWochennummer As Color
#Region "Eigenschaften"
    'Bild-Rand: unbedruckter Rand des Bildes
    Property BildRand As Single
        Get
            Return _BildRand
        End Get
        Set(ByVal value As Single)
            _BildRand = value
        End Set
    End Property

    'rahmenstärke: Breite in Punkt zB die Breite des Rahmens beim Zeichnen der Boxen 
    Property RahmenStärke As Single
        Get
            Return _RahmenStärke
        End Get
        Set(ByVal value As Single)
            _RahmenStärke = value
        End Set
    End Property

    'bildRahmenstärke : zeichnet der Rahmen um das Bild (Rechteck)
    Property BildRahmenStärke As Single
        Get
            Return _BildRahmenStärke
        End Get
        Set(ByVal value As Single)
            _BildRahmenStärke = value
        End Set
    End Property

    'Schattenstärke : zeichnet einen Schatten neben das Bild 
    Property BildSchattenStärke As Single
        Get
            Return _BildSchattenStärke
        End Get
        Set(ByVal value As Single)
            _BildSchattenStärke = value
        End Set
    End Property

    'Schattenstärke : der Kalender wird auf einen "Hintergrund" gedruckt, der dunkel ist
    Property SchattenStärke As Single
        Get
            Return _SchattenStärke
        End Get
        Set(ByVal value As Single)
            _SchattenStärke = value
        End Set
    End Property

    'Transparenz von 0 bis 255
    'Transparenz: mit welcher Transparenz werden die Felder/Boxen gezeichnet
    Property Transparenz As Single
        Get
            Return _Transparenz
        End Get
        Set(ByVal value As Single)
            _Transparenz = value
        End Set
    End Property

    'Spalten: Anzahl der Tage eine Woche
    Property Spalten As Single
        Get
            Return _Spalten
        End Get
        Set(ByVal value As Single)
            _Spalten = value
        End Set
    End Property

    'Höhe: Höhe des zu bedruckenden Bereichs
    Property Höhe As Single
        Get
            Return _Höhe
        End Get
        Set(ByVal value As Single)
            _Höhe = value
        End Set
    End Property

    'Breite: Breite des zu bedruckenden Bereichs
    Property Breite As Single
        Get
            Return _Breite
        End Get
        Set(ByVal value As Single)
            _Breite = value
        End Set
    End Property

    'Seitenanzahl: Anzahl der Seiten
    Property Seitenanzahl As Single
        Get
            Return _Seitenanzahl
        End Get
        Set(ByVal value As Single)
            _Seitenanzahl = value
        End Set
    End Property


    'in die Datumsfelder wird ein Termin gedruckt
    'boolean
    Property PaintTerminText As Boolean
        Get
            Return _PaintTerminText
        End Get
        Set(ByVal value As Boolean)
            _PaintTerminText = value
        End Set
    End Property


    'der Monat wird neben die Zahlen gezeichnet
    '(überlagert ggfs. 1 Box)
    Property PaintMonat As Boolean
        Get
            Return _PaintMonat
        End Get
        Set(ByVal value As Boolean)
            _PaintMonat = value
        End Set
    End Property

    Property PaintWochentagOben As Boolean
        Get
            Return _PaintWochentagOben
        End Get
        Set(ByVal value As Boolean)
            _PaintWochentagOben = value
        End Set
    End Property

    'Querformat: weniger Spalten je Monat
    'boolean
    Property Querformat As Boolean
        Get
            Return _Querformat
        End Get
        Set(ByVal value As Boolean)
            _Querformat = value
        End Set
    End Property




    'Titel: wird über den Kalender gedruckt
    'Font
    Property FontTitel As Font
        Get
            Return _FontTitel
        End Get
        Set(ByVal value As Font)
            _FontTitel = value
        End Set
    End Property

    'Monat:  Name und Jahr des Monats neben der Tageszahl
    'Font
    Property FontMonat As Font
        Get
            Return _FontMonat
        End Get
        Set(ByVal value As Font)
            _FontMonat = value
        End Set
    End Property

    'DatumZahl: Die Zahl im Feld
    'Font
    Property FontDatumZahl As Font
        Get
            Return _FontDatumZahl
        End Get
        Set(ByVal value As Font)
            _FontDatumZahl = value
        End Set
    End Property

    'DatumWochentag
    'Font
    Property FontDatumWochentag As Font
        Get
            Return _FontDatumWochentag
        End Get
        Set(ByVal value As Font)
            _FontDatumWochentag = value
        End Set
    End Property


    'Feiertag: 
    'Font
    Property FontFeiertag As Font
        Get
            Return _FontFeiertag
        End Get
        Set(ByVal value As Font)
            _FontFeiertag = value
        End Set
    End Property


    'Termin: 
    'Font
    Property FontTermin As Font
        Get
            Return _FontTermin
        End Get
        Set(ByVal value As Font)
            _FontTermin = value
        End Set
    End Property

    'Bildunterschrift: 
    'Font
    Property FontBildUnterschrift As Font
        Get
            Return _FontBildUnterschrift
        End Get
        Set(ByVal value As Font)
            _FontBildUnterschrift = value
        End Set
    End Property

    'Fußzeile: 
    'Font
    Property FontFußzeile As Font
        Get
            Return _FontFußzeile
        End Get
        Set(ByVal value As Font)
            _FontFußzeile = value
        End Set
    End Property

    'Wochennummer: 
    'Font
    Property FontWochennummer As Font
        Get
            Return _FontWochennummer
        End Get
        Set(ByVal value As Font)
            _FontWochennummer = value
        End Set
    End Property


    'Titel: 
    'Color
    Property FarbeTitel As Color
        Get
            Return _FarbeTitel
        End Get
        Set(ByVal value As Color)
            _FarbeTitel = value
        End Set
    End Property

    'Monat: 
    'Color
    Property FarbeMonat As Color
        Get
            Return _FarbeMonat
        End Get
        Set(ByVal value As Color)
            _FarbeMonat = value
        End Set
    End Property

    'DatumZahl: 
    'Color
    Property FarbeDatum As Color
        Get
            Return _FarbeDatum
        End Get
        Set(ByVal value As Color)
            _FarbeDatum = value
        End Set
    End Property

    'DatumZahlSo: 
    'Color
    Property FarbeDatumSo As Color
        Get
            Return _FarbeDatumSo
        End Get
        Set(ByVal value As Color)
            _FarbeDatumSo = value
        End Set
    End Property

    'Feiertag: 
    'Color
    Property FarbeFeiertag As Color
        Get
            Return _FarbeFeiertag
        End Get
        Set(ByVal value As Color)
            _FarbeFeiertag = value
        End Set
    End Property

    'Termin: 
    'Color
    Property FarbeTermin As Color
        Get
            Return _FarbeTermin
        End Get
        Set(ByVal value As Color)
            _FarbeTermin = value
        End Set
    End Property

    'Bildunterschrift: 
    'Color
    Property FarbeBildUnterschrift As Color
        Get
            Return _FarbeBildUnterschrift
        End Get
        Set(ByVal value As Color)
            _FarbeBildUnterschrift = value
        End Set
    End Property

    'Fußzeile: 
    'Color
    Property FarbeFußzeile As Color
        Get
            Return _FarbeFußzeile
        End Get
        Set(ByVal value As Color)
            _FarbeFußzeile = value
        End Set
    End Property

    'Bildrahmen: 
    'Color
    Property BildFarbeRahmen As Color
        Get
            Return _BildFarbeRahmen
        End Get
        Set(ByVal value As Color)
            _BildFarbeRahmen = value
        End Set
    End Property

    'Bildschatten: 
    'Color
    Property BildFarbeSchatten As Color
        Get
            Return _BildFarbeSchatten
        End Get
        Set(ByVal value As Color)
            _BildFarbeSchatten = value
        End Set
    End Property

    'Rahmen: 
    'Color
    Property FarbeRahmen As Color
        Get
            Return _FarbeRahmen
        End Get
        Set(ByVal value As Color)
            _FarbeRahmen = value
        End Set
    End Property

    'Schatten: 
    'Color
    Property FarbeSchatten As Color
        Get
            Return _FarbeSchatten
        End Get
        Set(ByVal value As Color)
            _FarbeSchatten = value
        End Set
    End Property

    'Box1: 
    'Color
    Property FarbeBox1 As Color
        Get
            Return _FarbeBox1
        End Get
        Set(ByVal value As Color)
            _FarbeBox1 = value
        End Set
    End Property

    'Box2: 
    'Color
    Property FarbeBox2 As Color
        Get
            Return _FarbeBox2
        End Get
        Set(ByVal value As Color)
            _FarbeBox2 = value
        End Set
    End Property

    'BoxSonntag: 
    'Color
    Property FarbeBoxSonntag As Color
        Get
            Return _FarbeBoxSonntag
        End Get
        Set(ByVal value As Color)
            _FarbeBoxSonntag = value
        End Set
    End Property

    'BoxTermin: 
    'Color
    Property FarbeBoxTermin As Color
        Get
            Return _FarbeBoxTermin
        End Get
        Set(ByVal value As Color)
            _FarbeBoxTermin = value
        End Set
    End Property

    'Wochentag: 
    'Color
    Property FarbeWochentag As Color
        Get
            Return _FarbeWochentag
        End Get
        Set(ByVal value As Color)
            _FarbeWochentag = value
        End Set
    End Property

    'BoxSa: 
    'Color
    Property FarbeBoxSa As Color
        Get
            Return _FarbeBoxSa
        End Get
        Set(ByVal value As Color)
            _FarbeBoxSa = value
        End Set
    End Property

    'DatumSa: 
    'Color
    Property FarbeDatumSa As Color
        Get
            Return _FarbeDatumSa
        End Get
        Set(ByVal value As Color)
            _FarbeDatumSa = value
        End Set
    End Property

    'Wochennummer: 
    'Color
    Property FarbeWochennummer As Color
        Get
            Return _FarbeWochennummer
        End Get
        Set(ByVal value As Color)
            _FarbeWochennummer = value
        End Set
    End Property


#End Region

#Region "Methoden"
    ''' <summary>
    ''' Draws the screen view of one month into rec: the month name on top, a grey row of weekday
    ''' abbreviations, then one cell per day in Monday-first columns. Each cell gets a fill chosen
    ''' by priority, an optional frame and the day number. rec is passed by value, so shrinking it
    ''' here does not change the caller's rectangle.
    ''' </summary>
    Public Sub paintKalender(ByVal gr As Graphics, ByVal Monat As Integer, ByVal Jahr As Integer, ByVal rec As RectangleF)

        Spalten = 7
        Dim BoxZeilen As Integer      'Anzahl der Zeilen für die Feiertags-Boxen je Monat
        Dim Fontsize As Integer
        ' The font size follows the main form's width. Wider than 1000 gives 8 pt, otherwise 6 pt,
        ' so day numbers shrink in small windows.
        If My.Forms.FormMain.Width > 1000 Then
            Fontsize = 8
        Else
            Fontsize = 6
        End If
        Dim boxFont As New Font("Arial", Fontsize)
        Dim dayFont As New Font("Arial", 10, FontStyle.Bold)
        Dim Feiertag As String                                 ' Bezeichnung Feiertag
        Dim sf As New StringFormat()
        ' Spalten was set to 7 just above, so each cell is one seventh of the width; a width of
        ' 350 gives cells of 50.
        Dim cellWidth As Decimal = rec.Width / Spalten
        Dim cellHeight As Decimal
        Dim textHöhe As Single
        Dim x As Decimal
        Dim y As Decimal
        Dim zelleX As Integer
        Dim recTemp As New RectangleF
        Dim Tag As Integer = 1
        Dim NachbarschaftFarbe As Boolean = False
        ' For Spalten = 7: Floor(31/7) = 4, plus 1 for the seven-column case gives 5.
        ' IEEERemainder(31, 7) = 3 is positive, so the count becomes 6. That is enough for a
        ' 31-day month starting on Saturday or Sunday, which spans six weeks.
        BoxZeilen = Math.Floor(31 / Spalten)
        If Spalten > 15 And Spalten < 31 Then BoxZeilen = 2
        If Spalten = 7 Then BoxZeilen = BoxZeilen + 1
        If Math.IEEERemainder(31, Spalten) > 0 Then BoxZeilen = BoxZeilen + 1

        ' This must run before the loop, since GetFeiertag only reads the entries this call resets
        ' and fills for Jahr.
        SetFeiertage(Jahr)


        'Titel = Monat
        gr.DrawString(getMonat(Monat), dayFont, Brushes.Black, rec, sf)


        ' The title height plus 30 percent is cut off the top of rec, so the grid starts below the
        ' month name with a gap. The same cut follows for the weekday row, with 50 percent extra.
        textHöhe = gr.MeasureString(getMonat(Monat), dayFont, rec.Size, sf).Height  'ermittelt die von Text benötigte Höhe und Breite
        textHöhe = textHöhe + (textHöhe * 0.3)
        rec.Y += textHöhe
        rec.Height -= textHöhe
        textHöhe = gr.MeasureString("Mo", boxFont, rec.Size, sf).Height             ' Zeilen 
        recTemp.X = rec.X
        recTemp.Y = rec.Y
        recTemp.Width = cellWidth
        recTemp.Height = textHöhe
        sf.Alignment = StringAlignment.Near
        ' Labels are written one cell width apart, with Monday in the leftmost column, matching
        ' the column order the day loop uses.
        gr.DrawString("Mo", boxFont, Brushes.Gray, recTemp, sf)

        recTemp.X += recTemp.Width
        gr.DrawString("Di", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Mi", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Do", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Fr", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Sa", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("So", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width           'nach rechts gehen
        textHöhe = textHöhe + (textHöhe * 0.5)
        rec.Y += textHöhe
        rec.Height -= textHöhe
        ' The height left after both header rows is split into BoxZeilen equal rows, so every
        ' month gets six rows whatever its length.
        cellHeight = rec.Height / BoxZeilen
        x = rec.X
        y = rec.Y
        '###################################################################################

        ' Basis-Kalender wird erst an jedem  ersten eines Monats gestartet
        ' die Woche beginnt mit Montag
        If Spalten = 7 Then
            ' Weekday returns 1 for Sunday through 7 for Saturday, and this is turned into a
            ' Monday-first column. Sunday moves 6 cells right, Monday stays in column 0, and the
            ' others move zelleX - 2 cells. A month starting on Wednesday (4) begins 2 cells in.
            zelleX = Weekday(New Date(Jahr, Monat, Tag), FirstDayOfWeek.Sunday)  ' Weekday des Monatsersten
            If zelleX = 1 Then x += 6 * cellWidth       'Sonntag; tage verschieben, die 1-Feld-Box eigentlich nicht nötig
            If zelleX > 2 Then x += (zelleX - 2) * cellWidth 'Montag; 
        End If


        ' One pass per day from 1 upward. x moves one cell right each time and wraps to the next
        ' row; the loop ends after the month's last day.
        Do
            Feiertag = GetFeiertag(Jahr, Monat, Tag)               'Feiertag ermitteln
            'Kalender 
            recTemp.X = x
            recTemp.Y = y
            recTemp.Width = cellWidth
            recTemp.Height = cellHeight

            'schatten
            If SchattenStärke > 0 Then
                ' The shadow is drawn first, so the cell fill painted next covers all of it except
                ' the shifted right and bottom strip.
                gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeSchatten)), recTemp.X + SchattenStärke, recTemp.Y + SchattenStärke, recTemp.Width, recTemp.Height)

            End If

            'Monatstag
            prg.rec(Tag, Monat) = recTemp
            ' The full cell, before any text inset, has just been stored under day then month.
            ' Fill priority: the date in prg.DatumAktuell gets orange, then a day with an
            ' appointment gets prg.TerminFarbe, otherwise the row's alternating colour. The
            ' compared date is built with My.Settings.Jahr, not with the Jahr argument.
            If prg.DatumAktuell = New Date(My.Settings.Jahr, Monat, Tag) Then
                gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, Color.Orange)), recTemp)
            ElseIf prg.IsTermin(Jahr, Monat, Tag) Then
                gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, prg.TerminFarbe)), recTemp)
            Else
                ' NachbarschaftFarbe flips at each row wrap, so whole week rows alternate between
                ' FarbeBox1 and FarbeBox2.
                If NachbarschaftFarbe Then
                    gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBox2)), recTemp)
                Else
                    gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBox1)), recTemp)
                End If

            End If
            ' Today's cell gets an extra black frame inset by 1 on each side, drawn only when
            ' RahmenStärke is above zero. It sits inside the regular frame drawn next.
            If Jahr = Today.Year And Monat = Today.Month And Tag = Today.Day Then
                If RahmenStärke > 0 Then gr.DrawRectangle(New Pen(Color.Black, RahmenStärke), recTemp.X + 1, recTemp.Y + 1, recTemp.Width - 2, recTemp.Height - 2)
            End If
            If RahmenStärke > 0 Then gr.DrawRectangle(New Pen(FarbeRahmen, RahmenStärke), recTemp.X, recTemp.Y, recTemp.Width, recTemp.Height)
            sf.LineAlignment = StringAlignment.Center
            sf.Alignment = StringAlignment.Near
            ' The text area moves 4 to the right and loses 1 at top and bottom. With Near
            ' alignment and Center line alignment, the number sits at the left, vertically
            ' centred, clear of the frame.
            recTemp.X = recTemp.X + 4
            recTemp.Y = recTemp.Y + 1         'oben um 2 verkürzen für den 2.Rahmen
            recTemp.Height = recTemp.Height - 2

            ' VB evaluates And before Or. The number is therefore red when the day has a name not
            ' flagged Halbfeiertag, or whenever the day is a Sunday. Named days flagged
            ' Halbfeiertag stay black unless they fall on a Sunday.
            If Feiertag <> "" And prg.Halbfeiertag(Monat, Tag) = False Or GetWochentag(Jahr, Monat, Tag) = "So" Then
                gr.DrawString(Tag, boxFont, Brushes.Red, recTemp, sf)
            Else
                gr.DrawString(Tag, boxFont, Brushes.Black, recTemp, sf)
            End If

            x = x + cellWidth
            ' The 2 unit tolerance lets the wrap trigger even when the summed Decimal cell widths
            ' end just short of the right edge after seven steps.
            If x >= rec.X + rec.Width - 2 Then
                x = rec.X
                y = y + cellHeight
                NachbarschaftFarbe = Not NachbarschaftFarbe
            End If
            Tag = Tag + 1
            ' The 31 check is a hard cap. DaysInMonth ends the loop at the real month end, after
            ' day 28 in February 2023 and after day 29 in February 2024.
            If Tag > 31 Then Exit Do
            If Tag > Date.DaysInMonth(Jahr, Monat) Then Exit Do
        Loop
        ' The fonts and StringFormat made here are released. The Graphics belongs to the caller
        ' and stays open.
        boxFont.Dispose()
        dayFont.Dispose()
        sf.Dispose()

    End Sub

    ''' <summary>
    ''' Print variant of paintKalender with the same row count, column start and loop. It differs in
    ''' a fixed 8 pt day font and a 20 pt centred title that includes the year. Labels and numbers
    ''' are centred, the shadow shift is 1, and appointment cells use FarbeBoxTermin. There is no
    ''' marking for the current date or today.
    ''' </summary>
    Public Sub printKalender(ByVal gr As Graphics, ByVal Monat As Integer, ByVal Jahr As Integer, ByVal rec As RectangleF)
        Spalten = 7
        Dim BoxZeilen As Integer      'Anzahl der Zeilen für die Feiertags-Boxen je Monat
        Dim Fontsize As Integer = 8
        Dim boxFont As New Font("Arial", Fontsize)
        Dim dayFont As New Font("Arial", 20, FontStyle.Bold)
        Dim Feiertag As String                                 ' Bezeichnung Feiertag
        Dim sf As New StringFormat()
        Dim cellWidth As Decimal = rec.Width / Spalten
        Dim cellHeight As Decimal
        Dim textHöhe As Single
        Dim x As Decimal
        Dim y As Decimal
        Dim zelleX As Integer
        Dim recTemp As New RectangleF
        Dim Tag As Integer = 1
        Dim NachbarschaftFarbe As Boolean = False
        BoxZeilen = Math.Floor(31 / Spalten)
        If Spalten > 15 And Spalten < 31 Then BoxZeilen = 2
        If Spalten = 7 Then BoxZeilen = BoxZeilen + 1
        If Math.IEEERemainder(31, Spalten) > 0 Then BoxZeilen = BoxZeilen + 1

        SetFeiertage(Jahr)


        'Titel
        sf.Alignment = StringAlignment.Center
        ' The centred title shows the month name and the year, for example "Mai 2024".
        gr.DrawString(getMonat(Monat) & " " & Jahr, dayFont, Brushes.Black, rec, sf)

        ' The height is measured on the month name alone, while the drawn title also holds the
        ' year. The gap added below is 40 percent of that height.
        textHöhe = gr.MeasureString(getMonat(Monat), dayFont, rec.Size, sf).Height  'ermittelt die von Text benötigte Höhe und Breite
        textHöhe = textHöhe + (textHöhe * 0.4)
        rec.Y += textHöhe
        rec.Height -= textHöhe
        textHöhe = gr.MeasureString("Mo", boxFont, rec.Size, sf).Height             ' Zeilen 
        recTemp.X = rec.X
        recTemp.Y = rec.Y
        recTemp.Width = cellWidth
        recTemp.Height = textHöhe
        sf.Alignment = StringAlignment.Center
        gr.DrawString("Mo", boxFont, Brushes.Gray, recTemp, sf)

        recTemp.X += recTemp.Width
        gr.DrawString("Di", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Mi", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Do", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Fr", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("Sa", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width
        gr.DrawString("So", boxFont, Brushes.Gray, recTemp, sf)
        recTemp.X += recTemp.Width           'nach rechts gehen
        textHöhe = textHöhe + (textHöhe * 0.5)
        rec.Y += textHöhe
        rec.Height -= textHöhe
        ' As on screen, the remaining height is split into six equal rows.
        cellHeight = rec.Height / BoxZeilen
        x = rec.X
        y = rec.Y
        '###################################################################################

        ' Basis-Kalender wird erst an jedem  ersten eines Monats gestartet
        ' die Woche beginnt mit Montag
        If Spalten = 7 Then
            ' This is the same Monday-first start column as in paintKalender; a month starting on
            ' a Sunday begins in the seventh column.
            zelleX = Weekday(New Date(Jahr, Monat, Tag), FirstDayOfWeek.Sunday)  ' Weekday des Monatsersten
            If zelleX = 1 Then x += 6 * cellWidth       'Sonntag; tage verschieben, die 1-Feld-Box eigentlich nicht nötig
            If zelleX > 2 Then x += (zelleX - 2) * cellWidth 'Montag; 
        End If


        Do
            Feiertag = GetFeiertag(Jahr, Monat, Tag)               'Feiertag ermitteln
            'Kalender 
            recTemp.X = x
            recTemp.Y = y
            recTemp.Width = cellWidth
            recTemp.Height = cellHeight

            'schatten
            If SchattenStärke > 0 Then
                ' The shadow shift is 1 in each direction here; SchattenStärke only decides
                ' whether the shadow is drawn.
                gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeSchatten)), recTemp.X + 1, recTemp.Y + 1, recTemp.Width, recTemp.Height)

            End If

            'Monatstag
            prg.rec(Tag, Monat) = recTemp
            ' Appointments use the FarbeBoxTermin property here rather than prg.TerminFarbe, and
            ' the current date gets no special fill.
            If prg.IsTermin(Jahr, Monat, Tag) Then
                gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBoxTermin)), recTemp)
            Else
                If NachbarschaftFarbe Then
                    gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBox2)), recTemp)
                Else
                    gr.FillRectangle(New SolidBrush(Color.FromArgb(Transparenz, FarbeBox1)), recTemp)
                End If

            End If

            If RahmenStärke > 0 Then gr.DrawRectangle(New Pen(FarbeRahmen, RahmenStärke), recTemp.X, recTemp.Y, recTemp.Width, recTemp.Height)
            sf.LineAlignment = StringAlignment.Center
            ' Numbers are centred both ways, without the 4 unit left inset of the screen version.
            sf.Alignment = StringAlignment.Center
            recTemp.Y = recTemp.Y + 1         'oben um 2 verkürzen für den 2.Rahmen
            recTemp.Height = recTemp.Height - 2

            ' This is the same colour rule as on screen: red for full holidays and for every
            ' Sunday.
            If Feiertag <> "" And prg.Halbfeiertag(Monat, Tag) = False Or GetWochentag(Jahr, Monat, Tag) = "So" Then
                gr.DrawString(Tag, boxFont, Brushes.Red, recTemp, sf)
            Else
                gr.DrawString(Tag, boxFont, Brushes.Black, recTemp, sf)
            End If

            x = x + cellWidth
            If x >= rec.X + rec.Width - 2 Then
                x = rec.X
                y = y + cellHeight
                NachbarschaftFarbe = Not NachbarschaftFarbe
            End If
            Tag = Tag + 1
            If Tag > 31 Then Exit Do
            If Tag > Date.DaysInMonth(Jahr, Monat) Then Exit Do
        Loop
        boxFont.Dispose()
        dayFont.Dispose()
        sf.Dispose()

    End Sub


    ''' <summary>
    ''' Reads the name by month and day only; jahr is not used. The result therefore belongs to
    ''' whichever year SetFeiertage last filled, and an empty string means no entry.
    ''' </summary>
    Public Function GetFeiertag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As String
        Return prg.Feiertag(monat, tag)

    End Function

    ''' <summary>
    ''' Fills the holiday names for jahr in three groups. Movable dates are day offsets from Easter
    ''' Sunday, Muttertag and the Advent Sundays come from weekday arithmetic, and fixed dates are
    ''' written last. Halbfeiertag is set True when a day's My.Settings switch is off, so the name
    ''' still exists but the drawing code leaves it black. A later write to the same date replaces
    ''' the name, while a True Halbfeiertag flag is never set back to False after the clearing.
    ''' </summary>
    Public Sub SetFeiertage(ByVal jahr As Integer)
        Dim dow As Integer
        Dim offs As Integer
        Dim doa As Integer
        Dim osterdatum As DateTime

        ' EasterDate 
        ' Ostersonntag 

        osterdatum = GetEasterDate(jahr)
        Dim feiertagDatum As Date

        'Alle Feiertage zurücksetzen
        For i As Integer = 1 To 12
            For j As Integer = 1 To 31
                prg.Feiertag(i, j) = ""
                prg.Halbfeiertag(i, j) = False
            Next
        Next
        ' Easter offsets used: -48, -47, -46, -2, 0, +1, +7, +39, +49, +50 and later +60. Each
        ' name is always stored; only the Halbfeiertag flag depends on the setting. With Easter
        ' 2024 on 31 March, -48 is 12 February and +39 is 9 May.
        prg.Feiertag(osterdatum.AddDays(-48).Month, osterdatum.AddDays(-48).Day) = "Rosenmontag"
        If My.Settings.FeiertagRosenmontag = False Then prg.Halbfeiertag(osterdatum.AddDays(-48).Month, osterdatum.AddDays(-48).Day) = True
        prg.Feiertag(osterdatum.AddDays(-47).Month, osterdatum.AddDays(-47).Day) = "Fastnacht"
        If My.Settings.FeiertagFaschingsdienstag = False Then prg.Halbfeiertag(osterdatum.AddDays(-47).Month, osterdatum.AddDays(-47).Day) = True
        prg.Feiertag(osterdatum.AddDays(-46).Month, osterdatum.AddDays(-46).Day) = "Aschermittwoch"
        If My.Settings.FeiertagAschermittwoch = False Then prg.Halbfeiertag(osterdatum.AddDays(-46).Month, osterdatum.AddDays(-46).Day) = True
        prg.Feiertag(osterdatum.AddDays(-2).Month, osterdatum.AddDays(-2).Day) = "Karfreitag"
        If My.Settings.FeiertagKarfreitag = False Then prg.Halbfeiertag(osterdatum.AddDays(-2).Month, osterdatum.AddDays(-2).Day) = True
        prg.Feiertag(osterdatum.Month, osterdatum.Day) = "Ostersonntag"
        If My.Settings.FeiertagOstersonntag = False Then prg.Halbfeiertag(osterdatum.Month, osterdatum.Day) = True
        prg.Feiertag(osterdatum.AddDays(1).Month, osterdatum.AddDays(1).Day) = "Ostermontag"
        If My.Settings.FeiertagOstermontag = False Then prg.Halbfeiertag(osterdatum.AddDays(1).Month, osterdatum.AddDays(1).Day) = True
        prg.Feiertag(osterdatum.AddDays(7).Month, osterdatum.AddDays(7).Day) = "WeißerSonntag"
        If My.Settings.FeiertagWeißerSonntag = False Then prg.Halbfeiertag(osterdatum.AddDays(7).Month, osterdatum.AddDays(7).Day) = True
        prg.Feiertag(osterdatum.AddDays(39).Month, osterdatum.AddDays(39).Day) = "Chr. Himmelfahrt"
        If My.Settings.FeiertagChristiHimmelfahrt = False Then prg.Halbfeiertag(osterdatum.AddDays(39).Month, osterdatum.AddDays(39).Day) = True
        prg.Feiertag(osterdatum.AddDays(49).Month, osterdatum.AddDays(49).Day) = "Pfingstsonntag"
        If My.Settings.FeiertagPfingstsonntag = False Then prg.Halbfeiertag(osterdatum.AddDays(49).Month, osterdatum.AddDays(49).Day) = True
        prg.Feiertag(osterdatum.AddDays(50).Month, osterdatum.AddDays(50).Day) = "Pfingstmontag"
        If My.Settings.FeiertagPfingstmontag = False Then prg.Halbfeiertag(osterdatum.AddDays(50).Month, osterdatum.AddDays(50).Day) = True


        ' Muttertag is stored only when the setting is on, and it is always flagged Halbfeiertag.
        ' dow maps 1 May to Monday 0 through Sunday 6, and 14 - dow is the second Sunday. In 2023,
        ' 1 May was a Monday, so dow is 0 and the date is 14 May; a Sunday 1 May gives dow 6 and 8
        ' May.
        If My.Settings.FeiertagMuttertag Then 'Muttertag
            dow = New Date(jahr, 5, 1).DayOfWeek
            dow = (dow + 6) Mod 7           'S0 -> 6, Mo->0, Di->1, Mi->2, Do->3
            offs = 14 - dow
            feiertagDatum = New Date(jahr, 5, offs)


            ' Der Muttertag kann mit dem Pfingstsonntag kollidieren
            If feiertagDatum = osterdatum.AddDays(49) Then feiertagDatum = feiertagDatum.AddDays(-7)

            ' If the second Sunday equals Easter +49 (Pfingstsonntag), the date was moved a week
            ' earlier just above, so Muttertag does not replace that name.
            prg.Feiertag(feiertagDatum.Month, feiertagDatum.Day) = "Muttertag"
            prg.Halbfeiertag(feiertagDatum.Month, feiertagDatum.Day) = True
        End If

        ' Written after Muttertag, at Easter +60, which is always a Thursday since 60 days is 8
        ' weeks and 4 days.
        prg.Feiertag(osterdatum.AddDays(60).Month, osterdatum.AddDays(60).Day) = "Fronleichnam"
        If My.Settings.FeiertagFronleichnam = False Then prg.Halbfeiertag(osterdatum.AddDays(60).Month, osterdatum.AddDays(60).Day) = True


        Dim advent As DateTime
        '1. Advent -Datum ermitteln

        feiertagDatum = New Date(jahr, 12, 25)
        ' doa maps 25 December to Monday 0 through Sunday 6. Going back doa + 1 days reaches the
        ' Sunday before Christmas, and 21 days before that is the 1st Advent. In 2023, 25 December
        ' was a Monday, so doa is 0 and 24 December minus 21 gives 3 December.
        doa = feiertagDatum.DayOfWeek
        doa = (doa + 6) Mod 7          'S0 -> 6, Mo->0, Di->1, Mi->2, Do->3
        offs = 0 - doa - 1
        advent = feiertagDatum.AddDays(offs - 21)



        'Buß und Bettag -wird 11 Tage vor dem 1. Advent festgelegt
        prg.Feiertag(advent.AddDays(-11).Month, advent.AddDays(-11).Day) = "Buß- u.Bettag"
        ' Buß- u.Bettag lies 11 days before the 1st Advent, always a Wednesday; in 2023 that is 22
        ' November.
        If My.Settings.FeiertagBußundBettag = False Then prg.Halbfeiertag(advent.AddDays(-11).Month, advent.AddDays(-11).Day) = True


        ' The Advent names appear only with the setting on, but the four Sundays are flagged
        ' Halbfeiertag in every case. Being Sundays, they are drawn red anyway.
        If My.Settings.FeiertagAdvent Then prg.Feiertag(advent.Month, advent.Day) = "1.Advent"
        If My.Settings.FeiertagAdvent Then prg.Feiertag(advent.AddDays(7).Month, advent.AddDays(7).Day) = "2.Advent"
        If My.Settings.FeiertagAdvent Then prg.Feiertag(advent.AddDays(14).Month, advent.AddDays(14).Day) = "3.Advent"
        If My.Settings.FeiertagAdvent Then prg.Feiertag(advent.AddDays(21).Month, advent.AddDays(21).Day) = "4.Advent"

        prg.Halbfeiertag(advent.Month, advent.Day) = True
        prg.Halbfeiertag(advent.AddDays(7).Month, advent.AddDays(7).Day) = True
        prg.Halbfeiertag(advent.AddDays(14).Month, advent.AddDays(14).Day) = True
        prg.Halbfeiertag(advent.AddDays(21).Month, advent.AddDays(21).Day) = True


        ' Fixed dates come after the Easter-based ones. When Easter +39 falls on 1 May, as in 2008
        ' with Easter on 23 March, Maifeiertag below replaces the Ascension name.
        prg.Feiertag(1, 1) = "Neujahr"
        If My.Settings.FeiertagNeujahr = False Then prg.Halbfeiertag(1, 1) = True
        prg.Feiertag(1, 6) = "Hlg.Dr. Könige"
        If My.Settings.FeiertagHeiligeDreiKönige = False Then prg.Halbfeiertag(1, 6) = True

        ' The Valentinstag name depends on the setting, but 14 February is flagged Halbfeiertag
        ' every time. It is therefore only red when it falls on a Sunday.
        If My.Settings.FeiertagValentinstag Then prg.Feiertag(2, 14) = "Valentinstag"
        prg.Halbfeiertag(2, 14) = True
        prg.Feiertag(5, 1) = "Maifeiertag"
        If My.Settings.FeiertagMaifeiertag = False Then prg.Halbfeiertag(5, 1) = True
        prg.Feiertag(8, 15) = "Maria Himmelfahrt"
        If My.Settings.FeiertagMariaHimmelfahrt = False Then prg.Halbfeiertag(8, 15) = True
        ' These two names are written only when their settings are on and are never flagged
        ' Halbfeiertag, so an enabled entry is drawn red.
        If My.Settings.FeiertagTagDerDeutschenEinheit Then prg.Feiertag(10, 3) = "Tag d.Dt. Einheit"
        If My.Settings.FeiertagNationalfeiertag Then prg.Feiertag(10, 26) = "Nationalfeiertag"

        prg.Feiertag(10, 31) = "Reformationstag"
        If My.Settings.FeiertagReformationstag = False Then prg.Halbfeiertag(10, 31) = True
        prg.Feiertag(11, 1) = "Allerheiligen"
        If My.Settings.FeiertagAllerheiligen = False Then prg.Halbfeiertag(11, 1) = True
        prg.Feiertag(12, 24) = "Heiligabend"
        If My.Settings.FeiertagHeiligabend = False Then prg.Halbfeiertag(12, 24) = True
        prg.Feiertag(12, 25) = "1. Weihnachtsf."
        ' With Land equal to 16 the two Christmas days get other names. The Halbfeiertag flags
        ' below do not depend on Land.
        If My.Settings.Land = 16 Then prg.Feiertag(12, 25) = "Christtag"
        If My.Settings.FeiertagWeihnachtsfeiertag1 = False Then prg.Halbfeiertag(12, 25) = True
        prg.Feiertag(12, 26) = "2. Weihnachtsf."
        If My.Settings.Land = 16 Then prg.Feiertag(12, 26) = "Stefanitag"
        If My.Settings.FeiertagWeihnachtsfeiertag2 = False Then prg.Halbfeiertag(12, 26) = True
        prg.Feiertag(12, 31) = "Silvester"
        If My.Settings.FeiertagSilvester = False Then prg.Halbfeiertag(12, 31) = True

    End Sub

    ''' <summary>
    ''' Returns Easter Sunday for year, using the Gregorian computation after 1582 and the Julian
    ''' one otherwise. Both end with month n (3 or 4) and day d + 1. Years below 1 throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Function GetEasterDate(ByVal year As Integer) As DateTime
        If year < 1 Then Throw New ArgumentOutOfRangeException("Berechnung des Osterdatums nur ab dem Jahr 1 möglich")

        Dim m As Integer
        Dim n As Integer
        Dim d As Integer
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer
        Dim e As Integer
        Dim easterDate As DateTime
        If (year > 1582) Then
            ' gregorianischer Kalender
            a = year Mod 19
            b = year \ 100
            c = year Mod 100
            d = b \ 4
            e = b Mod 4
            Dim g As Integer = (b + 8) \ 25
            Dim h As Integer = (b - g + 1) \ 3
            Dim m2 As Integer = ((19 * a) + b - d - h + 15) Mod 30
            Dim i As Integer = c \ 4
            Dim k As Integer = c Mod 4
            Dim l As Integer = ((32 + (2 * e) + (2 * i)) - m2 - k) Mod 7
            m = (a + (11 * m2) + (22 * l)) \ 451
            n = (m2 + l - (7 * m) + 114) \ 31
            d = (m2 + l - (7 * m) + 114) Mod 31
            ' For 2024 the steps give a = 10, b = 20, c = 24, d = 5, e = 0, g = 1, h = 6, m2 = 4,
            ' i = 6, k = 0, l = 5 and m = 0. Then n = 123 \ 31 = 3 and d = 123 Mod 31 = 30, which
            ' is 31 March.
            easterDate = New DateTime(year, n, (d + 1))
        Else
            ' julianischer Kalender
            a = year Mod 4
            b = year Mod 7
            c = year Mod 19
            d = ((19 * c) + 15) Mod 30
            e = ((2 * a) + (4 * b) - d + 34) Mod 7
            n = ((d + e) + 114) \ 31
            Dim j As Integer = (d + e) + 114
            d = j Mod 31
            ' d first holds the lunar term and is then reused for the day remainder. For year
            ' 1000: a = 0, b = 6, c = 12, d = 3, e = 6, j = 123, so n = 3 and day 31.
            easterDate = New DateTime(year, n, (d + 1))
        End If
        Return easterDate
    End Function
    ''' <summary>
    ''' Maps the VB Weekday value, with Sunday counted as 1, to a two-letter German abbreviation.
    ''' The drawing code compares the result with "So" to colour Sundays red, and an invalid date
    ''' throws in the Date constructor.
    ''' </summary>
    Public Function GetWochentag(ByVal jahr As Integer, ByVal monat As Integer, ByVal tag As Integer) As String
        Dim wt As String = ""
        Select Case Weekday(New Date(jahr, monat, tag), FirstDayOfWeek.Sunday)
            Case 1
                wt = "So"
            Case 2
                wt = "Mo"
            Case 3
                wt = "Di"
            Case 4
                wt = "Mi"
            Case 5
                wt = "Do"
            Case 6
                wt = "Fr"
            Case 7
                wt = "Sa"
        End Select
        Return wt
    End Function


    ''' <summary>
    ''' Returns the German month name for 1 to 12 and an empty string for any other value.
    ''' </summary>
    Public Function getMonat(ByVal Monat As Integer) As String
        Dim Ausgabe As String = ""
        Select Case Monat

            Case 1
                Ausgabe = "Januar"
            Case 2
                Ausgabe = "Februar"
            Case 3
                Ausgabe = "März"


            Case 4
                Ausgabe = "April"

            Case 5
                Ausgabe = "Mai"

            Case 6
                Ausgabe = "Juni"
            Case 7
                Ausgabe = "Juli"
            Case 8
                Ausgabe = "August"
            Case 9
                Ausgabe = "September"
            Case 10
                Ausgabe = "Oktober"
            Case 11
                Ausgabe = "November"
            Case 12
                Ausgabe = "Dezember"

        End Select
        Return Ausgabe
    End Function

    '#####################################################
    Shared Function GetDayOfWeek(ByVal [date] As DateTime) As Integer
        ' Converts .NET DayOfWeek (Sunday 0 to Saturday 6) to ISO numbering, Monday 1 to Sunday 7.
        ' Sunday gives (0 + 6) Mod 7 + 1 = 7, and Monday gives (1 + 6) Mod 7 + 1 = 1.
        Return ((([date].DayOfWeek + 6) Mod 7) + 1)
    End Function


    'Basierend auf die Norm ISO 8601:
    ' Wochen beginnen mit Montag und enden mit Sonntag.
    Shared Function GetStartOfCalendarWeek(ByVal year As Integer, ByVal calendarWeek As Integer) As DateTime
        ' der 4. Januar liegt immer in der ersten Kalenderwoche
        Dim date1 As DateTime = New DateTime(year, 1, 4)

        ' Going back iDoW - 1 days from 4 January reaches the Monday of week 1, and then
        ' calendarWeek - 1 weeks are added. In 2024, 4 January is a Thursday (iDoW 4), so week 1
        ' starts on 1 January and week 2 on 8 January.
        Dim iDoW As Integer = GetDayOfWeek(date1)

        ' der erste Tag der Woche
        Return date1.AddDays(1 - iDoW).AddDays((calendarWeek - 1) * 7)
    End Function


    ''' <summary>
    ''' The days between the week-1 Mondays of this year and the next are a multiple of 7, so the
    ''' result is 52 or 53.
    ''' </summary>
    Shared Function GetNumberOfCalenderWeeks(ByVal year As Integer) As Integer
        Dim span As TimeSpan = GetStartOfCalendarWeek(year + 1, 1).Subtract(GetStartOfCalendarWeek(year, 1))

        Return span.Days \ 7
    End Function


    ' Berechne die Kalenderwoche zu einem beliebige Datum
    Public Function GetCalendarWeek(ByVal dateOfInterest As DateTime) As CalendarWeek
        ' Three cases. A date on or after next year's week-1 Monday is week 1 of the next year. A
        ' date on or after this year's week-1 Monday gets the whole weeks since then plus 1.
        ' Anything earlier is in the last week of the previous year. 30 December 2024 is the
        ' Monday that starts week 1 of 2025, so it gives KW 1 2025.
        Dim year As Integer = dateOfInterest.Year

        Dim thisYear As DateTime = GetStartOfCalendarWeek(year, 1)
        Dim nextYear As DateTime = GetStartOfCalendarWeek(year + 1, 1)

        If dateOfInterest >= nextYear Then Return New CalendarWeek(1, year + 1)

        If dateOfInterest >= thisYear Then Return New CalendarWeek(dateOfInterest.Subtract(thisYear).Days \ 7 + 1, year)

        ' 1 January 2021 lies before the 2021 week-1 Monday of 4 January. Its week-based year is
        ' 2020, whose week-1 Mondays are 371 days apart, giving week 53.
        Return New CalendarWeek(GetNumberOfCalenderWeeks(year - 1), year - 1)

    End Function

    ''' <summary>
    ''' Holds an ISO week together with its week-based year, which can differ from the date's
    ''' calendar year around New Year; both fields are ReadOnly.
    ''' </summary>
    Public Structure CalendarWeek
        Public ReadOnly Week As Integer
        Public ReadOnly Year As Integer

        Public Sub New(ByVal week As Integer, ByVal year As Integer)
            Me.Week = week
            Me.Year = year
        End Sub


        Public Overrides Function ToString() As String
            ' Formats as "KW", then week, then year, for example KW 1 2025.
            Return String.Format("KW {0} {1}", Week, Year)

        End Function
    End Structure


#End Region


End Class

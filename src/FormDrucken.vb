' Prints or previews a date range of appointments, either as a two-column calendar with a small
' month calendar above each month or as a plain list of dated entries. The print and preview
' buttons set the shared cursor druckDatum and the inclusive end druckDatumEnde, then start
' PrintDocument1. Each PrintPage call draws days from druckDatum until the page is full, leaving
' the cursor on the next day to draw and setting HasMorePages so the next call resumes there. The
' fields termine and druckDatum carry state between calls, so both buttons must set the range
' before printing starts. The radio button and the month count are written to My.Settings as soon
' as they change.
Imports System.Drawing.Printing

Public Class FormDrucken
    Public druckAnzahl As Integer
    ''' <summary>
    ''' Cursor for the next day to draw; PrintPage advances it and reads it again on the following
    ''' page.
    ''' </summary>
    Public druckDatum As Date
    ''' <summary>
    ''' Last day to print, inclusive; a day is still drawn when druckDatum equals it.
    ''' </summary>
    Public druckDatumEnde As Date
    ''' <summary>
    ''' Appointments of the day being laid out. It is filled from prg.GetTermin only when empty, so
    ''' it must be cleared after each day or the previous day's entries would repeat.
    ''' </summary>
    Public termine As New List(Of ClassTermin)

    Private Sub FormDrucken_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.DruckenKalender Then
            RadioButtonDruckenKalender.Checked = True
        End If
        NumericUpDownAnzahlMonate.Value = My.Settings.DruckenAnzahlMonate
        ' The start month always opens on the current month; the month count is restored from the
        ' settings.
        NumericUpDownStartmonat.Value = Today.Month
    End Sub

    Private Sub ButtonAbbruch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbbruch.Click
        Me.Close()
    End Sub

    Private Sub ButtonDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDrucken.Click
        prg.vorschau = False
        ' Nothing is set or printed when the dialog is cancelled.
        If (PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK) Then
            druckAnzahl = 0
            druckDatum = Today
            If My.Settings.DruckenKalender Then
                ' Calendar mode starts on the first of the chosen month in the year from
                ' My.Settings.Jahr, not the current year.
                druckDatum = New Date(My.Settings.Jahr, NumericUpDownStartmonat.Value, 1)
                druckDatumEnde = druckDatum.AddMonths(NumericUpDownAnzahlMonate.Value - 1)
                ' Moves to the last day of the final month: start month 11 with 3 months gives the
                ' first of November, two months later the first of January, plus 30 days its 31st.
                druckDatumEnde = druckDatumEnde.AddDays(Date.DaysInMonth(druckDatumEnde.Year, druckDatumEnde.Month) - 1)
            Else
                ' List mode starts today and ends NumericUpDownSeiteBis days later; a value of 30
                ' covers 31 days.
                druckDatumEnde = druckDatum.AddDays(NumericUpDownSeiteBis.Value)
            End If
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            ' The copy count comes from this form's control and overrides what the user chose in
            ' the print dialog.
            PrintDocument1.PrinterSettings.Copies = NumericUpDownSeitenanzahl.Value
            PrintDocument1.DefaultPageSettings.Landscape = False
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub ButtonVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVorschau.Click
        prg.vorschau = True
        druckDatum = Today
        If My.Settings.DruckenKalender Then
            ' Same range rules as the print button, so the preview shows exactly what would be
            ' printed.
            druckDatum = New Date(My.Settings.Jahr, NumericUpDownStartmonat.Value, 1)
            druckDatumEnde = druckDatum.AddMonths(NumericUpDownAnzahlMonate.Value - 1)
            druckDatumEnde = druckDatumEnde.AddDays(Date.DaysInMonth(druckDatumEnde.Year, druckDatumEnde.Month) - 1)
        Else
            druckDatumEnde = druckDatum.AddDays(NumericUpDownSeiteBis.Value)
        End If

        Try
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            ' Controls(1) is cast to the preview's ToolStrip and its first item hidden; if the
            ' dialog's layout differs, the exception is swallowed and the preview opens without
            ' this change.
            CType(PrintPreviewDialog1.Controls(1), ToolStrip).Items(0).Visible = False
        Catch ex As Exception
        End Try
        PrintPreviewDialog1.Document = PrintDocument1
        PrintDocument1.DefaultPageSettings.Landscape = False
        druckAnzahl = 0
        ' Unter Mono lässt die Vorschau ihren eigenen PrintController am Dokument zurück.
        Dim controller As PrintController = PrintDocument1.PrintController
        PrintPreviewDialog1.ShowDialog()
        ' The saved controller is put back so that a later Print() call does not run through the
        ' preview's controller.
        PrintDocument1.PrintController = controller
    End Sub

    Private Sub PrintPreviewDialog1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles PrintPreviewDialog1.FormClosing
        ' Both flags are reset however the preview is closed.
        prg.vorschau = False
        prg.drucken = False
    End Sub

    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Load

    End Sub

    ''' <summary>
    ''' Draws one page in millimetres. Days are laid out from druckDatum until space runs out, then
    ''' the method exits with HasMorePages set. When a day does not fit, druckDatum is left on it,
    ''' so the next call draws that day again from the top.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim x, y, ya As Single
        Dim myCells As RectangleF
        Dim myPen As New Pen(Brushes.Black) With {.Width = 0.2}
        Dim message As String

        e.PageSettings.Landscape = False
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        e.Graphics.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        ' The printer offset from the dialog shifts the whole page right and down.
        e.Graphics.TranslateTransform(My.Settings.DruckAusgleichX, My.Settings.DruckAusgleichY)
        ' A page can end while termine still holds the day that did not fit; clearing it makes the
        ' day be fetched fresh below.
        termine.Clear()
        If My.Settings.DruckenKalender Then
            x = 15.0F
            y = 15.0F
            ' Columns start at x 15 and 120, each 75 mm wide; a day without entries takes a 5 mm
            ' row.
            ya = 5.0F
            Do
                ' The month calendar is drawn only on the first of a month, so a month continued
                ' on a new page gets no calendar; it takes 57 mm of the column.
                If druckDatum.Day = 1 Then
                    myCells.X = x + 5.0F
                    myCells.Y = y + 5.0F
                    myCells.Width = 65.0F
                    myCells.Height = 50.0F
                    kalender.printKalender(e.Graphics, druckDatum.Month, druckDatum.Year, myCells)
                    y += 57.0F
                End If
                If termine.Count = 0 Then
                    ' Only the first of the day's matching entries is requested through these
                    ' arguments to prg.GetTermin.
                    termine = prg.GetTermin(druckDatum.Year, druckDatum.Month, druckDatum.Day, 1, False)
                End If
                myCells.X = x
                myCells.Y = y
                myCells.Height = ya
                myCells.Width = 75.0F
                ' The first pass only sums the box height. Entries of kind termin are skipped here
                ' and again when drawing, and each mail or phone line counts as one line, measured
                ' with "W".
                If termine.Count > 0 Then
                    Dim myHoehe As Single = 0.0F
                    For Each termin In termine
                        If termin.TerminArt <> TerminArtenEnum.termin Then
                            message = termin.Titel
                            If termin.Datum.TimeOfDay.TotalMinutes > 0 Then
                                message = Strings.Left(termin.Datum.TimeOfDay.ToString, 5) + ": " + message
                            End If
                            ' The year count appears only when it is positive: an entry whose
                            ' DatumEnde lies 35 years before the printed year gets " (35)".
                            If (termin.TerminArt = TerminArtenEnum.geburtstag Or termin.TerminArt = TerminArtenEnum.jahrestag) And (druckDatum.Year - termin.DatumEnde.Year) > 0 Then
                                message = message + " (" + CStr(druckDatum.Year - termin.DatumEnde.Year) + ")"
                            End If
                            myHoehe += e.Graphics.MeasureString(message, New Font("Times New Roman", 8, FontStyle.Bold), New SizeF(myCells.Width - 10.0F, 50.0F)).Height
                            If termin.Text <> "" Then
                                myHoehe += e.Graphics.MeasureString(termin.Text, New Font("Times New Roman", 8), New SizeF(myCells.Width - 10.0F, 50.0F)).Height
                            End If
                            If termin.Mail <> "" Then
                                myHoehe += e.Graphics.MeasureString("W", New Font("Times New Roman", 8), New SizeF(myCells.Width - 10.0F, 50.0F)).Height
                            End If
                            If termin.Telefon <> "" Then
                                myHoehe += e.Graphics.MeasureString("W", New Font("Times New Roman", 8), New SizeF(myCells.Width - 10.0F, 50.0F)).Height
                            End If
                        End If
                    Next
                    ' Adds 2 mm padding below the last entry of the day.
                    myHoehe += 2.0F
                    If y + myHoehe > 275.0F Then
                        ' A day that does not fit in the left column moves to the top of the right
                        ' one; in the right column the page ends and the day is redrawn on the
                        ' next page.
                        If x < 30.0F Then
                            x = 120.0F
                            y = 15.0F
                            myCells.X = x
                            myCells.Y = y
                            myCells.Height = ya
                            myCells.Width = 75.0F
                        Else
                            e.HasMorePages = True
                            Exit Do
                        End If

                    End If
                    ' A day whose entries are all of kind termin measures only 2 mm, so the box is
                    ' kept at least as tall as an empty row.
                    myHoehe = System.Math.Max(ya, myHoehe)
                    myCells.Height = myHoehe
                    ' Sundays and holidays get a pink box. Wochentage is indexed with DayOfWeek +
                    ' 1, so Sunday (0) reads entry 1, and only its first two letters are compared
                    ' with "So".
                    If Strings.Left(Wochentage(druckDatum.Date.DayOfWeek + 1), 2) = "So" Or kalender.GetFeiertag(druckDatum.Year, druckDatum.Month, druckDatum.Day) <> "" Then
                        e.Graphics.FillRectangle(Brushes.MistyRose, myCells)
                    Else
                        e.Graphics.FillRectangle(Brushes.WhiteSmoke, myCells)
                    End If
                    e.Graphics.DrawRectangle(myPen, myCells.X, myCells.Y, myCells.Width, myCells.Height)
                    e.Graphics.DrawString(CStr(druckDatum.Date.Day), New Font("Arial", 8, FontStyle.Bold), Brushes.Black, x + 1.0F, y + 1.0F)
                    e.Graphics.DrawString(Strings.Left(Wochentage(druckDatum.Date.DayOfWeek + 1), 2), New Font("Arial", 8), Brushes.Gray, x + 6.0F, y + 1.0F)
                    ' Entry text starts 11 mm to the right, past the day number and weekday, and 1
                    ' mm below the box top.
                    myCells.X = myCells.X + 11.0F
                    myCells.Width = myCells.Width - 11.0F
                    myCells.Y = myCells.Y + 1.0F
                    ' y moves past the whole box now, because the entries below advance only
                    ' myCells.Y.
                    y += myHoehe
                    For Each termin In termine
                        If termin.TerminArt <> TerminArtenEnum.termin Then
                            message = termin.Titel
                            If termin.Datum.TimeOfDay.TotalMinutes > 0 Then
                                ' Left(…, 5) of the time of day keeps hours and minutes: 14:30:00
                                ' becomes "14:30: " before the title.
                                message = Strings.Left(termin.Datum.TimeOfDay.ToString, 5) + ": " + message
                            End If
                            If (termin.TerminArt = TerminArtenEnum.geburtstag Or termin.TerminArt = TerminArtenEnum.jahrestag) And (druckDatum.Year - termin.DatumEnde.Year) > 0 Then
                                message = message + " (" + CStr(druckDatum.Year - termin.DatumEnde.Year) + ")"
                            End If
                            e.Graphics.DrawString(message, New Font("Times New Roman", 8, FontStyle.Bold), Brushes.Black, myCells)
                            myCells.Y = myCells.Y + e.Graphics.MeasureString(message, New Font("Times New Roman", 8, FontStyle.Bold), New SizeF(myCells.Width, 50.0F)).Height
                            If termin.Text <> "" Then
                                e.Graphics.DrawString(termin.Text, New Font("Times New Roman", 8), Brushes.Black, myCells)
                                myCells.Y = myCells.Y + e.Graphics.MeasureString(termin.Text, New Font("Times New Roman", 8), New SizeF(myCells.Width, 50.0F)).Height
                            End If
                            If termin.Telefon <> "" Then
                                message = "Telefon: " + termin.Telefon
                                e.Graphics.DrawString(message, New Font("Times New Roman", 8), Brushes.Black, myCells)
                                myCells.Y = myCells.Y + e.Graphics.MeasureString(message, New Font("Times New Roman", 8), New SizeF(myCells.Width, 50.0F)).Height
                            End If
                            If termin.Mail <> "" Then
                                message = "E-Mail: " + termin.Mail
                                e.Graphics.DrawString(message, New Font("Times New Roman", 8), Brushes.Blue, myCells)
                                myCells.Y = myCells.Y + e.Graphics.MeasureString(message, New Font("Times New Roman", 8), New SizeF(myCells.Width, 50.0F)).Height
                            End If
                        End If
                    Next
                Else
                    ' A day without entries breaks to the right column or a new page like any other.
                    If y + ya > 275.0F Then
                        If x < 30.0F Then
                            x = 120.0F
                            y = 15.0F
                            myCells.X = x
                            myCells.Y = y
                        Else
                            e.HasMorePages = True
                            Exit Do
                        End If
                    End If
                    If Strings.Left(Wochentage(druckDatum.Date.DayOfWeek + 1), 2) = "So" Or kalender.GetFeiertag(druckDatum.Year, druckDatum.Month, druckDatum.Day) <> "" Then
                        e.Graphics.FillRectangle(Brushes.MistyRose, myCells)
                    Else
                        e.Graphics.FillRectangle(Brushes.WhiteSmoke, myCells)
                    End If
                    e.Graphics.DrawRectangle(myPen, myCells.X, myCells.Y, myCells.Width, myCells.Height)
                    e.Graphics.DrawString(CStr(druckDatum.Date.Day), New Font("Arial", 8, FontStyle.Bold), Brushes.Black, x + 1.0F, y + 1.0F)
                    e.Graphics.DrawString(Strings.Left(Wochentage(druckDatum.Date.DayOfWeek + 1), 2), New Font("Arial", 8), Brushes.Gray, x + 6.0F, y + 1.0F)
                    ' Empty days only take the fixed 5 mm row.
                    y += ya
                End If
                ' At the end of a month, a left column continues in the right column, and a right
                ' column ends the page, so the next month starts at the top of a new page.
                If Date.DaysInMonth(druckDatum.Year, druckDatum.Month) = druckDatum.Day Then
                    If x < 30.0F Then
                        x = 120.0F
                        y = 15.0F
                        myCells.X = x
                        myCells.Y = y
                        myCells.Height = ya
                        myCells.Width = 75.0F
                    Else
                        ' This day is drawn already, so the cursor moves on before the page ends.
                        ' The page is not continued if the range is used up.
                        druckDatum = druckDatum.AddDays(1)
                        If druckDatum > druckDatumEnde Then
                            Exit Do
                        End If
                        e.HasMorePages = True
                        Exit Do
                    End If
                End If
                ' Cleared so the next day is fetched instead of reusing these entries.
                termine.Clear()
                druckDatum = druckDatum.AddDays(1)
                If druckDatum > druckDatumEnde Then
                    Exit Do
                End If
            Loop
        Else
            y = 15.0F
            Do
                ' Every day starts its rows at the left margin again.
                x = 15.0F
                If termine.Count = 0 Then
                    termine = prg.GetTermin(druckDatum.Year, druckDatum.Month, druckDatum.Day, 1, False)
                End If
                If termine.Count > 0 Then
                    ' Text is measured as it is drawn: 10 pt, in boxes 142 mm wide, which end at
                    ' 200 mm even when a time moves them to 58 mm.
                    Dim myHoehe As Single = 0.0F
                    For Each termin In termine
                        If termin.TerminArt <> TerminArtenEnum.termin Then
                            ' These heights leave out the year suffix, which is added only when
                            ' drawing.
                            myHoehe += e.Graphics.MeasureString(termin.Titel, New Font("Times New Roman", 10), New SizeF(142.0F, 50.0F)).Height
                            If termin.Text <> "" Then
                                myHoehe += e.Graphics.MeasureString(termin.Text, New Font("Times New Roman", 10), New SizeF(142.0F, 50.0F)).Height
                            End If
                            If termin.Mail <> "" Then
                                myHoehe += e.Graphics.MeasureString("W", New Font("Times New Roman", 10), New SizeF(142.0F, 50.0F)).Height
                            End If
                            If termin.Telefon <> "" Then
                                myHoehe += e.Graphics.MeasureString("W", New Font("Times New Roman", 10), New SizeF(142.0F, 50.0F)).Height
                            End If
                            myHoehe += 2.0F
                        End If
                    Next
                    ' If the day's entries do not all fit above 270 mm, the page ends with
                    ' druckDatum unchanged, and the whole day moves to the next page.
                    If y + myHoehe > 270.0F Then
                        e.HasMorePages = True
                        Exit Do
                    Else
                        For Each termin In termine
                            If termin.TerminArt <> TerminArtenEnum.termin Then
                                x = 15.0F
                                ' The Date is converted to text by Visual Basic's implicit
                                ' conversion. The date and weekday repeat on each entry's first
                                ' line, and the entry text starts at 46 mm, or at 58 mm after a
                                ' time.
                                e.Graphics.DrawString(druckDatum.Date, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x, y)
                                x += 21.0F
                                e.Graphics.DrawString(Strings.Left(Wochentage(druckDatum.Date.DayOfWeek + 1), 2), New Font("Arial", 10), Brushes.Gray, x, y)
                                x += 10.0F
                                If termin.Datum.TimeOfDay.TotalMinutes > 0 Then
                                    e.Graphics.DrawString(Strings.Left(termin.Datum.TimeOfDay.ToString, 5), New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x, y)
                                    x += 12.0F
                                End If
                                message = termin.Titel
                                If (termin.TerminArt = TerminArtenEnum.geburtstag Or termin.TerminArt = TerminArtenEnum.jahrestag) And (druckDatum.Year - termin.DatumEnde.Year) > 0 Then
                                    message = message + " (" + CStr(druckDatum.Year - termin.DatumEnde.Year) + ")"
                                End If
                                e.Graphics.DrawString(message, New Font("Times New Roman", 10), Brushes.Black, New RectangleF(x, y, 142.0F, 50.0F))
                                y += e.Graphics.MeasureString(message, New Font("Times New Roman", 10), New SizeF(142.0F, 50.0F)).Height
                                If termin.Text <> "" Then
                                    e.Graphics.DrawString(termin.Text, New Font("Times New Roman", 10), Brushes.Black, New RectangleF(x, y, 142.0F, 50.0F))
                                    y += e.Graphics.MeasureString(termin.Text, New Font("Times New Roman", 10), New SizeF(142.0F, 50.0F)).Height
                                End If
                                ' Mail and phone share one line; with both set it reads "Mail: …,
                                ' Telefon: …".
                                If termin.Mail <> "" Or termin.Telefon <> "" Then
                                    message = ""
                                    If termin.Mail <> "" Then
                                        message = message + "Mail: " + termin.Mail
                                        If termin.Telefon <> "" Then
                                            message = message + ", Telefon: " + termin.Telefon
                                        End If
                                    Else
                                        message = message + "Telefon: " + termin.Telefon
                                    End If

                                    e.Graphics.DrawString(message, New Font("Times New Roman", 10), Brushes.Black, New RectangleF(x, y, 142.0F, 50.0F))
                                    y += e.Graphics.MeasureString(message, New Font("Times New Roman", 10), New SizeF(142.0F, 50.0F)).Height
                                End If
                                y += 2.0F
                            End If
                        Next
                    End If

                Else
                    ' Days without entries are printed only when RadioButtonAlleTage is checked;
                    ' otherwise they take no space.
                    If RadioButtonAlleTage.Checked Then
                        e.Graphics.DrawString(druckDatum.Date, New Font("Arial", 10, FontStyle.Bold), Brushes.Black, x, y)
                        x += 21.0F
                        ' The weekday sits at 36 mm, the same spot as 15 + 21 on entry lines.
                        e.Graphics.DrawString(Strings.Left(Wochentage(druckDatum.Date.DayOfWeek + 1), 2), New Font("Arial", 10), Brushes.Gray, 36.0F, y)
                        ' The row height is the measured date text plus 2 mm. The limit is checked
                        ' only after drawing, so the last row may reach past 270 mm.
                        y += 2.0F + e.Graphics.MeasureString(druckDatum.Date, New Font("Arial", 10), New SizeF(185.0F, 50.0F)).Height
                        If y > 270.0F Then
                            ' The day is drawn already, so the next page opens on the day after it.
                            druckDatum = druckDatum.AddDays(1)
                            If druckDatum > druckDatumEnde Then
                                Exit Do
                            End If
                            e.HasMorePages = True
                            Exit Do
                        End If
                    End If
                End If ' Termin löschen

                ' Cleared so the next loop pass fetches the following day.
                termine.Clear()

                druckDatum = druckDatum.AddDays(1)
                If druckDatum > druckDatumEnde Then
                    Exit Do
                End If
            Loop
        End If
        myPen.Dispose()
    End Sub

    Private Sub RadioButtonDruckenKalender_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonDruckenKalender.CheckedChanged
        If RadioButtonDruckenKalender.Checked Then
            ' The choice is saved immediately, and both buttons read this setting, not the radio
            ' button.
            My.Settings.DruckenKalender = True
        Else
            My.Settings.DruckenKalender = False
        End If
    End Sub

    Private Sub NumericUpDownAnzahlMonate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDownAnzahlMonate.ValueChanged
        ' Stored only once the form stands, as the designer's Minimum and Value raise this with 1 before Load.
        If IsHandleCreated Then My.Settings.DruckenAnzahlMonate = NumericUpDownAnzahlMonate.Value
    End Sub
End Class

' Shows a popup list of the appointments around today, then closes it on a timer or sends the user
' back to the main window. On load the window is pulled back inside the screen's working area and
' the entries for a span of days before and after today are fetched into Termine. Each entry's
' wrapped text is then measured to size the picture box, and the Paint handler draws the same
' lines at the same widths, so the two passes must stay in step. Timer1 closes the popup after the
' configured display time, and a click, scroll or mouse entry on the panel stops it. Closing
' either ends the whole program, when the setting allows it and the main window is minimized, or
' restarts the main form's repeat timer that Load stopped.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Runtime.InteropServices

Public Class FormTerminanzeige

    ''' <summary>
    ''' Filled in Load and read by the Paint handler; Paint sorts a copy in prg.TerminAnzeige, so
    ''' this list keeps the order GetTermin returned.
    ''' </summary>
    Dim Termine As New List(Of ClassTermin)
    ''' <summary>
    ''' Running total of measured height after each entry, written from slot 1 on; ReDim to
    ''' Termine.Count gives Count+1 slots, so slot 0 stays 0. Values are stored as whole numbers
    ''' although the heights are Single.
    ''' </summary>
    Dim index() As Integer

    Private Sub FormTerminanzeige_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When ending is allowed and the main window is minimized, settings and the current file
        ' are saved and End stops the process, so the repeat timer below is never restarted.
        If My.Settings.ProgrammNichtBeenden = False And _
            FormMain.WindowState = FormWindowState.Minimized Then
            My.Settings.Save()
            prg.Save(My.Settings.FileAktuell)
            End
        End If

        ' The setting is in minutes and the interval is in milliseconds, so 15 gives 15 * 60000 =
        ' 900000. Load stopped this timer, and here it is started again.
        If My.Settings.TerminFensterWiederholung > 0 Then
            FormMain.TimerWiederholung.Interval = My.Settings.TerminFensterWiederholung * 60000
            FormMain.TimerWiederholung.Start()
        End If
        Timer1.Stop()

    End Sub

    Private Sub FormTerminanzeige_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim gesHoehe As Single
        Dim count As Integer
        Dim Anzeige As String
        Dim Datum As Date = Today

        ' Clamps against the primary screen's working area: with X 1800, Width 300 and a working
        ' width of 1920, the form moves to X 1620.
        If Me.Location.X + Me.Width > My.Computer.Screen.WorkingArea.Width Then
            Me.SetDesktopLocation(My.Computer.Screen.WorkingArea.Width - Me.Width, Me.Location.Y)
        End If
        If Me.Location.Y + Me.Height > My.Computer.Screen.WorkingArea.Height Then
            Me.SetDesktopLocation(Me.Location.X, My.Computer.Screen.WorkingArea.Height - Me.Height)
        End If
        ' Left and top are checked after right and bottom, so a form larger than the working area
        ' ends at 0 instead of a negative coordinate.
        If Me.Location.X < 0 Then
            Me.SetDesktopLocation(0, Me.Location.Y)
        End If
        If Me.Location.Y < 0 Then
            Me.SetDesktopLocation(Me.Location.X, 0)
        End If

        ' Keeps the main form's repeat timer from firing while this popup is up; FormClosing
        ' starts it again.
        FormMain.TimerWiederholung.Stop()
        Me.Text = " " & Today.ToLongDateString

        ' The start date is shifted back by Terminnachlauf days, and the span passed is Vorlauf
        ' plus Nachlauf. With Nachlauf 2, Vorlauf 7 and today the 10th, the call starts on the 8th
        ' with a span of 9.
        Datum = Datum.AddDays(-My.Settings.Terminnachlauf)
        Termine = prg.GetTermin(Datum.Year, Datum.Month, Datum.Day, _
                        My.Settings.Terminvorlauf + My.Settings.Terminnachlauf, _
                        True)

        ' A Graphics is needed before the first Paint so the box height can be set now. It uses
        ' the same font and the same wrap width, Me.Width - 115, as Paint, so the sum matches what
        ' Paint draws.
        Dim grafik As Graphics = PictureBoxTermine.CreateGraphics
        ReDim index(Termine.Count)
        count = 0
        For Each T As ClassTermin In Termine
            count += 1
            ' An entry at exactly midnight counts as having no time. Otherwise TimeOfDay gives
            ' "hh:mm:ss" and Left keeps "hh:mm", so 09:30 becomes "09:30 - " plus the title.
            If T.Datum.TimeOfDay.TotalMinutes > 0 Then
                Anzeige = Strings.Left(T.Datum.TimeOfDay.ToString, 5) & " - " & T.Titel
            Else
                Anzeige = T.Titel
            End If

            ' For birthdays and anniversaries, the year difference is appended when it is positive.
            ' A Datum year of 2024 with a DatumEnde year of 1990 shows "(34)".
            If (T.TerminArt = TerminArtenEnum.geburtstag Or T.TerminArt = TerminArtenEnum.jahrestag) And _
                    T.Datum.Year - T.DatumEnde.Year > 0 Then
                Anzeige = Anzeige & " (" & T.Datum.Year - T.DatumEnde.Year & ")"
            End If
            gesHoehe += grafik.MeasureString(Anzeige, My.Settings.FontTermin, _
                                New SizeF(Me.Width - 115, 500)).Height
            ' The +1 after the title and the +2 after each block mirror the gaps the Paint handler
            ' leaves, so changing one side means changing the other.
            gesHoehe += 1
            If T.Text <> "" Then
                gesHoehe += grafik.MeasureString(T.Text, My.Settings.FontTermin, _
                                    New SizeF(Me.Width - 115, 500)).Height
            End If
            If T.Mail <> "" Then
                gesHoehe += grafik.MeasureString("Mail: " & T.Mail, My.Settings.FontTermin, _
                                    New SizeF(Me.Width - 115, 500)).Height
            End If
            If T.Telefon <> "" Then
                gesHoehe += grafik.MeasureString("Tel.: " & T.Telefon, My.Settings.FontTermin, _
                                    New SizeF(Me.Width - 115, 500)).Height
            End If
            gesHoehe += 2
            ' After the third entry, index(3) holds the combined height of the first three blocks.
            index(count) = gesHoehe
        Next
        grafik.Dispose()
        ' With no entries gesHoehe is 0, and the 30-pixel minimum still leaves room for the "Keine
        ' Termine" line.
        Me.PictureBoxTermine.Height = Math.Max(30, gesHoehe)

        If My.Settings.Anzeigedauer > 0 Then
            ' Display time is in seconds, so a value of 10 gives 10000 ms before Timer1_Tick
            ' closes the popup; 0 leaves the popup open.
            Timer1.Interval = My.Settings.Anzeigedauer * 1000
            Timer1.Start()
        End If
    End Sub

    ''' <summary>
    ''' The main window is restored before Close, so FormClosing finds it not minimized, skips End
    ''' and restarts the repeat timer instead.
    ''' </summary>
    Private Sub PictureBoxTermine_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTermine.DoubleClick
        Timer1.Enabled = False
        FormMain.WindowState = FormWindowState.Normal
        FormMain.ShowInTaskbar = True
        Me.Close()
    End Sub

    Private Sub PictureBoxTermine_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxTermine.Paint
        Dim Position As Single
        Dim Hoehe As Single = 2
        Dim s As String
        ' The date column is as wide as a sample date string plus 6 pixels, and the weekday column
        ' as wide as a three-letter sample plus a space. These widths keep titles aligned across
        ' entries.
        Dim posT As Single = e.Graphics.MeasureString("88.88.88888", _
                            My.Settings.FontTermin, _
                            New SizeF(Me.Width, 500)).Width + 6
        Dim posW As Single = e.Graphics.MeasureString("MoM ", _
                            My.Settings.FontTermin, _
                            New SizeF(Me.Width, 500)).Width
        Dim posZ As Single = e.Graphics.MeasureString("22:22 ", _
                            My.Settings.FontTermin, _
                            New SizeF(Me.Width, 500)).Width

        If Termine.Count > 0 Then
            prg.TerminAnzeige.Clear()
            For Each Termin As ClassTermin In Termine
                prg.TerminAnzeige.Add(Termin)
            Next
            ' The drawn order comes from List.Sort's default comparison of ClassTermin. Load only
            ' sums heights, so its total does not depend on this order.
            prg.TerminAnzeige.Sort()

            For Each Termin As ClassTermin In prg.TerminAnzeige
                e.Graphics.SmoothingMode = SmoothingMode.HighQuality
                e.Graphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit

                ' Each entry starts at the left edge at the current Hoehe, and Position moves
                ' right column by column.
                Position = 1
                ' Yearly kinds compare only the year, month and day of Datum, so the time of day
                ' does not affect the Heute/Morgen/past/future choice.
                If Termin.TerminArt < TerminArtenEnum.termin Then
                    If New DateTime(Termin.Datum.Year, Termin.Datum.Month, Termin.Datum.Day) = Today.Date Then
                        e.Graphics.DrawString("Heute", My.Settings.FontTermin, _
                                            Brushes.DarkRed, Position, Hoehe)
                        Position += posT
                    ElseIf New DateTime(Termin.Datum.Year, Termin.Datum.Month, Termin.Datum.Day) = Today.Date.AddDays(1) Then
                        e.Graphics.DrawString("Morgen", My.Settings.FontTermin, _
                                            Brushes.SaddleBrown, Position, Hoehe)

                        Position += posT
                    ElseIf New DateTime(Termin.Datum.Year, Termin.Datum.Month, Termin.Datum.Day) < Today Then
                        e.Graphics.DrawString(New DateTime(Termin.Datum.Year, Termin.Datum.Month, Termin.Datum.Day).ToShortDateString, _
                                            My.Settings.FontTermin, Brushes.Gray, _
                                                Position, Hoehe)
                        Position += posT
                    Else
                        e.Graphics.DrawString(New DateTime(Termin.Datum.Year, Termin.Datum.Month, Termin.Datum.Day).ToShortDateString, _
                                            My.Settings.FontTermin, Brushes.Blue, _
                                                Position, Hoehe)
                        Position += posT
                    End If

                ElseIf Termin.TerminArt = TerminArtenEnum.aufgabe Then
                    ' Tasks get no date and no weekday, so both column widths are added here to
                    ' line their title up with the other entries.
                    e.Graphics.DrawString("Aufgabe:", _
                                            My.Settings.FontTermin, Brushes.DarkGreen, _
                                                Position, Hoehe)

                    Position += posT
                    Position += posW

                ElseIf (Termin.TerminArt = TerminArtenEnum.termin And Termin.Wiederholung = 4) Then
                    ' Entries with Wiederholung 4 show a day.month span from Datum to DatumEnde
                    ' without leading zeros, so 3 May to 7 May draws "3.5 - 7.5". Only the colour
                    ' depends on Datum: dark red for today, brown for tomorrow, gray for past days
                    ' and blue otherwise.
                    If Termin.Datum.Date = Today.Date Then
                        e.Graphics.DrawString(Termin.Datum.Day & "." & Termin.Datum.Month & _
                                              " - " & Termin.DatumEnde.Day & "." & Termin.DatumEnde.Month, _
                                              My.Settings.FontTermin, Brushes.DarkRed, _
                                              Position, Hoehe)
                        Position += posT
                    ElseIf Termin.Datum.Date = Today.Date.AddDays(1) Then
                        e.Graphics.DrawString(Termin.Datum.Day & "." & Termin.Datum.Month & _
                                              " - " & Termin.DatumEnde.Day & "." & Termin.DatumEnde.Month, _
                                              My.Settings.FontTermin, Brushes.SaddleBrown, _
                                              Position, Hoehe)
                        Position += posT
                    ElseIf Termin.Datum.Date < Today.Date Then
                        e.Graphics.DrawString(Termin.Datum.Day & "." & Termin.Datum.Month & _
                                              " - " & Termin.DatumEnde.Day & "." & Termin.DatumEnde.Month, _
                                              My.Settings.FontTermin, Brushes.Gray, _
                                              Position, Hoehe)
                        Position += posT
                    Else
                        e.Graphics.DrawString(Termin.Datum.Day & "." & Termin.Datum.Month & _
                                              " - " & Termin.DatumEnde.Day & "." & Termin.DatumEnde.Month, _
                                              My.Settings.FontTermin, Brushes.Blue, _
                                              Position, Hoehe)
                        Position += posT
                    End If

                ElseIf Termin.TerminArt = TerminArtenEnum.termin Then
                    ' Same colour rule for single entries, but the words Heute and Morgen replace
                    ' today's and tomorrow's date. Other days show the short date of Datum.
                    If Termin.Datum.Date = Today.Date Then
                        e.Graphics.DrawString("Heute", _
                        My.Settings.FontTermin, Brushes.DarkRed, _
                        Position, Hoehe)
                        Position += posT
                    ElseIf Termin.Datum.Date = Today.Date.AddDays(1) Then
                        e.Graphics.DrawString("Morgen", _
                        My.Settings.FontTermin, Brushes.SaddleBrown, _
                        Position, Hoehe)
                        Position += posT
                    ElseIf Termin.Datum.Date < Today.Date Then
                        e.Graphics.DrawString(Termin.Datum.ToShortDateString, _
                                             My.Settings.FontTermin, Brushes.Gray, _
                                            Position, Hoehe)
                        Position += posT
                    Else
                        e.Graphics.DrawString(Termin.Datum.ToShortDateString, _
                                             My.Settings.FontTermin, Brushes.Blue, _
                                            Position, Hoehe)
                        Position += posT
                    End If
                End If

                ' For yearly kinds, Datum already holds the year the entry falls in, so the
                ' weekday is taken for that date.
                If Termin.TerminArt < TerminArtenEnum.termin Then
                    If New DateTime(Termin.Datum.Year, _
                                    Termin.Datum.Month, _
                                    Termin.Datum.Day) < Today Then
                        ' DayOfWeek runs from 0 for Sunday to 6 for Saturday, so the index passed
                        ' to Wochentage is 1 to 7. Only the first two characters of the name are
                        ' drawn.
                        e.Graphics.DrawString(Strings.Left(Wochentage(New DateTime(Termin.Datum.Year, _
                                                  Termin.Datum.Month, _
                                                  Termin.Datum.Day).Date.DayOfWeek + 1), 2), _
                                              My.Settings.FontTermin, _
                                              Brushes.Gray, Position, Hoehe)
                        Position += posW
                    Else
                        e.Graphics.DrawString(Strings.Left(Wochentage(New DateTime(Termin.Datum.Year, _
                                                  Termin.Datum.Month, _
                                                  Termin.Datum.Day).Date.DayOfWeek + 1), 2), _
                                              My.Settings.FontTermin, _
                                              Brushes.Blue, Position, Hoehe)
                        Position += posW
                    End If

                ElseIf Termin.TerminArt = TerminArtenEnum.aufgabe Then

                ElseIf Termin.Datum.Date < Today.Date Then
                    ' Tasks pass through the empty branch above and get no weekday. Other entries
                    ' show theirs in gray when Datum's day is already past.
                    e.Graphics.DrawString(Strings.Left(Wochentage(Termin.Datum.Date.DayOfWeek + 1), 2), _
                                          My.Settings.FontTermin, _
                                          Brushes.Gray, Position, Hoehe)
                    Position += posW
                Else
                    e.Graphics.DrawString(Strings.Left(Wochentage(Termin.Datum.Date.DayOfWeek + 1), 2), _
                                          My.Settings.FontTermin, _
                                          Brushes.Blue, Position, Hoehe)
                    Position += posW
                End If

                ' Built the same way as Anzeige in Load, including the year count for birthdays
                ' and anniversaries, so the measured and drawn titles are identical.
                If Termin.Datum.TimeOfDay.TotalMinutes > 0 Then
                    s = Strings.Left(Termin.Datum.TimeOfDay.ToString, 5) & " - " & Termin.Titel
                Else
                    s = Termin.Titel
                End If
                If (Termin.TerminArt = TerminArtenEnum.geburtstag Or Termin.TerminArt = TerminArtenEnum.jahrestag) And _
                    Termin.Datum.Year - Termin.DatumEnde.Year > 0 Then
                    s &= " (" & Termin.Datum.Year - Termin.DatumEnde.Year & ")"
                End If
                ' The title wraps inside a box Me.Width - 115 wide and 500 high. Measuring with
                ' the same size then gives the wrapped height that moves Hoehe down.
                e.Graphics.DrawString(s, My.Settings.FontTermin, Brushes.Blue, _
                                                New RectangleF(Position, Hoehe, _
                                                               Me.Width - 115, 500))

                Hoehe += e.Graphics.MeasureString(s, My.Settings.FontTermin, _
                                    New SizeF(Me.Width - 115, 500)).Height
                Hoehe += 1

                ' Text, mail and phone lines are each drawn only when non-empty, stacked under the
                ' title in the same column and wrap width.
                If Termin.Text <> "" Then
                    e.Graphics.DrawString(Termin.Text, My.Settings.FontTermin, Brushes.Black, _
                                          New RectangleF(Position, Hoehe, _
                                                         Me.Width - 115, 500)) 'Termin
                    Hoehe += e.Graphics.MeasureString(Termin.Text, My.Settings.FontTermin, _
                                        New SizeF(Me.Width - 115, 500)).Height
                End If

                If Termin.Mail <> "" Then
                    e.Graphics.DrawString("Mail: " & Termin.Mail, My.Settings.FontTermin, Brushes.Black, _
                                          New RectangleF(Position, Hoehe, _
                                                         Me.Width - 115, 500))
                    Hoehe += e.Graphics.MeasureString("Mail: " & Termin.Mail, My.Settings.FontTermin, _
                                        New SizeF(Me.Width - 115, 500)).Height
                End If

                If Termin.Telefon <> "" Then
                    e.Graphics.DrawString("Tel.: " & Termin.Telefon, My.Settings.FontTermin, Brushes.Black, _
                                          New RectangleF(Position, Hoehe, _
                                                         Me.Width - 115, 500))
                    Hoehe += e.Graphics.MeasureString("Tel.: " & Termin.Telefon, My.Settings.FontTermin, _
                                        New SizeF(Me.Width - 115, 500)).Height
                End If

                Hoehe += 2
            Next
        Else
            ' Restarting Timer1 at 2000 ms makes Timer1_Tick close the popup two seconds after
            ' "Keine Termine" appears. Because this runs inside Paint, each repaint starts those
            ' two seconds over.
            If My.Settings.TerminfensterSofortSchließen = True Then
                e.Graphics.DrawString("Keine Termine", My.Settings.FontTermin, Brushes.Blue, 1, 1)
                Position += posT
                Timer1.Stop()
                Timer1.Interval = 2000
                Timer1.Start()
            Else
                e.Graphics.DrawString("Keine Termine", My.Settings.FontTermin, Brushes.Blue, 1, 1)
                Position += posT
            End If
        End If
    End Sub

    Private Sub FormTerminanzeige_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The repaint uses the new width for wrapping, but the picture box height set in Load is
        ' not measured again.
        Me.PictureBoxTermine.Refresh()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Same end check as in FormClosing: with ending allowed and the main window minimized, the
        ' data is saved and the process stops here.
        If My.Settings.ProgrammNichtBeenden = False And _
            FormMain.WindowState = FormWindowState.Minimized Then
            My.Settings.Save()
            prg.Save(My.Settings.FileAktuell)
            End
        Else
            ' Close runs FormClosing, where the same check is false, so the repeat timer is
            ' restarted rather than the program ended.
            Me.Close()
        End If
    End Sub

    Private Sub NeuenTeminEingebenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuenTeminEingebenToolStripMenuItem.Click
        ' The main window is restored and its new-entry button clicked, while this popup stays
        ' open with its timer off.
        Timer1.Enabled = False
        FormMain.WindowState = FormWindowState.Normal
        FormMain.ShowInTaskbar = True
        FormMain.ButtonTerminNeu.PerformClick()

    End Sub

    ''' <summary>
    ''' Clicking, entering, or scrolling the panel stops the countdown, so the popup then stays
    ''' until it is closed by hand.
    ''' </summary>
    Private Sub Panel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.Click
        Timer1.Stop()
    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        Timer1.Stop()
    End Sub

    Private Sub TermineEditierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TermineEditierenToolStripMenuItem.Click
        ' Same steps as the double-click: restoring the main window first keeps FormClosing from
        ' ending the program.
        Timer1.Enabled = False
        FormMain.WindowState = FormWindowState.Normal
        FormMain.ShowInTaskbar = True
        Me.Close()
    End Sub

    Private Sub PictureBoxTermine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTermine.Click
        ' A click on the list also stops the countdown, like the panel handlers.
        Timer1.Stop()
    End Sub

    Private Sub PictureBoxTermine_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxTermine.MouseEnter

    End Sub

    Private Sub Panel1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Panel1.Scroll
        Timer1.Stop()
    End Sub


    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Panel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseLeave

    End Sub
End Class

Imports System.IO
Imports Xunit

Public Class JobTests
    ''' <summary>
    ''' Weekday heads from Monday to Sunday, so that each index is the grid column the head stands
    ''' over.
    ''' </summary>
    Private Shared ReadOnly Heads() As String = {"Mån", "Tis", "Ons", "Tor", "Fre", "Lör", "Sön"}

    ''' <summary>Asserts that the grid shows the month of first, the 1st under its weekday's head.</summary>
    Private Shared Sub AssertMonth(ByVal form As Form1, ByVal first As Date)
        ' Day labels are picked out by their "date" name prefix, so any other control whose name
        ' starts that way would be counted too.
        Dim days = form.Controls.Cast(Of Control).Where(Function(c) c.Name.StartsWith("date")).ToList()
        Assert.Equal(Date.DaysInMonth(first.Year, first.Month), days.Count)
        Dim one = Find(form, "date" & first.Year & "-" & first.Month & "-1")
        ' DayOfWeek counts from Sunday as 0, so this shifts to a Monday-first column: Sunday gives
        ' (0+6) Mod 7 = 6, the last column, and Monday gives 0.
        Dim column = (CInt(first.DayOfWeek) + 6) Mod 7
        ' Columns are 40 pixels apart from a left edge at 102; for example, a 1st falling on a
        ' Wednesday (column 2) must sit at 182.
        Assert.Equal(102 + 40 * column, one.Left)
        ' The head is matched by horizontal centre in form coordinates, adding the panel's offset
        ' to the label's own position; Single fails if no head, or more than one, lines up with
        ' the 1st.
        Dim head = form.Panel1.Controls.Cast(Of Control).Single(Function(l) form.Panel1.Left + l.Left + l.Width \ 2 = one.Left + one.Width \ 2)
        Assert.Equal(Heads(column), head.Text)
    End Sub

    <Fact>
    Public Sub StartShowsTheCurrentMonth()
        Dim form = Start()
        AssertMonth(form, New Date(Now.Year, Now.Month, 1))
        Assert.Equal(Now.Year.ToString, form.ComboBoxYear.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ChoosingAMonthAndYearRedrawsTheGrid()
        Dim form = Start()
        Choose(form, "2027", "Februari")
        AssertMonth(form, New Date(2027, 2, 1))
        form.Close()
    End Sub

    <Fact>
    Public Sub SelectedDayShowsItsSavedNoteAfterARestart()
        Dim form = Start()
        Choose(form, "2026", "Mars")
        Dim day = Find(form, "date2026-3-5")
        Click(day)
        ' A selected day turns black and the form widens to 528 to show the date and note boxes.
        Assert.Equal(Color.Black, day.BackColor)
        Assert.Equal(528, form.Width)
        Assert.Equal("2026-3-5", form.TextBoxDatum.Text)
        Assert.Equal("", form.TextBoxNotes.Text)
        form.TextBoxNotes.Text = "Tandläkare"
        form.Button1.PerformClick()
        form.Close()
        ' Each pass restarts on the same folder and database: the first pass expects the note
        ' saved before the loop, and the second expects the "Flyttad" written by the first pass.
        For Each note In {"Tandläkare", "Flyttad"}
            form = Start(Directory.GetCurrentDirectory())
            Choose(form, "2026", "Mars")
            Click(Find(form, "date2026-3-5"))
            Assert.Equal(note, form.TextBoxNotes.Text)
            ' Saving again updates the day's row rather than adding one.
            form.TextBoxNotes.Text = "Flyttad"
            form.Button1.PerformClick()
            ' Moving to an unsaved day must clear the note box rather than keep the previous text.
            Click(Find(form, "date2026-3-6"))
            Assert.Equal("", form.TextBoxNotes.Text)
            form.Close()
        Next
    End Sub

    <Fact>
    Public Sub ClickingTheSelectedDayAgainClosesIt()
        Dim form = Start()
        Choose(form, "2026", "December")
        Click(Find(form, "date2026-12-16"))
        Dim other = Find(form, "date2026-12-17")
        Click(other)
        ' Selecting another day returns the previous one to RoyalBlue.
        Assert.Equal(Color.RoyalBlue, Find(form, "date2026-12-16").BackColor)
        Assert.Equal(Color.Black, other.BackColor)
        Click(other)
        Assert.Equal(Color.RoyalBlue, other.BackColor)
        ' Closing the selection shrinks the form back to 392.
        Assert.Equal(392, form.Width)
        form.Close()
    End Sub

    <Fact>
    Public Sub DroppedMarkersStackAtTheDayAndAClickRemovesThem()
        Dim form = Start()
        Choose(form, "2026", "December")
        Dim day = Find(form, "date2026-12-11")
        Drop(day, "PictureBoxBirth")
        Drop(day, "PictureBoxMeeting")
        Drop(day, "PictureBoxMiddag")
        ' Marker names carry the kind and only the day number, not the month or year.
        Dim markers = {Find(form, "pboxBirth11"), Find(form, "pboxMeet11"), Find(form, "pboxDinner11")}
        Assert.Equal({Color.Red, Color.Blue, Color.SpringGreen}, markers.Select(Function(m) m.BackColor))
        ' Markers stack 5 pixels apart in drop order, with their left edges at the day's right
        ' edge.
        Assert.Equal({day.Top, day.Top + 5, day.Top + 10}, markers.Select(Function(m) m.Top))
        Assert.All(markers, Sub(m) Assert.Equal(day.Right, m.Left))
        ' Clicking the middle marker removes only that one.
        Click(markers(1))
        Assert.Null(Find(form, "pboxMeet11"))
        form.Close()
    End Sub

    <Fact>
    Public Sub MarkersAreKeptWhenLeavingTheMonthAndClosing()
        Dim form = Start()
        Choose(form, "2026", "December")
        Drop(Find(form, "date2026-12-11"), "PictureBoxMeeting")
        Choose(form, "2026", "November")
        Drop(Find(form, "date2026-11-3"), "PictureBoxBirth")
        form.Close()
        form = Start(Directory.GetCurrentDirectory())
        Choose(form, "2026", "November")
        Assert.NotNull(Find(form, "pboxBirth3"))
        Choose(form, "2026", "December")
        Assert.NotNull(Find(form, "pboxMeet11"))
        ' Since names hold only the day number, this checks that November's birth marker on the
        ' 3rd does not show up on December's 11th.
        Assert.Null(Find(form, "pboxBirth11"))
        ' A saved marker that is clicked away stays away.
        Click(Find(form, "pboxMeet11"))
        Choose(form, "2026", "November")
        Choose(form, "2026", "December")
        Assert.Null(Find(form, "pboxMeet11"))
        form.Close()
    End Sub

    <Fact>
    Public Sub MarkersLeftByAChangeOfYearKeepTheirYear()
        Dim form = Start()
        Choose(form, "2026", "December")
        Drop(Find(form, "date2026-12-11"), "PictureBoxMiddag")
        Choose(form, "2027", "December")
        Assert.Null(Find(form, "pboxDinner11"))
        ' Rows are keyed by date text without zero padding, such as "2027-12-11".
        Assert.Null(form.DataSetDatum1.TableDatum.FindByDatum("2027-12-11"))
        Assert.True(form.DataSetDatum1.TableDatum.FindByDatum("2026-12-11").Dinner)
        Choose(form, "2026", "December")
        Assert.NotNull(Find(form, "pboxDinner11"))
        form.Close()
    End Sub
End Class

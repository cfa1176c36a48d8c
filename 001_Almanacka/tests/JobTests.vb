Imports Xunit

Public Class JobTests
    Private Shared ReadOnly Heads() As String = {"Mån", "Tis", "Ons", "Tor", "Fre", "Lör", "Sön"}

    ''' <summary>Asserts that the grid shows the month of first, the 1st under its weekday's head.</summary>
    Private Shared Sub AssertMonth(ByVal form As Form1, ByVal first As Date)
        Dim days = form.Controls.Cast(Of Control).Where(Function(c) c.Name.StartsWith("date")).ToList()
        Assert.Equal(Date.DaysInMonth(first.Year, first.Month), days.Count)
        Dim one = Find(form, "date" & first.Year & "-" & first.Month & "-1")
        Dim column = (CInt(first.DayOfWeek) + 6) Mod 7
        Assert.Equal(102 + 40 * column, one.Left)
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
End Class

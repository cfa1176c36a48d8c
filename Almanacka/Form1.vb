' Shows a month calendar whose days can carry three kinds of coloured marker and a text note,
' stored as rows in a dataset filled from and written back through an OleDb adapter. When the
' month or year combo changes, the markers on screen are first saved for the month being left
' (SaveDots), then a ClassShowDays is created for the new month, and the new month's markers are
' drawn (LoadDots). Markers exist only as small PictureBoxes on the form whose names encode kind
' and day, so the form's control collection is the state shared by drawing and saving. Each row is
' keyed by a date text without zero padding, e.g. "2024-3-14", and holds the dinner, meet and
' birth flags and the Anteckningar note.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Zero-based month index and year of the month on screen; SaveDots uses them to know which
    ''' month it is storing, so they are refreshed only after LoadDots.
    ''' </summary>
    Private Monthindex As Integer
    Private Yearindex As Integer
    Dim updatea As Boolean = False
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataSetDatum1.Clear()
        ' Every later lookup scans this in-memory copy of the table rather than querying the
        ' database.
        OleDbDataAdapter1.Fill(DataSetDatum1)
        ComboBoxYear.SelectedItem = Now.Year.ToString
        ' SelectedIndex is zero-based, so May (Now.Month 5) selects index 4.
        ComboBoxMonth.SelectedIndex = Now.Month - 1
        ' LoadDots afterwards looks for controls whose names begin with "date" and whose text is
        ' the day number.
        Dim vman As New ClassShowDays(ComboBoxMonth.Text, ComboBoxYear.Text, Me)
        Panel1.SendToBack()
        LoadDots()
        Monthindex = ComboBoxMonth.SelectedIndex
        ' SelectedItem holds the year text, and assigning it to the Integer field converts it,
        ' e.g. "2024" becomes 2024.
        Yearindex = ComboBoxYear.SelectedItem
        Me.Width = 392


    End Sub

    Private Sub ComboBoxMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMonth.SelectedIndexChanged
        ' Must run before the new month is shown, while the marker boxes and Monthindex/Yearindex
        ' still belong to the month being left.
        SaveDots()
        Dim vman As New ClassShowDays(ComboBoxMonth.Text, ComboBoxYear.Text, Me)
        Panel1.SendToBack()
        LoadDots()
        Monthindex = ComboBoxMonth.SelectedIndex
        Yearindex = ComboBoxYear.SelectedItem
        Me.Width = 392

    End Sub

    Private Sub ComboBoxYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxYear.SelectedIndexChanged
        SaveDots()
        Dim vman As New ClassShowDays(ComboBoxMonth.Text, ComboBoxYear.Text, Me)
        Panel1.SendToBack()
        LoadDots()
        Monthindex = ComboBoxMonth.SelectedIndex
        Yearindex = ComboBoxYear.SelectedItem
    End Sub
    ''' <summary>
    ''' Only a right button starts a drag, and the drag data is the Name text of the pressed box,
    ''' which differs for each of the three boxes.
    ''' </summary>
    Private Sub PictureBoxMeeting_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxMeeting.MouseDown, PictureBoxBirth.MouseDown, PictureBoxMiddag.MouseDown
        If e.Button = MouseButtons.Right Then
            sender.dodragdrop(sender.name, DragDropEffects.All)
        End If
    End Sub
    ' Clears the marker flags of the month that datum begins, e.g. "2024-3-"; SaveDots calls it
    ' first, so a marker removed from the form is not kept.
    Private Sub SetAllToFalse(ByVal datum As String)
        Dim a As Integer
        For a = 0 To DataSetDatum1.TableDatum.Count - 1
            If DataSetDatum1.TableDatum.Item(a)("datum").ToString.StartsWith(datum) Then
                DataSetDatum1.TableDatum.Item(a)("dinner") = False
                DataSetDatum1.TableDatum.Item(a)("meet") = False
                DataSetDatum1.TableDatum.Item(a)("birth") = False
            End If
        Next
        Try
            OleDbDataAdapter1.Update(DataSetDatum1)
        Catch
        End Try
    End Sub
    Private Sub SaveDots()
        Dim temper
        ' The trailing dash keeps January's prefix "2024-1-" from also matching "2024-11-5".
        SetAllToFalse(Yearindex & "-" & (Monthindex + 1) & "-")
        ' Only direct children of the form are scanned, so marker boxes must sit in Me.Controls
        ' itself, as CreatePbox places them.
        For Each temper In Me.Controls
            If temper.name.ToString.StartsWith("pboxMeet") Then
                ' Monthindex and Yearindex still hold the month and year that are being left,
                ' because the handlers update them only after SaveDots returns, so markers are
                ' stored under the month and year they were drawn for. Remove(0, 8) strips
                ' "pboxMeet" and leaves the day text, e.g.
                ' "pboxMeet14" gives "14"; the dinner and birth branches strip 10 and 9
                ' characters.
                SaveDot(Yearindex, Monthindex + 1, temper.name.ToString.Remove(0, 8), "meet")
            ElseIf temper.name.ToString.StartsWith("pboxDinner") Then
                SaveDot(Yearindex, Monthindex + 1, temper.name.ToString.Remove(0, 10), "dinner")
            ElseIf temper.name.ToString.StartsWith("pboxBirth") Then
                SaveDot(Yearindex, Monthindex + 1, temper.name.ToString.Remove(0, 9), "birth")
            End If
        Next
        Try
            ' One Update writes both the flags cleared by SetAllToFalse and those set again by
            ' SaveDot.
            OleDbDataAdapter1.Update(DataSetDatum1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Searches for the first row whose datum equals year-month-day, e.g. ("2024", "3", "14",
    ''' "meet") looks for "2024-3-14". It sets only the named flag there, or else adds a row with
    ''' that flag, an empty note and the other flags unassigned.
    ''' </summary>
    Private Sub SaveDot(ByVal year As String, ByVal month As String, ByVal day As String, ByVal typ As String)
        Dim a As Integer
        Select Case typ
            Case "dinner"
                For a = 0 To DataSetDatum1.TableDatum.Count - 1
                    If DataSetDatum1.TableDatum.Item(a)("datum") = year & "-" & month & "-" & day Then
                        DataSetDatum1.TableDatum.Item(a)("dinner") = True
                        Exit Sub
                    End If
                Next
                Dim dr As DataRow = DataSetDatum1.TableDatum.NewRow
                dr("datum") = year & "-" & month & "-" & day
                dr("dinner") = True
                dr("Anteckningar") = ""
                DataSetDatum1.TableDatum.Rows.Add(dr)
            Case "meet"
                For a = 0 To DataSetDatum1.TableDatum.Count - 1
                    If DataSetDatum1.TableDatum.Item(a)("datum") = year & "-" & month & "-" & day Then
                        DataSetDatum1.TableDatum.Item(a)("meet") = True
                        Exit Sub
                    End If
                Next
                Dim dr As DataRow = DataSetDatum1.TableDatum.NewRow
                dr("datum") = year & "-" & month & "-" & day
                dr("meet") = True
                dr("Anteckningar") = ""
                DataSetDatum1.TableDatum.Rows.Add(dr)
            Case "birth"
                For a = 0 To DataSetDatum1.TableDatum.Count - 1
                    If DataSetDatum1.TableDatum.Item(a)("datum") = year & "-" & month & "-" & day Then
                        DataSetDatum1.TableDatum.Item(a)("birth") = True
                        Exit Sub
                    End If
                Next
                Dim dr As DataRow = DataSetDatum1.TableDatum.NewRow
                dr("datum") = year & "-" & month & "-" & day
                dr("birth") = True
                dr("Anteckningar") = ""
                DataSetDatum1.TableDatum.Rows.Add(dr)
        End Select
    End Sub

    Private Sub LoadDots()
        Dim temper
        For Each temper In Me.Controls
            If temper.name.ToString.StartsWith("date") Then
                ' Comparing the text covers both results: Boolean True gives "True", while a
                ' DBNull flag gives "" and so counts as no marker. The month comes from the combo,
                ' which already shows the new month, not from Monthindex.
                If (checkap(ComboBoxYear.Text, ComboBoxMonth.SelectedIndex + 1, temper.text, "meet")).ToString = "True" Then
                    CreatePbox(temper, "meet")
                End If
                If (checkap(ComboBoxYear.Text, ComboBoxMonth.SelectedIndex + 1, temper.text, "birth")).ToString = "True" Then
                    CreatePbox(temper, "birth")
                End If
                If (checkap(ComboBoxYear.Text, ComboBoxMonth.SelectedIndex + 1, temper.text, "dinner")).ToString = "True" Then
                    CreatePbox(temper, "dinner")
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the requested flag of the first row whose datum matches, or False when no row does.
    ''' "Birth" and "Meet" still find the lower-case columns because DataTable falls back to a
    ''' case-insensitive column-name match.
    ''' </summary>
    Private Function checkap(ByVal year As String, ByVal month As String, ByVal day As String, ByVal typ As String)

        Dim a As Integer
        Select Case typ
            Case "birth"
                For a = 0 To DataSetDatum1.TableDatum.Count - 1
                    If DataSetDatum1.TableDatum.Item(a)("datum") = year & "-" & month & "-" & day Then
                        Return (DataSetDatum1.TableDatum.Item(a)("Birth"))
                    End If
                Next
            Case "dinner"
                For a = 0 To DataSetDatum1.TableDatum.Count - 1
                    If DataSetDatum1.TableDatum.Item(a)("datum").ToString = year & "-" & month & "-" & day Then
                        Return DataSetDatum1.TableDatum.Item(a)("dinner")
                    End If
                Next
            Case "meet"
                For a = 0 To DataSetDatum1.TableDatum.Count - 1
                    If DataSetDatum1.TableDatum.Item(a)("datum") = year & "-" & month & "-" & day Then
                        Return DataSetDatum1.TableDatum.Item(a)("Meet")
                    End If
                Next

        End Select
        Return False


    End Function
    Private Sub CreatePbox(ByVal sender As Object, ByVal typ As String)
        Dim box As New PictureBox
        Dim temper
        Select Case typ
            Case "meet"
                box.BackColor = Color.Blue
                ' The box sits at the right edge of the day control, with its vertical offset set
                ' by kind. For a control with Top 40 and Height 20, birth is at y 45, meet at 50
                ' and dinner at 55, so the 5-pixel boxes stack without overlapping.
                box.Location = New Point(sender.Left + sender.Width, (sender.Top + sender.Height) - 10)
                ' The day text appended here is what SaveDots strips back out of the name.
                box.Name = "pboxMeet" & sender.Text
            Case "dinner"
                box.BackColor = Color.SpringGreen
                box.Location = New Point(sender.Left + sender.Width, (sender.Top + sender.Height) - 5)
                box.Name = "pboxDinner" & sender.Text
            Case "birth"
                box.BackColor = Color.Red
                box.Location = New Point(sender.Left + sender.Width, (sender.Top + sender.Height) - 15)
                box.Name = "pboxBirth" & sender.Text
        End Select
        box.Size = New Size(5, 5)
        box.BringToFront()
        ' Clicking a marker disposes it, which removes it from the form. The next SaveDots then no
        ' longer finds it, and because SetAllToFalse has cleared the flag, the removal is stored.
        AddHandler box.Click, AddressOf pboxClick
        Me.Controls.Add(box)
        ' Panel1 is pushed back again after each new box is added, so it stays behind the day
        ' controls and markers.
        For Each temper In Me.Controls
            If temper.name = "Panel1" Then
                temper.sendtoback()
            End If
        Next

    End Sub
    Private Sub pboxClick(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.dispose()
    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Stores the markers of the month on screen before the form closes.
        SaveDots()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The note is keyed by the exact text in TextBoxDatum, which must match the stored datum
        ' form, e.g. "2024-3-14".
        If TextBoxDatum.Text = "" Then
            MsgBox("Du måste välja ett datum!")
        Else

            Dim a As Integer
            For a = 0 To DataSetDatum1.TableDatum.Count - 1
                ' Only the first matching row gets the note, and it is saved at once.
                If DataSetDatum1.TableDatum.Item(a)("datum").ToString = TextBoxDatum.Text Then
                    DataSetDatum1.TableDatum.Item(a)("Anteckningar") = TextBoxNotes.Text
                    OleDbDataAdapter1.Update(DataSetDatum1)
                    Exit Sub
                End If
            Next
            ' The new row gets only the date and the note; its marker flags are not assigned here.
            Dim dr As DataRow = DataSetDatum1.TableDatum.NewRow

            dr("Anteckningar") = TextBoxNotes.Text
            dr("Datum") = TextBoxDatum.Text
            DataSetDatum1.TableDatum.Rows.Add(dr)
            Try
                OleDbDataAdapter1.Update(DataSetDatum1)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Puts datum into the given form's TextBoxDatum and then loads its stored note into
    ''' TextBoxNotes. Both boxes are found by name among the form's direct child controls only.
    ''' </summary>
    Public Sub LaddaAnteckningar(ByVal datum As String, ByRef formen As Form)
        Dim temper
        For Each temper In formen.Controls
            If temper.name = "TextBoxDatum" Then
                temper.text = datum
            End If
        Next
        getAnteckningar(formen, datum)
    End Sub
    Private Sub getAnteckningar(ByRef formen As Form, ByVal datum As String)
        ' The table is not cleared first, so what Fill does with rows already present depends on
        ' whether the table has a primary key.
        OleDbDataAdapter1.Fill(DataSetDatum1)
        Dim a As Integer
        For a = 0 To DataSetDatum1.TableDatum.Count - 1
            ' Each matching row overwrites TextBoxNotes, so the last match wins; with no match the
            ' box keeps its previous text.
            If DataSetDatum1.TableDatum.Item(a)("datum").ToString = datum Then
                Dim temper
                For Each temper In formen.Controls
                    If temper.name = "TextBoxNotes" Then
                        temper.text = DataSetDatum1.TableDatum.Item(a)("Anteckningar")
                    End If
                Next
            End If
        Next


    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment, in particular for the OLE drag-and-drop
    ''' started in the MouseDown handler.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1())

    End Sub

End Class

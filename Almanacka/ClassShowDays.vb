Public Class ClassShowDays
    Private formen As Form ' att ta emot formen till klassen
    Private monthyear As String

    Public Sub New(ByVal month1 As String, ByVal year As String, ByRef formen As Form)
        ' Konstrutkorn som tar tre argument i från annan fil.
        ' dessa är: 1.månad som ska visas 2.år som ska visas  3.Formen som ska användas som visa månaden.
        Me.formen = formen ' samma form som användes när clasen besöks
        Dim dateout As Object
        Dim i As Integer
        Dim ii As Integer
        Dim monthnumber As Integer
        Dim days As Integer
        Dim firstmonday As Integer
        Dim formcontrol As Object
        ' Disposing a control removes it from formen.Controls, so each pass walks a copy of the
        ' collection and removes every day tile and marker from the last month shown.
        For ii = 0 To 5 ' nollställer pictureboxarna samt lablarna
            For Each formcontrol In New ArrayList(formen.Controls)
                If Not formcontrol Is Nothing Then
                    ' Every control whose name starts with "date" or "pbox" is removed, so no
                    ' other control on the form may use these prefixes.
                    If (formcontrol.name.ToString.StartsWith("date")) Then
                        formcontrol.dispose()
                    ElseIf (formcontrol.name.ToString.StartsWith("pbox")) Then
                        formcontrol.dispose()
                    End If
                End If
            Next
        Next
        ' Only these exact Swedish month names are accepted. Any other value exits after the old
        ' tiles are already cleared, which leaves the month empty.
        Select Case month1
            Case "Januari"
                monthnumber = 1
            Case "Februari"
                monthnumber = 2
            Case "Mars"
                monthnumber = 3
            Case "April"
                monthnumber = 4
            Case "Maj"
                monthnumber = 5
            Case "Juni"
                monthnumber = 6
            Case "Juli"
                monthnumber = 7
            Case "Augusti"
                monthnumber = 8
            Case "September"
                monthnumber = 9
            Case "Oktober"
                monthnumber = 10
            Case "November"
                monthnumber = 11
            Case "December"
                monthnumber = 12
            Case Else
                Exit Sub
        End Select
        dateout = year & "-" & monthnumber & "-01" ' datumet läggs in i objektet
        ' This is the offset of the 1st from Monday, 0 to 6. A month starting on a Wednesday gives
        ' 2, so two blank slots come first.
        firstmonday = DatePart(DateInterval.Weekday, dateout, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays) - 1 ' fördröjning då måndag ej är den första dagen
        ' year is converted from String here, so a year that is not a number throws.
        days = System.DateTime.DaysInMonth(year, monthnumber) ' antal dagar i den valda månaden
        Dim x As Integer = 102
        Dim y As Integer = 45
        Dim countdays As Integer = 1
        For i = 0 To days + firstmonday - 1 ' Loopar och skapar alla lablar med datumet, med int-värdena
            Dim labeldatum As Label
            If i >= firstmonday Then
                labeldatum = New Label
                labeldatum.Text = countdays
                ' The name holds the date, for example "date2024-3-5". The clearing pass and
                ' clicking both rely on this format.
                labeldatum.Name = "date" & year & "-" & monthnumber & "-" & countdays
                labeldatum.Location = New Point(x, y)
                labeldatum.Size = New Size(20, 15)
                labeldatum.Font = New Font("Microsoft Sans Serif", 6.75!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
                labeldatum.TextAlign = ContentAlignment.MiddleCenter
                labeldatum.ForeColor = Color.White
                labeldatum.BackColor = Color.RoyalBlue
                countdays += 1
                labeldatum.BringToFront()
                labeldatum.AllowDrop = True
                AddHandler labeldatum.Click, AddressOf clicking
                AddHandler labeldatum.DragDrop, AddressOf dragdropsub
                AddHandler labeldatum.DragOver, AddressOf dragoversub
                formen.Controls.Add(labeldatum)
            End If
            ' Columns run 102, 142 ... 342, which gives seven per week. The next step, 382, passes
            ' 350 and wraps to a new row 21 pixels lower.
            x += 40 ' om inte veckan är slut
            If x > 350 Then ' räknar upp y nollställer x då veckan är "slut"
                y += 21
                x = 102
            End If
        Next
    End Sub
    Public Sub yearmonth(ByVal a As String)

    End Sub
    Private Sub clicking(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim formcontrol As Object
        Dim i As Integer = 0
        For i = 0 To 3
            For Each formcontrol In formen.Controls
                If Not formcontrol Is Nothing Then
                    ' The clicked day keeps its colour here, so the check below sees it as clicked.
                    If (formcontrol.name.ToString.StartsWith("date")) And Not formcontrol Is sender Then
                        formcontrol.backcolor = Color.RoyalBlue
                    End If
                End If
            Next
        Next
        If InStr((sender.backcolor.ToString), "Black") Then ' samma som backcolor == black
            formen.Width = 392
            sender.backcolor = Color.RoyalBlue
        Else
            For Each formcontrol In formen.Controls
                If formcontrol.name = "TextBoxDatum" Then
                    formcontrol.text = ""
                End If
                If formcontrol.name = "TextBoxNotes" Then
                    formcontrol.text = ""
                End If

            Next
            sender.backcolor = Color.Black
            formen.Width = 528
            ' Removing "date" leaves "yyyy-M-d", for example "2024-3-5".
            Startup.mainform.LaddaAnteckningar(sender.name.ToString.Replace("date", ""), formen) ' ett snabbsätt att ladda in anteckningar
        End If
    End Sub
    Private Sub dragoversub(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Any data is accepted here. dragdropsub only acts on the three marker names.
        e.Effect = DragDropEffects.All ' to enable mouse dragdrop
    End Sub
    Private Sub dragdropsub(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Try
            Dim formcontrol As Object
            ' If the dropped data has no text, ToString throws. The Catch shows that as a message
            ' box.
            If e.Data.GetData(DataFormats.Text).ToString = "PictureBoxMiddag" Then
                Dim Picturebox1 As New PictureBox
                Picturebox1.BackColor = Color.SpringGreen
                Picturebox1.Size = New Size(5, 5)
                Picturebox1.BringToFront()
                ' Only the day number is added, for example "pboxDinner5". The "pbox" prefix lets
                ' the constructor remove markers when the month changes.
                Picturebox1.Name = "pboxDinner" & sender.text
                ' With a 15-pixel tile, dinner sits 10 pixels below the tile top, meeting 5 and
                ' birthday 0. The three markers stack without overlapping.
                Picturebox1.Location = New Point(sender.left + sender.width, sender.top + sender.height - 5)
                AddHandler Picturebox1.Click, AddressOf pboxClick
                formen.Controls.Add(Picturebox1)
                ' Man placerar %-cirklen närmast fönster markören pekar på
                For Each formcontrol In formen.Controls
                    ' Panel1 is sent to the back so it cannot cover the new marker.
                    If formcontrol.name = "Panel1" Then
                        formcontrol.sendtoback()
                    End If
                Next
            ElseIf e.Data.GetData(DataFormats.Text).ToString = "PictureBoxBirth" Then
                Dim Picturebox2 As New PictureBox
                Picturebox2.BackColor = Color.Red
                Picturebox2.Size = New Size(5, 5)
                Picturebox2.BringToFront()
                Picturebox2.Name = "pboxBirth" & sender.text
                Picturebox2.Location = New Point(sender.left + sender.width, sender.top + sender.height - 15)
                AddHandler Picturebox2.Click, AddressOf pboxClick
                formen.Controls.Add(Picturebox2)
                ' Man placerar %-cirklen närmast fönster markören pekar på
                For Each formcontrol In formen.Controls
                    If formcontrol.name = "Panel1" Then
                        formcontrol.sendtoback()
                    End If
                Next
            ElseIf e.Data.GetData(DataFormats.Text).ToString = "PictureBoxMeeting" Then
                Dim Picturebox3 As New PictureBox
                Picturebox3.BackColor = Color.Blue
                Picturebox3.Size = New Size(5, 5)
                Picturebox3.BringToFront()
                Picturebox3.Name = "pboxMeet" & sender.text
                Picturebox3.Location = New Point(sender.left + sender.width, sender.top + sender.height - 10)
                AddHandler Picturebox3.Click, AddressOf pboxClick
                formen.Controls.Add(Picturebox3)
                ' Man placerar %-cirklen närmast fönster markören pekar på
                For Each formcontrol In formen.Controls
                    If formcontrol.name = "Panel1" Then
                        formcontrol.sendtoback()
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub pboxClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking a marker removes it.
        sender.dispose()
    End Sub

End Class

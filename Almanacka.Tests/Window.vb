Imports System.IO
Imports System.Reflection
Imports Xunit

' The jobs share Startup.mainform and the working folder, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form1 as Startup does and drives its own controls and events.
''' </summary>
Friend Module Window
    ''' <summary>
    ''' Opens the window in folder, or on a fresh database made from the shipped schema in a new
    ''' scratch folder, with that folder as the working directory as the program starts from.
    ''' </summary>
    Function Start(Optional ByVal folder As String = Nothing) As Form1
        If folder Is Nothing Then
            folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
            Directory.CreateDirectory(folder)
            Dim schema = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "databas2.sql")
            Dim sqlite As New ProcessStartInfo("sqlite3", "databas2.mdb "".read '" & schema & "'""")
            sqlite.WorkingDirectory = folder
            sqlite.UseShellExecute = False
            Process.Start(sqlite).WaitForExit()
        End If
        Directory.SetCurrentDirectory(folder)
        Startup.mainform = New Form1
        Startup.mainform.Show()
        Return Startup.mainform
    End Function

    Sub Choose(ByVal form As Form1, ByVal year As String, ByVal month As String)
        form.ComboBoxYear.SelectedItem = year
        form.ComboBoxMonth.SelectedItem = month
    End Sub

    ''' <summary>The day label or marker named name, or Nothing.</summary>
    Function Find(ByVal form As Form1, ByVal name As String) As Control
        Return form.Controls.Cast(Of Control).FirstOrDefault(Function(c) c.Name = name)
    End Function

    Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Drops what a right-button drag from the marker source named source carries.</summary>
    Sub Drop(ByVal day As Control, ByVal source As String)
        Raise(day, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.Text, source), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
    End Sub

    Private Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {e})
    End Sub
End Module

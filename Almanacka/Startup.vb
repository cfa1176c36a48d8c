''' <summary>
''' Starts the application by running the message loop with a shared Form1 instance as its main
''' window.
''' </summary>
Module Startup
    Public mainform As New Form1
    Public Sub Main()
        Application.Run(mainform)
    End Sub

End Module

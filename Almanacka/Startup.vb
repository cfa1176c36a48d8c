#Region "Imports statements"

#End Region

Module Startup
    Public mainform As New Form1
#Region "Main method"
    Public Sub Main()
        ' Blocks until mainform closes; Main then returns and the program ends.
        Application.Run(mainform)
    End Sub
#End Region

End Module

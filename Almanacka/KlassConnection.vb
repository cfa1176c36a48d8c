' Wraps one Jet OLE DB connection to databas2.mdb, which callers open and close explicitly.
Imports System.Data.OleDb

Public Class KlassConnection
	Dim ConnString As String
	Dim cn As New OleDbConnection("Provider=Microsoft.jet.OLEDB.4.0;Data source=databas2.mdb")
	''' <summary>
	''' The setter discards its value, so this always returns the same connection.
	''' </summary>
	Public Property ReturneraKoppling() As Object
		Get
			Return cn
		End Get
		Set(ByVal Value As Object)
			
		End Set
	End Property
	
	Public Sub open()
		cn.Open()
	End Sub
	Public Sub close()
		cn.Close()
	End Sub
End class

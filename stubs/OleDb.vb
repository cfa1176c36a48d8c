' Stand-in for System.Data.OleDb under Mono, where OLE DB is not implemented and the Jet engine is
' Windows-only. It holds only the members Almanacka calls and hands the commands' own SQL and
' parameters on to SQLite through Mono.Data.Sqlite, so databas2.mdb is an SQLite file here.
' Almanacka.vbproj compiles it only where $(OS) is not Windows_NT; on Windows the real provider serves.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            ' SQLite reads the file name from "Data source" and passes over the Provider key.
            Sqlite = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Friend ReadOnly Sqlite As SqliteParameter

        Public Sub New(ByVal name As String, ByVal type As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal isNullable As Boolean, ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, ByVal value As Object)
            ' OLE DB binds ? by position; SQLite does so for parameters without a name.
            Sqlite = New SqliteParameter(Nothing, If(type = OleDbType.Boolean, DbType.Boolean, DbType.String), size, direction, isNullable, precision, scale, sourceColumn, sourceVersion, value)
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly list As SqliteParameterCollection

        Friend Sub New(ByVal list As SqliteParameterCollection)
            Me.list = list
        End Sub

        Public Function Add(ByVal value As OleDbParameter) As OleDbParameter
            list.Add(value.Sqlite)
            Return value
        End Function
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Sqlite As New SqliteCommand
        Public ReadOnly Parameters As New OleDbParameterCollection(Sqlite.Parameters)

        Public Property CommandText() As String
            Get
                Return Sqlite.CommandText
            End Get
            Set(ByVal Value As String)
                Sqlite.CommandText = Value
            End Set
        End Property

        Public WriteOnly Property Connection() As OleDbConnection
            Set(ByVal Value As OleDbConnection)
                Sqlite.Connection = Value.Sqlite
            End Set
        End Property
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly adapter As New SqliteDataAdapter
        Public SelectCommand, InsertCommand, UpdateCommand, DeleteCommand As OleDbCommand

        Public ReadOnly Property TableMappings() As Common.DataTableMappingCollection
            Get
                Return adapter.TableMappings
            End Get
        End Property

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            adapter.SelectCommand = SelectCommand.Sqlite
            Return adapter.Fill(dataSet)
        End Function

        Public Function Update(ByVal dataSet As DataSet) As Integer
            adapter.InsertCommand = InsertCommand.Sqlite
            adapter.UpdateCommand = UpdateCommand.Sqlite
            adapter.DeleteCommand = DeleteCommand.Sqlite
            Return adapter.Update(dataSet)
        End Function
    End Class

End Namespace

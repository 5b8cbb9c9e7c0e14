' Stand-in for the Jet OLE DB 4.0 provider where it is missing: the same calls, handed on to SQLite (Mono.Data.Sqlite).
Imports Mono.Data.Sqlite

Namespace OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As New SqliteConnection

        Public Property ConnectionString As String

        Public Sub Open()
            Dim jet As New System.Data.Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim ruta As String = CStr(jet("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
            ' As Jet does, a missing file is an error: no empty database is made in its place.
            Sqlite.ConnectionString = "Data Source=" & ruta & ";FailIfMissing=True"
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Friend ReadOnly Sqlite As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Sqlite = New SqliteDataAdapter(selectCommandText, selectConnection.Sqlite)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Sqlite.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Sqlite.Update(dataSet, srcTable)
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly sqlite As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            sqlite = New SqliteCommandBuilder(adapter.Sqlite)
        End Sub
    End Class

End Namespace

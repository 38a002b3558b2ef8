' Stand-in for System.Data.OleDb with the Access database engine, which cannot be had here (and
' which Mono does not implement): the Visual Basic copy of OleDb.cs beside it, with only the members
' the material library (005_MaterialLibrary/MaterialLibraryCOM) calls. Each database file is an
' SQLite file; the storage is handed on to System.Data.SQLite. It is compiled as source into the
' library, so that it is taken over the framework's types of the same names; its types are Friend,
' so they stay inside the library.
Imports System.Data.Common
Imports System.Data.SQLite

Namespace Global.System.Data.OleDb

    ''' <summary>A connection to one database file.</summary>
    Friend Class OleDbConnection
        Friend ReadOnly Sqlite As SQLiteConnection

        ''' <param name="connectionString">Provider=...;Data Source='path'; only the path is used.</param>
        Public Sub New(connectionString As String)
            Dim parts As New DbConnectionStringBuilder()
            parts.ConnectionString = connectionString
            Dim builder As New SQLiteConnectionStringBuilder()
            builder.DataSource = CStr(parts("Data Source"))
            builder.FailIfMissing = True ' the file must exist, as with the Access engine
            Sqlite = New SQLiteConnection(builder.ConnectionString)
        End Sub
    End Class

    ''' <summary>Fills a DataSet from a SELECT on the database file a connection string names.</summary>
    Friend Class OleDbDataAdapter
        Private ReadOnly selectText As String
        Private ReadOnly connection As OleDbConnection

        Public Sub New(selectText As String, connectionString As String)
            Me.selectText = selectText
            connection = New OleDbConnection(connectionString)
        End Sub

        Public Function Fill(dataSet As DataSet) As Integer
            Using adapter As New SQLiteDataAdapter(selectText, connection.Sqlite)
                Return adapter.Fill(dataSet)
            End Using
        End Function
    End Class

End Namespace

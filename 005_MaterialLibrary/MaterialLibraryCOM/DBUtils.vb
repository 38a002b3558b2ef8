''' <summary>
''' Opens the library's database and runs commands on it. Values are passed as parameters, named
''' @p0, @p1, ... in the order given.
''' </summary>
Friend Module DBUtils

    ''' <summary>
    ''' Passing Nothing builds an APIUtils with openDatabase False, which only reads settings, so
    ''' the file is whatever DatabaseFile resolves from the saved DBPath.
    ''' </summary>
    Function Open(Optional api As APIUtils = Nothing) As SQLiteConnection
        If api Is Nothing Then api = New APIUtils("", False)
        Dim builder As New SQLiteConnectionStringBuilder()
        builder.DataSource = api.DatabaseFile()
        ' A missing file fails to open instead of being created empty, so HasDatabaseAccess gives
        ' False for it.
        builder.FailIfMissing = True
        Dim connection As New SQLiteConnection(builder.ToString())
        ' Integer columns (the ids) are read as Int32, the Integer the callers pass and compare.
        connection.Flags = connection.Flags Or SQLiteConnectionFlags.UseConnectionTypes
        connection.AddTypeMapping("INTEGER", DbType.Int32, False)
        ' If Open throws, the unopened connection is disposed first and the same exception reaches
        ' the caller.
        Try
            connection.Open()
        Catch
            connection.Dispose()
            Throw
        End Try
        Return connection
    End Function

    Function Command(connection As SQLiteConnection, sql As String, values As Object()) As SQLiteCommand
        Dim cmd As New SQLiteCommand(sql, connection)
        For i As Integer = 0 To values.Length - 1
            Dim value As Object = values(i)
            If TypeOf value Is Decimal Then value = CDbl(value)
            cmd.Parameters.AddWithValue("@p" & i, If(value, DBNull.Value))
        Next
        Return cmd
    End Function

    Function Fill(connection As SQLiteConnection, tableName As String, sql As String, ParamArray values As Object()) As DataSet
        Dim ds As New DataSet()
        ' The filled table takes tableName, and callers read it as Tables(0).
        Using adapter As New SQLiteDataAdapter(Command(connection, sql, values))
            adapter.Fill(ds, tableName)
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' This overload and the other connection-less ones open and close a connection for each call.
    ''' Inside a transaction, or before LastID, use the overloads that take the connection.
    ''' </summary>
    Function Fill(tableName As String, sql As String, ParamArray values As Object()) As DataSet
        Using connection As SQLiteConnection = Open()
            Return Fill(connection, tableName, sql, values)
        End Using
    End Function

    Function Execute(connection As SQLiteConnection, sql As String, ParamArray values As Object()) As Integer
        Using cmd As SQLiteCommand = Command(connection, sql, values)
            ' Gives the number of rows changed; SaveSpeedFeed treats 0 as no matching row.
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Function Execute(sql As String, ParamArray values As Object()) As Integer
        Using connection As SQLiteConnection = Open()
            Return Execute(connection, sql, values)
        End Using
    End Function

    Function Scalar(connection As SQLiteConnection, sql As String, ParamArray values As Object()) As Object
        Using cmd As SQLiteCommand = Command(connection, sql, values)
            ' Gives Nothing when the query returns no row, which callers test with Is Nothing.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using connection As SQLiteConnection = Open()
            Return Scalar(connection, sql, values)
        End Using
    End Function

    ''' <summary>The id of the row the last INSERT on this connection made.</summary>
    Function LastID(connection As SQLiteConnection) As Long
        ' last_insert_rowid is kept per connection, so this must use the connection that ran the
        ' INSERT.
        Return CLng(Scalar(connection, "SELECT last_insert_rowid()"))
    End Function

End Module

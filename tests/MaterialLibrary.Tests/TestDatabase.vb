' Test helper that copies the first .meb database found in the output's Resources folder to a
' uniquely named temp file, points an APIUtils instance at the copy and resets the shared role and
' OEM settings. Scalar runs parameterized SQL directly against that copy, and MaterialID builds on
' it. Dispose detaches the API and deletes the copy. Tree.Node walks a TreeView below its first
' root by node texts. Parallel test runs are off because the shared settings are static state.
Imports MaterialLibraryCOM

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A copy of the default database for one test, which the settings point at; the settings the
''' program reads start from their defaults, with oemID and RoleID 0.
''' </summary>
Friend Class TestDatabase
    Implements IDisposable

    ''' <summary>
    ''' A new GUID per instance keeps each test on its own copy; the "N" format gives 32 hex digits
    ''' without hyphens.
    ''' </summary>
    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "materials-" & Guid.NewGuid().ToString("N") & ".meb")
    Public ReadOnly Api As New APIUtils("", False)

    Sub New()
        ' Copies the first match that GetFiles returns; if Resources holds no .meb file, indexing
        ' the empty array throws.
        IO.File.Copy(IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Resources"), "*.meb")(0), Path)
        Api.DBPath = Path
        Api.MetricMode = False
        Api.ApplicationSetting = "Default"
        Api.Language = "English"
        ' The static settings are reset here so values left by an earlier test don't carry over.
        SharedStructures.sysOption.oemID = 0
        SharedStructures.userSettings.RoleID = 0
    End Sub

    Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using connection As New SQLiteConnection("Data Source=" & Path)
            connection.Open()
            Using command As New SQLiteCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    ' Values bind by position, so the first value is @p0, the second @p1, and so
                    ' on.
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    Function MaterialID(commonName As String) As Long
        Dim id = Scalar("SELECT MaterialID FROM Material WHERE CommonName = @p0", commonName)
        ' ExecuteScalar gives Nothing when no row matches, so an unknown name yields 0.
        Return If(id Is Nothing, 0L, CLng(id))
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Api.DBPath = ""
        ' Pooled connections can keep the file open, and clearing the pools lets the delete below
        ' succeed.
        SQLiteConnection.ClearAllPools()
        IO.File.Delete(Path)
    End Sub
End Class

Friend Module Tree
    ''' <summary>The node reached by these texts from the root, or Nothing.</summary>
    Function Node(tree As TreeView, ParamArray path As String()) As TreeNode
        ' The search starts under the first root, so the root's own text is not part of the path;
        ' an empty path returns Nothing.
        Dim nodes As TreeNodeCollection = tree.Nodes(0).Nodes
        Dim found As TreeNode = Nothing
        For Each part In path
            ' When siblings share a text, the first one wins.
            found = nodes.Cast(Of TreeNode)().FirstOrDefault(Function(n) n.Text = part)
            If found Is Nothing Then Return Nothing
            nodes = found.Nodes
        Next
        Return found
    End Function
End Module

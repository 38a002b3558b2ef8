Imports System.Data.OleDb
Imports MaterialLibraryCOM.Models

''' <summary>
''' Stages materials and their speeds and feeds for import (FeedsSpeedsService.importSFData moves
''' them into the library): from an older feeds and speeds database or from the archive.
''' </summary>
Partial Public Class ImportMaterialsService

    ''' <summary>The staged materials not imported yet.</summary>
    Public Shared Function MaterialToImportCount() As Integer
        Return CInt(DBUtils.Scalar("SELECT COUNT(*) FROM ImportMaterial"))
    End Function

    Public Shared Sub DeletePreviousImportData()
        Using connection As SQLiteConnection = DBUtils.Open()
            DBUtils.Execute(connection, "DELETE FROM ImportMaterialData")
            DBUtils.Execute(connection, "DELETE FROM ImportMaterial")
        End Using
    End Sub

    ''' <summary>Stages the archived material of this common name with its data.</summary>
    Public Shared Sub ImportMaterialFromArchive(commonName As String)
        Using connection As SQLiteConnection = DBUtils.Open()
            Using transaction As SQLiteTransaction = connection.BeginTransaction()
                Dim archiveID As Object = DBUtils.Scalar(connection, "SELECT ArchiveID FROM MaterialArchive WHERE Name1 = @p0 ORDER BY ArchiveID LIMIT 1", commonName)
                If archiveID IsNot Nothing Then
                    DBUtils.Execute(connection, "INSERT INTO ImportMaterial (Name1, Name2, Name3, Name4, Description, MaterialClassID) " &
                                    "SELECT Name1, Name2, Name3, Name4, Description, MaterialClassID FROM MaterialArchive WHERE ArchiveID = @p0", archiveID)
                    DBUtils.Execute(connection, "INSERT INTO ImportMaterialData (ImportMaterialID, ClassName, OpIndex, ToolName, ColData, SFData) " &
                                    "SELECT @p1, ClassName, OpIndex, ToolName, ColData, SFData FROM MaterialArchiveData WHERE ArchiveID = @p0",
                                    archiveID, DBUtils.LastID(connection))
                End If
                transaction.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Stages the materials and speeds and feeds of an older feeds and speeds database (an Access
    ''' file), reporting each material through the status template (@materialName). Its tables:
    ''' MATTABLE (MATINDEX, Name1-Name4, Description, Class: the material class id), CLASSTABLE
    ''' (CLASSINDEX, CLASSNAME: the machine duty names) and SFTABLE (MATINDEX, CLASSINDEX, OpIndex,
    ''' ToolName, ColData: the value's number 1-5, SFData: the value).
    ''' </summary>
    Public Sub LoadMaterialMDBFile(databasePath As String, progress As IProgress(Of ProgressHolder), statusMessage As String)
        If Not File.Exists(databasePath) Then Throw New FileNotFoundException(databasePath, databasePath)

        Dim source As New DataSet()
        Dim adapter As New OleDbDataAdapter("SELECT MATTABLE.MATINDEX AS MATINDEX, Name1, Name2, Name3, Name4, Description, MATTABLE.Class AS Class, " &
                                            "CLASSTABLE.CLASSNAME AS ClassName, OpIndex, ToolName, ColData, SFData " &
                                            "FROM ((SFTABLE INNER JOIN MATTABLE ON SFTABLE.MATINDEX = MATTABLE.MATINDEX) " &
                                            "INNER JOIN CLASSTABLE ON SFTABLE.CLASSINDEX = CLASSTABLE.CLASSINDEX) " &
                                            "ORDER BY Name1, MATTABLE.MATINDEX;",
                                            "Provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & databasePath & "';")
        adapter.Fill(source)
        Dim rows As DataRowCollection = source.Tables(0).Rows
        Dim materialCount As Integer = source.Tables(0).DefaultView.ToTable(True, "MATINDEX").Rows.Count

        Using connection As SQLiteConnection = DBUtils.Open()
            Using transaction As SQLiteTransaction = connection.BeginTransaction()
                Dim matIndex As Object = Nothing
                Dim importMaterialID As Long
                Dim staged As Integer = 0
                For Each row As DataRow In rows
                    If Not row("MATINDEX").Equals(matIndex) Then
                        matIndex = row("MATINDEX")
                        progress.Report(New ProgressHolder(staged * 100 \ materialCount, statusMessage.Replace("@materialName", row("Name1").ToString())))
                        DBUtils.Execute(connection, "INSERT INTO ImportMaterial (Name1, Name2, Name3, Name4, Description, MaterialClassID) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                                        row("Name1"), row("Name2").ToString(), row("Name3").ToString(), row("Name4").ToString(), row("Description").ToString(), row("Class"))
                        importMaterialID = DBUtils.LastID(connection)
                        staged += 1
                    End If
                    DBUtils.Execute(connection, "INSERT INTO ImportMaterialData (ImportMaterialID, ClassName, OpIndex, ToolName, ColData, SFData) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                                    importMaterialID, row("ClassName"), row("OpIndex"), row("ToolName"), row("ColData"), row("SFData"))
                Next
                transaction.Commit()
            End Using
        End Using
    End Sub

End Class

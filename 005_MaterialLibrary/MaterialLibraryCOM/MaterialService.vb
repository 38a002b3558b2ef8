Imports MaterialLibraryCOM.Models

''' <summary>Materials of the library, machine duties and the archive.</summary>
Partial Public Class MaterialService

    ''' <summary>The material with this id, or Nothing when there is none.</summary>
    Public Function GetMaterial(materialID As Long) As MaterialLibraryManageObject
        Dim rows As DataRowCollection = DBUtils.Fill("material", "SELECT * FROM Material WHERE MaterialID = @p0", materialID).Tables(0).Rows
        If rows.Count = 0 Then Return Nothing
        Dim row As DataRow = rows(0)
        Return New MaterialLibraryManageObject With {
            .MaterialID = row("MaterialID"), .MaterialClassID = row("MaterialClassID"),
            .CommonName = row("CommonName"), .UnifiedNumber = row("UnifiedNumber"), .ASTM = row("ASTM"), .SAE = row("SAE"),
            .MaterialName5 = row("MaterialName5"), .MaterialName6 = row("MaterialName6"), .MaterialName7 = row("MaterialName7"),
            .MaterialName8 = row("MaterialName8"), .MaterialName9 = row("MaterialName9"), .MaterialName10 = row("MaterialName10"),
            .Description = row("Description"), .Active = CLng(row("Active")) <> 0}
    End Function

    ''' <summary>Removes the material with its speeds and feeds and axial depth-of-cut rows.</summary>
    Public Shared Sub DeleteMaterial(materialID As Long)
        Using connection As SQLiteConnection = DBUtils.Open()
            Using transaction As SQLiteTransaction = connection.BeginTransaction()
                DBUtils.Execute(connection, "DELETE FROM MaterialSpeedFeed WHERE MaterialID = @p0", materialID)
                DBUtils.Execute(connection, "DELETE FROM MaterialAxialDOC WHERE MaterialID = @p0", materialID)
                DBUtils.Execute(connection, "DELETE FROM Material WHERE MaterialID = @p0", materialID)
                transaction.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>MaterialID and CommonName of the active materials, in a table of the given name.</summary>
    Public Shared Function GetActiveMaterialList(tableName As String) As DataSet
        Return DBUtils.Fill(tableName, "SELECT MaterialID, CommonName FROM Material WHERE Active = 1 ORDER BY CommonName")
    End Function

    ''' <summary>MaterialDutyID and DutyName of every machine duty.</summary>
    Public Shared Function GetMaterialDutiesList() As DataSet
        Return DBUtils.Fill("duties", "SELECT MaterialDutyID, DutyName FROM MaterialDuty ORDER BY MaterialDutyID")
    End Function

    ''' <summary>The archived materials' names (Name1-Name4), in the table "archive".</summary>
    Public Shared Function GetArchivedMaterialNames() As DataSet
        Return DBUtils.Fill("archive", "SELECT ArchiveID, Name1, Name2, Name3, Name4 FROM MaterialArchive ORDER BY Name1")
    End Function

End Class

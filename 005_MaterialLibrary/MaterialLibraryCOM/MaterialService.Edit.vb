' Reads the list of material classes and writes rows of the Material table. AddMaterial inserts a
' row whose Active flag is always 1 and returns the id the database gave it. UpdateMaterial
' overwrites the class, names and description of the row keyed by MaterialID and leaves Active as
' stored. Both bind the model's properties to the positional placeholders @p0, @p1 and so on, in
' the order they are passed.
Imports MaterialLibraryCOM.Models

''' <summary>The material classes, and adding or updating a material (frmLibraryMaterialAdd).</summary>
Partial Public Class MaterialService

    ''' <summary>MaterialClassID and ClassName of every material class.</summary>
    Public Shared Function GetMaterialClassList() As DataSet
        ' The result table is named "classes", and its rows are sorted by class name.
        Return DBUtils.Fill("classes", "SELECT MaterialClassID, ClassName FROM MaterialClass ORDER BY ClassName")
    End Function

    ''' <summary>Adds the material as an active one and returns its new id.</summary>
    Public Shared Function AddMaterial(material As MaterialLibraryManageObject) As Long
        ' The INSERT and LastID run on one opened connection, so the id that is read back comes
        ' from the connection that did this insert.
        Using connection As SQLiteConnection = DBUtils.Open()
            With material
                ' MaterialID is not in the column list, so its value comes from the database. The
                ' twelve values fill @p0 to @p11 in order, and Active is the literal 1 whatever
                ' material.Active holds.
                DBUtils.Execute(connection, "INSERT INTO Material (MaterialClassID, CommonName, UnifiedNumber, ASTM, SAE, MaterialName5, MaterialName6, " &
                                "MaterialName7, MaterialName8, MaterialName9, MaterialName10, Description, Active) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, 1)",
                                .MaterialClassID, .CommonName, .UnifiedNumber, .ASTM, .SAE, .MaterialName5, .MaterialName6,
                                .MaterialName7, .MaterialName8, .MaterialName9, .MaterialName10, .Description)
            End With
            Return DBUtils.LastID(connection)
        End Using
    End Function

    ''' <summary>Stores the class, names and description of the material material.MaterialID.</summary>
    Public Shared Sub UpdateMaterial(material As MaterialLibraryManageObject)
        With material
            ' MaterialID is passed first, so it binds to @p0 in the WHERE clause, and the twelve
            ' values after it fill @p1 to @p12. An id with no row changes nothing.
            DBUtils.Execute("UPDATE Material SET MaterialClassID = @p1, CommonName = @p2, UnifiedNumber = @p3, ASTM = @p4, SAE = @p5, MaterialName5 = @p6, " &
                            "MaterialName6 = @p7, MaterialName7 = @p8, MaterialName8 = @p9, MaterialName9 = @p10, MaterialName10 = @p11, Description = @p12 WHERE MaterialID = @p0",
                            .MaterialID, .MaterialClassID, .CommonName, .UnifiedNumber, .ASTM, .SAE, .MaterialName5,
                            .MaterialName6, .MaterialName7, .MaterialName8, .MaterialName9, .MaterialName10, .Description)
        End With
    End Sub

End Class

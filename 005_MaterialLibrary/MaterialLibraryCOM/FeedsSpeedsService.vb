' Moves each staged material in ImportMaterial, with its ImportMaterialData cells, into Material
' and MaterialSpeedFeed, one transaction per material on one shared connection. importSFData finds
' or adds the library material and walks its cells in OpIndex order. It maps each cell's duty and
' tool names to ids and hands the cell to StoreValue, which finds or adds the speeds and feeds row
' and sets one of its five value columns. The staged rows are deleted in the same transaction that
' stores the data, so a material that fails is rolled back and stays staged for another try.
Imports MaterialLibraryCOM.Models

''' <summary>Moves staged materials and their speeds and feeds into the library.</summary>
Partial Public Class FeedsSpeedsService

    ''' <summary>
    ''' Imports each staged material (ImportMaterialsService): a library material of the same common
    ''' name takes its data, else a new material is added. Machine duty names and tool names are
    ''' mapped to ids through the two dictionaries. With replaceExisting the material's present
    ''' speeds and feeds are removed first. A material that fails stays staged and its exception is
    ''' returned; the rest go on. Progress is reported per operation through the status template
    ''' (@materialName, @opName).
    ''' </summary>
    Public Shared Function importSFData(progress As IProgress(Of ProgressHolder), replaceExisting As Boolean, statusMessage As String,
                                        machineDuties As Dictionary(Of String, Long), toolNames As Dictionary(Of String, Long)) As List(Of Exception)
        Dim failures As New List(Of Exception)
        Using connection As SQLiteConnection = DBUtils.Open()
            ' Every staged material is loaded into memory before the loop, so the deletes made
            ' while importing do not disturb the rows being walked.
            Dim materials As DataRowCollection = DBUtils.Fill(connection, "import", "SELECT * FROM ImportMaterial ORDER BY ImportMaterialID").Tables(0).Rows
            ' The operation names are read once and used only for the progress text.
            Dim operations As DataTable = DBUtils.Fill(connection, "ops", "SELECT OpID, OpName FROM MaterialSFOp").Tables(0)
            For i As Integer = 0 To materials.Count - 1
                Dim staged As DataRow = materials(i)
                Dim materialName As String = staged("Name1").ToString()
                Try
                    Using transaction As SQLiteTransaction = connection.BeginTransaction()
                        ' Inactive materials are ignored, so an inactive material with the same
                        ' name gets a new active one. Among active matches the lowest MaterialID
                        ' wins, and Scalar gives Nothing when no row matches.
                        Dim materialID As Object = DBUtils.Scalar(connection, "SELECT MaterialID FROM Material WHERE CommonName = @p0 AND Active = 1 ORDER BY MaterialID LIMIT 1", materialName)
                        If materialID Is Nothing Then
                            ' The staged class id is kept only if MaterialClass holds it, else the
                            ' smallest class id is used; for example, staged class 9 with classes
                            ' 1 to 4 gives class 1.
                            DBUtils.Execute(connection, "INSERT INTO Material (MaterialClassID, CommonName, UnifiedNumber, ASTM, SAE, Description) VALUES (" &
                                            "COALESCE((SELECT MaterialClassID FROM MaterialClass WHERE MaterialClassID = @p0), (SELECT MIN(MaterialClassID) FROM MaterialClass)), @p1, @p2, @p3, @p4, @p5)",
                                            staged("MaterialClassID"), materialName, staged("Name2"), staged("Name3"), staged("Name4"), staged("Description"))
                            materialID = DBUtils.LastID(connection)
                        ElseIf replaceExisting Then
                            ' The delete runs inside the transaction, so a later failure restores
                            ' the old speeds and feeds.
                            DBUtils.Execute(connection, "DELETE FROM MaterialSpeedFeed WHERE MaterialID = @p0", materialID)
                        End If

                        ' Starting at -1 makes the first cell always report. Cells are sorted by
                        ' OpIndex, so each operation reports once per material.
                        Dim lastOp As Long = -1
                        For Each cell As DataRow In DBUtils.Fill(connection, "data", "SELECT * FROM ImportMaterialData WHERE ImportMaterialID = @p0 ORDER BY OpIndex", staged("ImportMaterialID")).Tables(0).Rows
                            Dim opID As Long = CLng(cell("OpIndex"))
                            If opID <> lastOp Then
                                lastOp = opID
                                Dim op As DataRow() = operations.Select("OpID = " & opID)
                                Dim opName As String = If(op.Length > 0, op(0)("OpName").ToString(), opID.ToString())
                                ' The percent counts finished materials; for example, the third of
                                ' four materials (i = 2) reports 2 * 100 \ 4 = 50.
                                progress.Report(New ProgressHolder(i * 100 \ materials.Count, statusMessage.Replace("@materialName", materialName).Replace("@opName", opName)))
                            End If
                            Dim machineDutyID, toolNameID As Long
                            ' An unknown name throws, which abandons the transaction and so rolls
                            ' back this whole material.
                            If Not machineDuties.TryGetValue(cell("ClassName").ToString(), machineDutyID) Then
                                Throw New KeyNotFoundException($"{materialName}: no machine duty named '{cell("ClassName")}'.")
                            End If
                            If Not toolNames.TryGetValue(cell("ToolName").ToString(), toolNameID) Then
                                Throw New KeyNotFoundException($"{materialName}: no tool named '{cell("ToolName")}'.")
                            End If
                            ' OpIndex is used directly as the OpID. The ColData number is
                            ' range-checked in StoreValue.
                            StoreValue(connection, materialID, toolNameID, machineDutyID, opID, CInt(cell("ColData")), cell("SFData"))
                        Next

                        DBUtils.Execute(connection, "DELETE FROM ImportMaterialData WHERE ImportMaterialID = @p0", staged("ImportMaterialID"))
                        DBUtils.Execute(connection, "DELETE FROM ImportMaterial WHERE ImportMaterialID = @p0", staged("ImportMaterialID"))
                        transaction.Commit()
                    End Using
                Catch ex As Exception
                    ' The failure is only collected, and the loop goes on with the next material.
                    failures.Add(ex)
                End Try
            Next
        End Using
        Return failures
    End Function

    ''' <summary>Sets value number column (1-5) of the speeds and feeds row, adding the row if needed.</summary>
    Private Shared Sub StoreValue(connection As SQLiteConnection, materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long, column As Integer, value As Object)
        ' The check comes before any write; for example, column 6 throws and nothing of this cell
        ' is stored.
        If column < 1 Or column > 5 Then Throw New ArgumentOutOfRangeException(NameOf(column), column, "Values are numbered 1 to 5.")
        Dim speedFeedID As Object = DBUtils.Scalar(connection, "SELECT SpeedFeedID FROM MaterialSpeedFeed WHERE MaterialID = @p0 AND ToolNameID = @p1 AND MaterialDutyID = @p2 AND OpID = @p3",
                                                   materialID, toolNameID, machineDutyID, opID)
        If speedFeedID Is Nothing Then
            DBUtils.Execute(connection, "INSERT INTO MaterialSpeedFeed (MaterialID, ToolNameID, MaterialDutyID, OpID) VALUES (@p0, @p1, @p2, @p3)", materialID, toolNameID, machineDutyID, opID)
            speedFeedID = DBUtils.LastID(connection)
        End If
        ' The column number is joined into the column name, so the range check above limits it to
        ' Value1 through Value5.
        DBUtils.Execute(connection, "UPDATE MaterialSpeedFeed SET Value" & column & " = @p1 WHERE SpeedFeedID = @p0", speedFeedID, value)
    End Sub

End Class

Imports MaterialLibraryCOM.Models

''' <summary>
''' Operations, tools, speeds and feeds and axial depth-of-cut rows. Where a method takes material,
''' tool, machine duty and operation ids, an id of 0 means every one.
''' </summary>
Partial Public Class MaterialFeedSpeedService

    ''' <summary>The rows of a material, tool, machine duty and operation (@p0-@p3; 0 is every).</summary>
    Friend Const Scope As String = "(@p0 = 0 OR MaterialID = @p0) AND (@p1 = 0 OR ToolNameID = @p1) AND (@p2 = 0 OR MaterialDutyID = @p2) AND (@p3 = 0 OR OpID = @p3)"

    Public Shared Function GetAllToolNames() As DataSet
        Return DBUtils.Fill("tools", "SELECT ToolNameID, ToolName FROM MaterialToolName ORDER BY ToolNameID")
    End Function

    Public Shared Function GetAllMaterialSFOpLabels() As DataSet
        Return DBUtils.Fill("labels", "SELECT OpID, Label1, Label2, Label3, Label4, Label5 FROM MaterialSFOp ORDER BY OpID")
    End Function

    ''' <summary>OpID and OpName of every operation, in a table of the given name.</summary>
    Public Shared Function GetMaterialSFOps(tableName As String) As DataSet
        Return DBUtils.Fill(tableName, "SELECT OpID, OpName FROM MaterialSFOp ORDER BY OpID")
    End Function

    ''' <summary>ToolNameID and ToolName of the operation's tools.</summary>
    Public Shared Function GetToolListForOperationID(opID As Long) As DataSet
        Return DBUtils.Fill("tools", "SELECT ToolNameID, ToolName FROM MaterialToolName WHERE @p0 = 0 OR OpID = @p0 ORDER BY ToolName", opID)
    End Function

    ''' <summary>One axial depth-of-cut row.</summary>
    Public Shared Function GetAxialDOC(axialMeasureID As Long) As DataSet
        Return DBUtils.Fill("axial", "SELECT AxialMeasureID, AxialPercentBuried, FeedRatePercent FROM MaterialAxialDOC WHERE AxialMeasureID = @p0", axialMeasureID)
    End Function

    ''' <summary>The axial depth-of-cut rows of a material, tool, machine duty and operation.</summary>
    Public Shared Function GetAxialDOC(materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long) As DataSet
        Return DBUtils.Fill("axial", "SELECT AxialMeasureID, AxialPercentBuried, FeedRatePercent FROM MaterialAxialDOC WHERE " & Scope & " ORDER BY AxialPercentBuried",
                            materialID, toolNameID, machineDutyID, opID)
    End Function

    ''' <summary>Adds the row for the material, tool and machine duty, or for every one where 0 is given.</summary>
    Public Shared Sub AddAxialDOC(materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long, axialPercentBuried As Decimal, feedRatePercent As Decimal)
        DBUtils.Execute("INSERT INTO MaterialAxialDOC (MaterialID, ToolNameID, MaterialDutyID, OpID, AxialPercentBuried, FeedRatePercent) " &
                        "SELECT m.MaterialID, t.ToolNameID, d.MaterialDutyID, @p3, @p4, @p5 FROM Material m, MaterialToolName t, MaterialDuty d " &
                        "WHERE (@p0 = 0 OR m.MaterialID = @p0) AND (@p1 = 0 AND t.OpID = @p3 OR t.ToolNameID = @p1) AND (@p2 = 0 OR d.MaterialDutyID = @p2)",
                        materialID, toolNameID, machineDutyID, opID, axialPercentBuried, feedRatePercent)
    End Sub

    Public Shared Sub UpdateAxialDOC(axialMeasureID As Long, axialPercentBuried As Decimal, feedRatePercent As Decimal)
        DBUtils.Execute("UPDATE MaterialAxialDOC SET AxialPercentBuried = @p1, FeedRatePercent = @p2 WHERE AxialMeasureID = @p0",
                        axialMeasureID, axialPercentBuried, feedRatePercent)
    End Sub

    ''' <summary>
    ''' Updates, in the given scope, every row with the same axial percent buried as the row
    ''' axialMeasureID.
    ''' </summary>
    Public Shared Sub UpdateAxialDOC(axialMeasureID As Long, materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long, axialPercentBuried As Decimal, feedRatePercent As Decimal)
        Using connection As SQLiteConnection = DBUtils.Open()
            Dim buried As Object = DBUtils.Scalar(connection, "SELECT AxialPercentBuried FROM MaterialAxialDOC WHERE AxialMeasureID = @p0", axialMeasureID)
            DBUtils.Execute(connection, "UPDATE MaterialAxialDOC SET AxialPercentBuried = @p5, FeedRatePercent = @p6 WHERE " & Scope & " AND AxialPercentBuried = @p4",
                            materialID, toolNameID, machineDutyID, opID, buried, axialPercentBuried, feedRatePercent)
        End Using
    End Sub

    Public Shared Sub DeleteAxialDOC(axialMeasureID As Long)
        DBUtils.Execute("DELETE FROM MaterialAxialDOC WHERE AxialMeasureID = @p0", axialMeasureID)
    End Sub

    ''' <summary>
    ''' Deletes, in the given scope, every row with the same axial percent buried as the row
    ''' axialMeasureID.
    ''' </summary>
    Public Shared Sub DeleteAxialDOC(axialMeasureID As Long, materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long)
        Using connection As SQLiteConnection = DBUtils.Open()
            Dim buried As Object = DBUtils.Scalar(connection, "SELECT AxialPercentBuried FROM MaterialAxialDOC WHERE AxialMeasureID = @p0", axialMeasureID)
            DBUtils.Execute(connection, "DELETE FROM MaterialAxialDOC WHERE " & Scope & " AND AxialPercentBuried = @p4",
                            materialID, toolNameID, machineDutyID, opID, buried)
        End Using
    End Sub

    ''' <summary>Multiplies the speeds (Value1) and feeds (Value2) in the given scope by the factors.</summary>
    Public Shared Sub UpdateSpeedFeedGlobally(materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long, speedFactor As Double, feedFactor As Double)
        DBUtils.Execute("UPDATE MaterialSpeedFeed SET Value1 = Value1 * @p4, Value2 = Value2 * @p5 WHERE " & Scope,
                        materialID, toolNameID, machineDutyID, opID, speedFactor, feedFactor)
    End Sub

    ''' <summary>
    ''' Adds a tool to the operation, with a speeds and feeds row for the material and machine duty
    ''' (0: every one) holding the values of the tool it was made from.
    ''' </summary>
    Public Shared Sub AddTool(originalToolNameID As Long, toolName As String, materialID As Long, machineDutyID As Long, opID As Long, progress As IProgress(Of ProgressHolder), statusMessage As String)
        progress.Report(New ProgressHolder(0, statusMessage))
        Using connection As SQLiteConnection = DBUtils.Open()
            Using transaction As SQLiteTransaction = connection.BeginTransaction()
                DBUtils.Execute(connection, "INSERT INTO MaterialToolName (ToolName, OpID) VALUES (@p0, @p1)", toolName, opID)
                Dim toolNameID As Long = DBUtils.LastID(connection)
                DBUtils.Execute(connection, "INSERT INTO MaterialSpeedFeed (MaterialID, ToolNameID, MaterialDutyID, OpID, Value1, Value2, Value3, Value4, Value5) " &
                                "SELECT m.MaterialID, @p1, d.MaterialDutyID, @p3, s.Value1, s.Value2, s.Value3, s.Value4, s.Value5 " &
                                "FROM Material m CROSS JOIN MaterialDuty d LEFT JOIN MaterialSpeedFeed s ON s.MaterialID = m.MaterialID " &
                                "AND s.MaterialDutyID = d.MaterialDutyID AND s.OpID = @p3 AND s.ToolNameID = @p4 " &
                                "WHERE (@p0 = 0 OR m.MaterialID = @p0) AND (@p2 = 0 OR d.MaterialDutyID = @p2)",
                                materialID, toolNameID, machineDutyID, opID, originalToolNameID)
                transaction.Commit()
            End Using
        End Using
        progress.Report(New ProgressHolder(100, statusMessage))
    End Sub

    ''' <summary>
    ''' Deletes the tool's speeds and feeds and axial rows for the material and machine duty (0:
    ''' every one), and the tool itself once no speeds and feeds row uses it.
    ''' </summary>
    Public Shared Sub DeleteTool(materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long, progress As IProgress(Of ProgressHolder), statusMessage As String)
        progress.Report(New ProgressHolder(0, statusMessage))
        Using connection As SQLiteConnection = DBUtils.Open()
            Using transaction As SQLiteTransaction = connection.BeginTransaction()
                DBUtils.Execute(connection, "DELETE FROM MaterialSpeedFeed WHERE " & Scope, materialID, toolNameID, machineDutyID, opID)
                DBUtils.Execute(connection, "DELETE FROM MaterialAxialDOC WHERE " & Scope, materialID, toolNameID, machineDutyID, opID)
                DBUtils.Execute(connection, "DELETE FROM MaterialToolName WHERE (@p0 = 0 OR ToolNameID = @p0) AND (@p1 = 0 OR OpID = @p1) " &
                                "AND ToolNameID NOT IN (SELECT ToolNameID FROM MaterialSpeedFeed)", toolNameID, opID)
                transaction.Commit()
            End Using
        End Using
        progress.Report(New ProgressHolder(100, statusMessage))
    End Sub

    ''' <summary>
    ''' Adds a machine duty of the given name holding a copy of the speeds and feeds and axial rows of
    ''' the duty machineDutyID, material by material.
    ''' </summary>
    Public Sub AddDutyClass(dutyName As String, machineDutyID As Long, progress As IProgress(Of ProgressHolder), statusMessage As String)
        progress.Report(New ProgressHolder(0, statusMessage))
        Using connection As SQLiteConnection = DBUtils.Open()
            Using transaction As SQLiteTransaction = connection.BeginTransaction()
                DBUtils.Execute(connection, "INSERT INTO MaterialDuty (DutyName) VALUES (@p0)", dutyName)
                Dim newDutyID As Long = DBUtils.LastID(connection)
                Dim materials As DataRowCollection = DBUtils.Fill(connection, "materials", "SELECT MaterialID FROM Material ORDER BY MaterialID").Tables(0).Rows
                For i As Integer = 0 To materials.Count - 1
                    Dim materialID As Object = materials(i)("MaterialID")
                    DBUtils.Execute(connection, "INSERT INTO MaterialSpeedFeed (MaterialID, ToolNameID, MaterialDutyID, OpID, Value1, Value2, Value3, Value4, Value5) " &
                                    "SELECT MaterialID, ToolNameID, @p2, OpID, Value1, Value2, Value3, Value4, Value5 FROM MaterialSpeedFeed WHERE MaterialID = @p0 AND MaterialDutyID = @p1",
                                    materialID, machineDutyID, newDutyID)
                    DBUtils.Execute(connection, "INSERT INTO MaterialAxialDOC (MaterialID, ToolNameID, MaterialDutyID, OpID, AxialPercentBuried, FeedRatePercent) " &
                                    "SELECT MaterialID, ToolNameID, @p2, OpID, AxialPercentBuried, FeedRatePercent FROM MaterialAxialDOC WHERE MaterialID = @p0 AND MaterialDutyID = @p1",
                                    materialID, machineDutyID, newDutyID)
                    progress.Report(New ProgressHolder((i + 1) * 100 \ materials.Count, statusMessage))
                Next
                transaction.Commit()
            End Using
        End Using
    End Sub

End Class

' Reads and writes the MaterialSpeedFeed row of one material, tool, machine duty and operation,
' and fetches the labels naming its five values. Each method opens its own connection.
' SaveSpeedFeed first tries an update and inserts only when no row matched.
Imports MaterialLibraryCOM.Models

''' <summary>Reading and saving the speeds and feeds of one choice (frmFeedsSpeeds).</summary>
Partial Public Class MaterialFeedSpeedService

    ''' <summary>SpeedFeedID and Value1-Value5 of a material, tool, machine duty and operation.</summary>
    Public Shared Function GetSpeedFeed(materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long) As DataSet
        ' More than one row can match, and the lowest SpeedFeedID comes first.
        Return DBUtils.Fill("speedfeed", "SELECT SpeedFeedID, Value1, Value2, Value3, Value4, Value5 FROM MaterialSpeedFeed " &
                            "WHERE MaterialID = @p0 AND ToolNameID = @p1 AND MaterialDutyID = @p2 AND OpID = @p3 ORDER BY SpeedFeedID",
                            materialID, toolNameID, machineDutyID, opID)
    End Function

    ''' <summary>Stores the five values of the choice, adding its row when it has none.</summary>
    Public Shared Sub SaveSpeedFeed(materialID As Long, toolNameID As Long, machineDutyID As Long, opID As Long,
                                    value1 As Object, value2 As Object, value3 As Object, value4 As Object, value5 As Object)
        Using connection As SQLiteConnection = DBUtils.Open()
            ' One array serves both statements, so @p0 to @p8 mean the same values in the UPDATE
            ' and the INSERT.
            Dim values As Object() = {materialID, toolNameID, machineDutyID, opID, value1, value2, value3, value4, value5}
            ' Every matching row is updated. An insert happens only when the update changed no
            ' row.
            If DBUtils.Execute(connection, "UPDATE MaterialSpeedFeed SET Value1 = @p4, Value2 = @p5, Value3 = @p6, Value4 = @p7, Value5 = @p8 " &
                               "WHERE MaterialID = @p0 AND ToolNameID = @p1 AND MaterialDutyID = @p2 AND OpID = @p3", values) = 0 Then
                DBUtils.Execute(connection, "INSERT INTO MaterialSpeedFeed (MaterialID, ToolNameID, MaterialDutyID, OpID, Value1, Value2, Value3, Value4, Value5) " &
                                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)", values)
            End If
        End Using
    End Sub

    ''' <summary>The labels of the operation's five values.</summary>
    Public Shared Function GetMaterialSFOpLabel(opID As Long) As MaterialSpeedFeedOpLabel
        ' OpID is set before the lookup, so an unknown operation returns an object with only OpID
        ' set.
        Dim labels As New MaterialSpeedFeedOpLabel With {.OpID = opID}
        Dim rows As DataRowCollection = DBUtils.Fill("labels", "SELECT Label1, Label2, Label3, Label4, Label5 FROM MaterialSFOp WHERE OpID = @p0", opID).Tables(0).Rows
        If rows.Count > 0 Then
            ' Only the first row of the result is used.
            labels.Label1 = rows(0)("Label1")
            labels.Label2 = rows(0)("Label2")
            labels.Label3 = rows(0)("Label3")
            labels.Label4 = rows(0)("Label4")
            labels.Label5 = rows(0)("Label5")
        End If
        Return labels
    End Function

End Class

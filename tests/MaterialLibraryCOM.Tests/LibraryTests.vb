' Integration tests for the library's services. Each test instance builds a fresh SQLite database
' in a random temp folder from Schema.sql and SampleData.sql, then points the shared DBPath
' setting at it. xUnit makes a new instance per test, so every test starts from the sample data.
' Tests drive the services and check the results through the services and through raw SQL via
' Value. Reports records progress callbacks in order. Dispose restores the default path, releases
' pooled connections and deletes the folder. Parallel runs are off because DBPath is shared static
' state.
Imports MaterialLibraryCOM
Imports MaterialLibraryCOM.Models
Imports MaterialLibraryCOM.Utils
Imports SharedStructures.API.Translate

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The library's jobs on a fresh database made from the shipped schema and sample SQL (classes 1-3,
''' materials 1-5, duties 1-3, tools 1-8; tools 7 and 8 mill, operation 9).
''' </summary>
Public Class LibraryTests
    Implements IDisposable

    ''' <summary>
    ''' The folder also holds the helper files some tests write, such as the translation XML and the
    ''' older database, so Dispose removes everything in one call.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly database As String = Path.Combine(folder, "test.meb")
    ''' <summary>
    ''' Name-to-ID maps passed to importSFData; the IDs match the sample data.
    ''' </summary>
    Private ReadOnly duties As New Dictionary(Of String, Long) From {{"Light Duty", 1}, {"Medium Duty", 2}, {"Heavy Duty", 3}}
    Private ReadOnly tools As New Dictionary(Of String, Long) From {{"Carbide Insert", 1}, {"HSS Drill", 3}, {"Carbide End Mill", 8}}

    Public Sub New()
        Directory.CreateDirectory(folder)
        Dim baseDir As String = AppDomain.CurrentDomain.BaseDirectory
        ' Schema and sample SQL go in as one command text, and opening a connection on a file that
        ' doesn't exist yet creates it.
        Run(database, File.ReadAllText(Path.Combine(baseDir, "Database", "Schema.sql")) & File.ReadAllText(Path.Combine(baseDir, "Database", "SampleData.sql")))
        SharedStructures.Properties.Settings.Default.DBPath = database
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores the default relative path so the next test starts from it.
        SharedStructures.Properties.Settings.Default.DBPath = ".\Resources\VelveVelMaterials.meb"
        SQLiteConnection.ClearAllPools()
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function Run(file As String, sql As String) As Object
        Using connection As New SQLiteConnection("Data Source=" & file)
            connection.Open()
            Using command As New SQLiteCommand(sql, connection)
                ' The same helper builds the older database in the import test, because SQLite
                ' creates the missing file on open.
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    Private Function Value(sql As String) As Object
        Return Run(database, sql)
    End Function

    Private Class Reports
        Implements IProgress(Of ProgressHolder)
        ''' <summary>
        ''' Each report is appended in arrival order, so Last() is the final one.
        ''' </summary>
        Public ReadOnly Items As New List(Of ProgressHolder)
        Public Sub Report(value As ProgressHolder) Implements IProgress(Of ProgressHolder).Report
            Items.Add(value)
        End Sub
    End Class

    <Fact>
    Public Sub FillMaterialStockTree_ListsClassesWithTheirMaterials_NamesTranslated()
        Directory.CreateDirectory(Path.Combine(folder, "en"))
        ' Only the key for class 3 is given, so only that class is renamed and the others keep
        ' their database names.
        File.WriteAllText(Path.Combine(folder, "en", "MaterialClasses.xml"), "<MaterialClasses MaterialClassID3=""Aluminium"" />")
        Dim tree As New TreeView()
        ' A stale root node: the count of 1 checked below shows the fill replaced the tree instead
        ' of appending to it.
        tree.Nodes.Add("old")

        FormFunctions.fillMaterialStockTree(tree, New IDefaultTranslator(folder, "English", "MaterialClasses.xml", "MaterialClasses", "ClassName", "MaterialClassID"))

        Assert.Equal(1, tree.Nodes.Count)
        Dim classes = tree.Nodes(0).Nodes.Cast(Of TreeNode)().ToList()
        Assert.Equal({"Aluminium", "Carbon and Alloy Steel", "Stainless Steel"}, classes.Select(Function(n) n.Text))
        ' Class nodes carry the class ID in Tag and material nodes the material ID; here 3 and 4.
        Assert.Equal(3, classes(0).Tag)
        Assert.Equal({"6061-T6 Aluminum", "7075-T6 Aluminum"}, classes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text))
        Assert.Equal(4, classes(0).Nodes(0).Tag)
    End Sub

    <Fact>
    Public Sub GetMaterial_ThenDeleteMaterial_RemovesItWithItsData()
        Dim material = New MaterialService().GetMaterial(2)
        Assert.Equal("4140 Steel", material.CommonName)
        Assert.Equal("G41400", material.UnifiedNumber)
        Assert.Equal("Chromoly", material.MaterialName5)
        ' A blank name reads back as an empty string, not Nothing.
        Assert.Equal("", material.MaterialName6)

        MaterialService.DeleteMaterial(2)

        Assert.Null(New MaterialService().GetMaterial(2))
        ' Deleting the material also removes its speed/feed and axial DOC rows.
        Assert.Equal(0L, Value("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE MaterialID = 2"))
        Assert.Equal(0, MaterialFeedSpeedService.GetAxialDOC(2, 0, 0, 0).Tables(0).Rows.Count)
        ' The active list drops from the sample's 5 materials to 4.
        Assert.Equal(4, MaterialService.GetActiveMaterialList("matList").Tables("matList").Rows.Count)
    End Sub

    <Fact>
    Public Sub AxialDOC_AddUpdateDelete_OneRow()
        ' Arguments are material 1, tool 8, duty 2, operation 9, 200% buried and 40% feed; the
        ' rows come back ordered 50, 100, 150, 200, so the new row is rows(3).
        MaterialFeedSpeedService.AddAxialDOC(1, 8, 2, 9, 200D, 40D)
        Dim rows = MaterialFeedSpeedService.GetAxialDOC(1, 8, 2, 9).Tables(0).Rows
        Assert.Equal({50.0, 100.0, 150.0, 200.0}, rows.Cast(Of DataRow)().Select(Function(r) CDbl(r("AxialPercentBuried"))))
        Assert.Equal("AxialMeasureID", rows(0).Table.Columns(0).ColumnName)
        Dim id As Long = rows(3)("AxialMeasureID")

        ' This overload, which takes only the ID, changes that single row.
        MaterialFeedSpeedService.UpdateAxialDOC(id, 175D, 45D)
        Dim row = MaterialFeedSpeedService.GetAxialDOC(id).Tables(0).Rows(0)
        Assert.Equal(175.0, row("AxialPercentBuried"))
        Assert.Equal(45.0, row("FeedRatePercent"))

        MaterialFeedSpeedService.DeleteAxialDOC(id)
        Assert.Equal(3, MaterialFeedSpeedService.GetAxialDOC(1, 8, 2, 9).Tables(0).Rows.Count)
        ' 90 is the sample total again: 30 rows per duty across three duties, as the duty copy
        ' test also shows.
        Assert.Equal(90L, Value("SELECT COUNT(*) FROM MaterialAxialDOC"))
    End Sub

    <Fact>
    Public Sub AxialDOC_IdZero_MeansEveryMaterialToolAndDuty()
        ' every material and duty, tool 8 only
        MaterialFeedSpeedService.AddAxialDOC(0, 8, 0, 9, 200D, 40D)
        ' Material 0 and duty 0 fan out to 5 materials × 3 duties = 15 rows for tool 8.
        Assert.Equal(15L, Value("SELECT COUNT(*) FROM MaterialAxialDOC WHERE AxialPercentBuried = 200"))
        ' every tool of the operation, one material and duty
        MaterialFeedSpeedService.AddAxialDOC(1, 0, 1, 9, 300D, 30D)
        ' Tool 0 covers every tool of operation 9, tools 7 and 8, giving 2 rows.
        Assert.Equal(2L, Value("SELECT COUNT(*) FROM MaterialAxialDOC WHERE AxialPercentBuried = 300"))

        Dim id As Long = Value("SELECT AxialMeasureID FROM MaterialAxialDOC WHERE MaterialID = 3 AND ToolNameID = 8 AND MaterialDutyID = 2 AND AxialPercentBuried = 100")
        ' the rule at 100% buried, for every material of tool 8 in duty 2
        MaterialFeedSpeedService.UpdateAxialDOC(id, 0, 8, 2, 9, 110D, 70D)
        Assert.Equal(5L, Value("SELECT COUNT(*) FROM MaterialAxialDOC WHERE AxialPercentBuried = 110 AND FeedRatePercent = 70 AND ToolNameID = 8 AND MaterialDutyID = 2"))
        ' No other row took the new value.
        Assert.Equal(5L, Value("SELECT COUNT(*) FROM MaterialAxialDOC WHERE AxialPercentBuried = 110"))

        ' The zeros widen the delete across materials, tools and duties of operation 9.
        MaterialFeedSpeedService.DeleteAxialDOC(id, 0, 0, 0, 9)
        Assert.Equal(0L, Value("SELECT COUNT(*) FROM MaterialAxialDOC WHERE AxialPercentBuried = 110"))
        ' The 100% rows started at 5 materials × 2 tools × 3 duties = 30; 5 moved to 110 and were
        ' deleted, leaving 25.
        Assert.Equal(25L, Value("SELECT COUNT(*) FROM MaterialAxialDOC WHERE AxialPercentBuried = 100"))
    End Sub

    <Fact>
    Public Sub UpdateSpeedFeedGlobally_ScalesSpeedAndFeedInScopeOnly()
        Const Cell As String = "FROM MaterialSpeedFeed WHERE MaterialID = 1 AND ToolNameID = 1 AND MaterialDutyID = "
        ' 1018 Steel, carbide insert, turning: medium duty 600 SFM and 0.012 IPR, light duty 660 SFM
        MaterialFeedSpeedService.UpdateSpeedFeedGlobally(1, 1, 2, 1, 1.1, 0.5)
        Assert.Equal(660.0, CDbl(Value("SELECT Value1 " & Cell & "2")), 6)
        Assert.Equal(0.006, CDbl(Value("SELECT Value2 " & Cell & "2")), 6)
        Assert.Equal(0.1, CDbl(Value("SELECT Value3 " & Cell & "2")), 6)
        ' Light duty is outside the scope and keeps its own 660.
        Assert.Equal(660.0, CDbl(Value("SELECT Value1 " & Cell & "1")), 6)

        ' 0 for every material, tool, duty and operation
        Dim total As Double = Value("SELECT SUM(Value1) FROM MaterialSpeedFeed")
        MaterialFeedSpeedService.UpdateSpeedFeedGlobally(0, 0, 0, 0, 2.0, 1.0)
        ' All zeros scale every row, so the sum doubles.
        Assert.Equal(total * 2, CDbl(Value("SELECT SUM(Value1) FROM MaterialSpeedFeed")), 6)
        ' The 660 from the first call doubles to 1320.
        Assert.Equal(1320.0, CDbl(Value("SELECT Value1 " & Cell & "2")), 6)
    End Sub

    <Fact>
    Public Sub AddDutyClass_CopiesTheDutysDataUnderTheNewName()
        Dim reports As New Reports()
        ' Copies heavy duty (3) under the new name, reporting progress with the given status text.
        Call New MaterialFeedSpeedService().AddDutyClass("Finishing", 3, reports, "Copying")

        Dim dutyList = MaterialService.GetMaterialDutiesList().Tables(0)
        ' The new duty comes fourth in the list, after the three sample duties.
        Assert.Equal("Finishing", dutyList.Rows(3)("DutyName"))
        Dim newID As Long = dutyList.Rows(3)("MaterialDutyID")
        ' A duty has 40 speed/feed rows and 30 axial DOC rows in the sample.
        Assert.Equal(40L, Value("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE MaterialDutyID = " & newID))
        Assert.Equal(Value("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = 3 AND ToolNameID = 7 AND MaterialDutyID = 3"),
                     Value("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = 3 AND ToolNameID = 7 AND MaterialDutyID = " & newID))
        Assert.Equal(30L, Value("SELECT COUNT(*) FROM MaterialAxialDOC WHERE MaterialDutyID = " & newID))
        ' The final report is at 100 and carries the status text unchanged.
        Assert.Equal(100, reports.Items.Last().progress)
        Assert.Equal("Copying", reports.Items.Last().status)
    End Sub

    <Fact>
    Public Sub AddTool_CopiesTheToolsValues_DeleteTool_RemovesIt()
        ' The new tool is added for operation 1, and its rows copy tool 1's values, as the
        ' material 4, duty 3 comparison below shows.
        MaterialFeedSpeedService.AddTool(1, "Ceramic Insert", 0, 0, 1, New Reports(), "Adding")
        Dim turningTools = MaterialFeedSpeedService.GetToolListForOperationID(1).Tables(0).Rows.Cast(Of DataRow)()
        ' The tools come back ordered by name, so the new tool is at index 1.
        Assert.Equal({"Carbide Insert", "Ceramic Insert", "HSS Tool Bit"}, turningTools.Select(Function(r) r("ToolName").ToString()))
        Dim toolID As Long = turningTools(1)("ToolNameID")
        ' 5 materials × 3 duties = 15 rows.
        Assert.Equal(15L, Value("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE OpID = 1 AND ToolNameID = " & toolID))
        Assert.Equal(Value("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = 4 AND ToolNameID = 1 AND MaterialDutyID = 3"),
                     Value("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = 4 AND MaterialDutyID = 3 AND ToolNameID = " & toolID))

        ' for one material only: the tool stays for the others
        MaterialFeedSpeedService.DeleteTool(4, toolID, 0, 1, New Reports(), "Deleting")
        ' Removing it for material 4 drops that material's 3 duty rows, 15 − 3 = 12; the tool
        ' stays listed.
        Assert.Equal(12L, Value("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE ToolNameID = " & toolID))
        Assert.Equal(3, MaterialFeedSpeedService.GetToolListForOperationID(1).Tables(0).Rows.Count)

        MaterialFeedSpeedService.DeleteTool(0, toolID, 0, 1, New Reports(), "Deleting")
        Assert.Equal(0L, Value("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE ToolNameID = " & toolID))
        ' With material 0 every row goes and the tool leaves the operation's list; the global list
        ' returns to the 8 sample tools.
        Assert.Equal(2, MaterialFeedSpeedService.GetToolListForOperationID(1).Tables(0).Rows.Count)
        Assert.Equal(8, MaterialFeedSpeedService.GetAllToolNames().Tables(0).Rows.Count)
    End Sub

    <Fact>
    Public Sub OlderDatabase_StagedThenImported_UnknownNamesFailAndStayStaged()
        Dim older As String = Path.Combine(folder, "older.mdb")
        ' The older layout gets three materials: Brass 360 is new, 1018 Steel already exists, and
        ' Titanium refers to class 9 and an unknown "Diamond Insert" tool.
        Run(older, "CREATE TABLE MATTABLE (MATINDEX INTEGER, Name1 TEXT, Name2 TEXT, Name3 TEXT, Name4 TEXT, Description TEXT, Class INTEGER);
            CREATE TABLE CLASSTABLE (CLASSINDEX INTEGER, CLASSNAME TEXT);
            CREATE TABLE SFTABLE (MATINDEX INTEGER, CLASSINDEX INTEGER, OpIndex INTEGER, ToolName TEXT, RowData INTEGER, ColData INTEGER, SFData REAL);
            INSERT INTO MATTABLE VALUES (10, 'Brass 360', 'C36000', 'B16', '', 'Free cutting brass.', 3), (11, '1018 Steel', '', '', '', '', 1), (12, 'Titanium', '', '', '', '', 9);
            INSERT INTO CLASSTABLE VALUES (1, 'Medium Duty'), (2, 'Heavy Duty');
            INSERT INTO SFTABLE VALUES (10, 1, 1, 'Carbide Insert', 1, 1, 800), (10, 1, 1, 'Carbide Insert', 1, 2, 0.015), (10, 2, 2, 'HSS Drill', 1, 1, 150),
                (11, 1, 1, 'Carbide Insert', 1, 1, 650), (12, 1, 1, 'Diamond Insert', 1, 1, 300);")
        Dim reports As New Reports()

        ' @materialName in the status template is replaced per staged material.
        Call New ImportMaterialsService().LoadMaterialMDBFile(older, reports, "Preparing @materialName")

        Assert.Equal(3, ImportMaterialsService.MaterialToImportCount())
        Assert.Equal("Preparing 1018 Steel", reports.Items(0).status)

        ' One failure is expected, for Titanium's unknown tool name; the others import.
        Dim failures = FeedsSpeedsService.importSFData(reports, True, "@materialName: @opName", duties, tools)

        Assert.Single(failures)
        Assert.Contains("Diamond Insert", failures(0).Message)
        ' The failed material stays staged, so the count goes from 3 to 1.
        Assert.Equal(1, ImportMaterialsService.MaterialToImportCount())
        ' OpIndex 2 shows as "Drilling" in the expanded template.
        Assert.Contains(reports.Items, Function(r) r.status = "Brass 360: Drilling")
        Dim brass As Long = Value("SELECT MaterialID FROM Material WHERE CommonName = 'Brass 360'")
        Assert.Equal("C36000", New MaterialService().GetMaterial(brass).UnifiedNumber)
        Assert.Equal(3L, New MaterialService().GetMaterial(brass).MaterialClassID)
        ' Older class 1 is "Medium Duty", which maps through the duties map to duty 2; ColData 2
        ' lands in Value2 as 0.015.
        Assert.Equal(0.015, Value("SELECT Value2 FROM MaterialSpeedFeed WHERE MaterialID = " & brass & " AND ToolNameID = 1 AND MaterialDutyID = 2 AND OpID = 1"))
        ' Class 2 is "Heavy Duty", duty 3, and "HSS Drill" maps to tool 3.
        Assert.Equal(150.0, Value("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = " & brass & " AND ToolNameID = 3 AND MaterialDutyID = 3 AND OpID = 2"))
        ' an existing material takes the imported data in place of its own
        Assert.Equal(1L, Value("SELECT COUNT(*) FROM Material WHERE CommonName = '1018 Steel'"))
        ' 1018 Steel's sample rows are replaced by its single imported row.
        Assert.Equal(1L, Value("SELECT COUNT(*) FROM MaterialSpeedFeed WHERE MaterialID = 1"))
        Assert.Equal(650.0, Value("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = 1"))
        ' the failed material left nothing behind
        Assert.Equal(0L, Value("SELECT COUNT(*) FROM Material WHERE CommonName = 'Titanium'"))

        ' Clears whatever is still staged, including the failed Titanium entry.
        ImportMaterialsService.DeletePreviousImportData()
        Assert.Equal(0, ImportMaterialsService.MaterialToImportCount())
    End Sub

    <Fact>
    Public Sub Archive_InstallMaterial_AddsItWithItsData()
        Dim archive = MaterialService.GetArchivedMaterialNames().Tables("archive")
        Assert.Equal({"1045 Steel", "316 Stainless"}, archive.Rows.Cast(Of DataRow)().Select(Function(r) r("Name1").ToString()))

        ' The archive entry is only staged; the importSFData call below writes it into the
        ' library.
        ImportMaterialsService.ImportMaterialFromArchive("316 Stainless")
        Assert.Equal(1, ImportMaterialsService.MaterialToImportCount())
        Assert.Empty(FeedsSpeedsService.importSFData(New Reports(), False, "", duties, tools))

        Dim id As Long = Value("SELECT MaterialID FROM Material WHERE CommonName = '316 Stainless'")
        Assert.Equal(2L, New MaterialService().GetMaterial(id).MaterialClassID)
        ' The installed material brings its archived value of 250 for tool 8, duty 2, operation 9.
        Assert.Equal(250.0, Value("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = " & id & " AND ToolNameID = 8 AND MaterialDutyID = 2 AND OpID = 9"))
        Assert.Equal(0, ImportMaterialsService.MaterialToImportCount())
    End Sub

    <Fact>
    Public Sub MissingDatabase_CantOpen()
        SharedStructures.Properties.Settings.Default.DBPath = Path.Combine(folder, "missing.meb")

        ' With True the constructor opens the database and throws CantOpen; with False it
        ' constructs and reports no access, and neither call creates the file.
        Dim ex = Assert.Throws(Of SQLiteException)(Function() New APIUtils("", True))
        Assert.Equal(CInt(SQLiteErrorCode.CantOpen), ex.ErrorCode)
        Assert.False(New APIUtils("", False).HasDatabaseAccess())
        Assert.False(File.Exists(Path.Combine(folder, "missing.meb")))
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData(".\Resources\VelveVelMaterials.meb")>
    <InlineData("@base")>
    Public Sub DBPath_BlankRelativeBackslashedOrFolder_FindsTheDefaultDatabase(dbPath As String)
        ' "@base" becomes the output folder; blank, relative and folder paths all have to resolve
        ' to the default database.
        SharedStructures.Properties.Settings.Default.DBPath = dbPath.Replace("@base", AppDomain.CurrentDomain.BaseDirectory)

        Dim api As New APIUtils("", True)

        Assert.True(api.HasDatabaseAccess())
        ' The default database's five active materials show it was the one opened.
        Assert.Equal(5, MaterialService.GetActiveMaterialList("matList").Tables(0).Rows.Count)
    End Sub

End Class

' Covers the library window's other toolbar actions and its start. These are importing from an
' older database file, resuming or clearing an unfinished import, installing from the archive, the
' preferences form, the about box and help path, and the command line switches. Import and archive
' install both work through ImportMaterialsService, so tests check that its count of materials to
' import is empty afterwards. The switches reach the form's private HandleCommandArgs through
' reflection, as if the program had started with those arguments. Stored settings are read back
' through db.Api or a new APIUtils to see what was saved and what closing the form puts back.
Imports System.Reflection
Imports Material_Library
Imports MaterialLibraryCOM

''' <summary>Import, archive, preferences, about and help, and the command line of the library window.</summary>
Public Class ProgramTests

    ''' <summary>An older feeds and speeds database, as the Access stand-in reads one (an SQLite file).</summary>
    Private Shared Function OlderDatabase() As String
        ' A GUID in "N" format gives each call its own file name in the temp folder, so runs
        ' cannot share or overwrite a file. SQLite creates the file when the connection opens.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "older-" & Guid.NewGuid().ToString("N") & ".mdb")
        Using connection As New SQLiteConnection("Data Source=" & file)
            connection.Open()
            ' run binds its values by position as @p0, @p1 and so on, to match the placeholders in
            ' each statement. An empty array runs the statement without parameters.
            Dim run = Sub(sql As String, values As Object())
                          Using command As New SQLiteCommand(sql, connection)
                              For i As Integer = 0 To values.Length - 1
                                  command.Parameters.AddWithValue("@p" & i, values(i))
                              Next
                              command.ExecuteNonQuery()
                          End Using
                      End Sub
            ' The three tables hold materials, duty classes and speed and feed data. The speed and
            ' feed table is keyed by material, class, operation and tool name, and ColData tells
            ' which value a row carries.
            run("CREATE TABLE MATTABLE (MATINDEX INTEGER, Name1 TEXT, Name2 TEXT, Name3 TEXT, Name4 TEXT, Description TEXT, Class INTEGER)", {})
            run("CREATE TABLE CLASSTABLE (CLASSINDEX INTEGER, CLASSNAME TEXT)", {})
            run("CREATE TABLE SFTABLE (MATINDEX INTEGER, CLASSINDEX INTEGER, OpIndex INTEGER, ToolName TEXT, ColData INTEGER, SFData REAL)", {})
            ' The material belongs to class 1 and carries four names and a description, which the
            ' import has to place into the library.
            run("INSERT INTO MATTABLE VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", {1, "12L14 Steel", "G12144", "A108", "12L14", "Leaded steel.", 1})
            run("INSERT INTO CLASSTABLE VALUES (@p0, @p1)", {1, "Light Duty"})
            ' These two rows match on material, class, operation and tool and differ only in
            ' ColData: 1 carries 800 and 2 carries 0.012.
            run("INSERT INTO SFTABLE VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", {1, 1, 1, "Carbide Insert", 1, 800.0})
            run("INSERT INTO SFTABLE VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", {1, 1, 1, "Carbide Insert", 2, 0.012})
        End Using
        ' The Using block has closed the connection by the time the path is returned, and the
        ' caller deletes the file when it is done.
        Return file
    End Function

    <Fact>
    Public Sub ImportFromAnOlderDatabaseBringsItsMaterialsAndFeedsAndSpeeds()
        UI.Run(Sub()
                   Dim older As String = OlderDatabase()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' The steps follow the prompts in order. They are Yes and OK for the first
                       ' two messages, a cancelled file dialog, the import form (where the path is
                       ' typed in directly instead of browsed for), and then Yes and OK.
                       Using dialogs As New Dialogs(DialogStep.Answer(DialogResult.Yes), DialogStep.Answer(DialogResult.OK), DialogStep.CancelFileDialog(),
                                                    DialogStep.OnForm(Of frmFeedsSpeedsImport)(
                                                    Sub(import)
                                                        import.tbDatabasePath.Text = older
                                                        import.btnImport.PerformClick()
                                                    End Sub),
                                                    DialogStep.Answer(DialogResult.Yes), DialogStep.Answer(DialogResult.OK))
                           form.tsbImport.PerformClick()
                           ' The condition handed to WaitDone is the import button's Enabled
                           ' state, which ties the end of the wait to the import finishing.
                           dialogs.WaitDone(Function() form.tsbImport.Enabled)
                           Assert.Equal("Import Complete.", dialogs.Messages.Last())
                       End Using
                       ' The older material lands in the Carbon and Alloy Steel class under a new
                       ' ID. The row with ColData 1 and 800 appears as Value1 for tool 1, duty 1
                       ' and operation 1 under that ID.
                       Dim id As Long = db.MaterialID("12L14 Steel")
                       Assert.NotNull(Node(form.tvMaterial, "Carbon and Alloy Steel", "12L14 Steel"))
                       Assert.Equal(800.0, CDbl(db.Scalar("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = @p0 AND ToolNameID = 1 AND MaterialDutyID = 1 AND OpID = 1", id)))
                       ' A finished import leaves no materials waiting to be imported.
                       Assert.Equal(0, ImportMaterialsService.MaterialToImportCount())
                   End Using
                   ' ClearAllPools closes pooled SQLite connections that can still hold the older
                   ' file open, so that the file can be deleted.
                   SQLiteConnection.ClearAllPools()
                   IO.File.Delete(older)
               End Sub)
    End Sub

    <Fact>
    Public Sub APreviousImportIsResumedOrCleared()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' Queuing 1045 Steel leaves an unfinished import for the next import click
                       ' to find. Answering Yes to both questions resumes it, and the material
                       ' then appears in the tree.
                       ImportMaterialsService.ImportMaterialFromArchive("1045 Steel")
                       Using dialogs As New Dialogs(DialogStep.Answer(DialogResult.Yes), DialogStep.Answer(DialogResult.Yes), DialogStep.Answer(DialogResult.OK))
                           form.tsbImport.PerformClick()
                           dialogs.WaitDone(Function() form.tsbImport.Enabled)
                       End Using
                       Assert.NotNull(Node(form.tvMaterial, "Carbon and Alloy Steel", "1045 Steel"))

                       ImportMaterialsService.ImportMaterialFromArchive("316 Stainless")
                       ' Here the No reply to the second question drops the pending 316 Stainless,
                       ' so the count falls to 0 and the material is never added. The import that
                       ' follows is abandoned at the file dialog and then at the import form.
                       Using dialogs As New Dialogs(DialogStep.Answer(DialogResult.Yes), DialogStep.Answer(DialogResult.No), DialogStep.Answer(DialogResult.Yes),
                                                    DialogStep.CancelFileDialog(), DialogStep.OnForm(Of frmFeedsSpeedsImport)(Sub(import) import.btnCancel.PerformClick()))
                           form.tsbImport.PerformClick()
                           dialogs.WaitDone()
                       End Using
                       Assert.Equal(0, ImportMaterialsService.MaterialToImportCount())
                       Assert.Equal(0L, db.MaterialID("316 Stainless"))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ArchiveListsMaterialsAndInstallBringsOneIntoTheLibrary()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmLibraryMaterialArchive)(
                                                    Sub(archive)
                                                        ' The archive lists its materials in this order, so
                                                        ' row 1 is 316 Stainless.
                                                        Assert.Equal({"1045 Steel", "316 Stainless"}, archive.dgArchive.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value.ToString()))
                                                        archive.dgArchive.CurrentCell = archive.dgArchive.Rows(1).Cells(0)
                                                        archive.tsbInstall.PerformClick()
                                                    End Sub),
                                                    DialogStep.Answer(DialogResult.Yes),
                                                    DialogStep.OnForm(Of frmLibraryMaterialArchive)(Sub(archive) archive.tsbClose.PerformClick(), again:=True))
                           form.tsbArchive.PerformClick()
                           dialogs.WaitDone()
                           Assert.Equal({"Are you sure you wish to install '316 Stainless'?"}, dialogs.Messages)
                       End Using
                       Dim id As Long = db.MaterialID("316 Stainless")
                       Assert.NotNull(Node(form.tvMaterial, "Stainless Steel", "316 Stainless"))
                       ' The installed material brings its speed and feed rows with it, such as
                       ' 250 for tool 8, duty 2 and operation 9.
                       Assert.Equal(250.0, CDbl(db.Scalar("SELECT Value1 FROM MaterialSpeedFeed WHERE MaterialID = @p0 AND ToolNameID = 8 AND MaterialDutyID = 2 AND OpID = 9", id)))

                       ' Installing from the archive inserts into ImportMaterial, so refusing
                       ' those inserts makes the 1045 Steel install fail with the second message
                       ' checked below.
                       db.Scalar("CREATE TRIGGER refuse BEFORE INSERT ON ImportMaterial BEGIN SELECT RAISE(ABORT, 'refused'); END")
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmLibraryMaterialArchive)(
                                                    Sub(archive)
                                                        archive.dgArchive.CurrentCell = archive.dgArchive.Rows(0).Cells(0)
                                                        archive.tsbInstall.PerformClick()
                                                    End Sub),
                                                    DialogStep.Answer(DialogResult.Yes), DialogStep.Answer(DialogResult.OK),
                                                    DialogStep.OnForm(Of frmLibraryMaterialArchive)(Sub(archive) archive.tsbClose.PerformClick(), again:=True))
                           form.tsbArchive.PerformClick()
                           dialogs.WaitDone()
                           Assert.Equal({"Are you sure you wish to install '1045 Steel'?", "Failed to import 1045 Steel from Archive."}, dialogs.Messages)
                       End Using
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub PreferencesAreSavedAndAnUnopenableDatabaseLeadsToThem()
        UI.Run(Sub()
                   Using db As New TestDatabase()
                       ' application keeps the text the step picked, to compare with the stored
                       ' setting after the form has closed.
                       Dim application As String = ""
                       Using form As New frmLibraryMaterial(), dialogs As New Dialogs(DialogStep.OnForm(Of frmUserPreferences)(
                           Sub(prefs)
                               ' Preferences open with the test database path and offer English
                               ' among the languages.
                               Assert.Equal(db.Path, prefs.tbDatabasePath.Text)
                               Assert.Contains("English", prefs.cboLanguage.Items.Cast(Of String)())
                               prefs.cboNumberSystem.SelectedItem = "Metric"
                               prefs.cboApplication.SelectedIndex = prefs.cboApplication.Items.Count - 1
                               application = prefs.cboApplication.Text
                               prefs.btnSave.PerformClick()
                           End Sub))
                           form.Show()
                           form.tsbSettings.PerformClick()
                           dialogs.WaitDone()
                       End Using
                       ' This APIUtils is used to read back the settings that preferences saved:
                       ' metric mode, the chosen application and the database type.
                       Dim saved As New APIUtils("", False)
                       Assert.True(saved.MetricMode)
                       Assert.Equal(application, saved.ApplicationSetting)
                       Assert.Equal("SQLite", saved.DBType)

                       ' A database path in a folder that does not exist makes the next form fail
                       ' to connect. The form shows the error answered by OK and then opens
                       ' preferences, where the test database path is put back, and the tree loads
                       ' normally.
                       saved.DBPath = IO.Path.Combine(IO.Path.GetTempPath(), "no-such-folder", "none.meb")
                       Using form As New frmLibraryMaterial(), dialogs As New Dialogs(DialogStep.Answer(DialogResult.OK), DialogStep.OnForm(Of frmUserPreferences)(
                           Sub(prefs)
                               prefs.tbDatabasePath.Text = db.Path
                               prefs.btnSave.PerformClick()
                           End Sub))
                           form.Show()
                           dialogs.WaitDone()
                           Assert.Equal({"Failed to connect to Database. Please check your connection and try again."}, dialogs.Messages)
                           Assert.NotNull(Node(form.tvMaterial, "Aluminum", "6061-T6 Aluminum"))
                       End Using

                       ' A stored application the list does not hold, saved without choosing one.
                       saved.ApplicationSetting = "Other"
                       Using form As New frmLibraryMaterial(), dialogs As New Dialogs(DialogStep.OnForm(Of frmUserPreferences)(
                           Sub(prefs)
                               prefs.cboNumberSystem.SelectedItem = "Imperial"
                               prefs.btnSave.PerformClick()
                           End Sub))
                           form.Show()
                           form.tsbSettings.PerformClick()
                           dialogs.WaitDone()
                       End Using
                       ' Saving still works with an application value outside the list, and it
                       ' stores Imperial.
                       Assert.False(saved.MetricMode)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndHelpLooksInTheLanguageFolder()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial()
                       form.Show()
                       ' The version is read from the assembly that holds frmAbout, which is the
                       ' text the label is expected to show.
                       Dim version As String = GetType(frmAbout).Assembly.GetName().Version.ToString()
                       Using dialogs As New Dialogs(DialogStep.OnForm(Of frmAbout)(
                           Sub(about)
                               Assert.Equal(version, about.labelVersion.Text)
                               ' The link area's end must fall between 1 and the text length, so
                               ' the area covers at least one character and stays within the text.
                               Assert.InRange(about.linkWebsite.LinkArea.Start + about.linkWebsite.LinkArea.Length, 1, about.linkWebsite.Text.Length)
                               about.Close()
                           End Sub))
                           form.tsbAbout.PerformClick()
                           form.tsbHelp.PerformClick()
                           dialogs.WaitDone()
                       End Using
                       ' With English as the language, the help file is looked up under
                       ' Localization\en in the running program's folder.
                       Assert.Equal(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Localization", "en", "help.chm"), New HelpTranslator(db.Api).GetHelpFilePath())
                   End Using
               End Sub)
    End Sub

    Private Shared Sub StartWith(form As frmLibraryMaterial, ParamArray args As String())
        ' Invoke takes an array of the method's arguments, so args is wrapped once more to pass
        ' the whole string array as the single parameter. The first element is the program name,
        ' which every caller here supplies.
        GetType(frmLibraryMaterial).GetMethod("HandleCommandArgs", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {args})
    End Sub

    <Fact>
    Public Sub SwitchesHoldForTheSessionAndWindowPlaceIsKept()
        UI.Run(Sub()
                   Using db As New TestDatabase()
                       Using form As New frmLibraryMaterial(), dialogs As New Dialogs(DialogStep.OnForm(Of frmFeedsSpeeds)(
                           Sub(fs)
                               ' The switch 2|7|3|9 opens the feeds screen on material 2, tool 7,
                               ' duty 3 and operation 9. The combo boxes here are listed as
                               ' material, duty, operation and tool, so the expected values appear
                               ' in a different order from the switch.
                               Assert.Equal(New Object() {2, 3, 9, 7}, {fs.cboMaterial.SelectedValue, fs.cboDuty.SelectedValue, fs.cboOperation.SelectedValue, fs.cboTool.SelectedValue})
                               fs.btnClose.PerformClick()
                           End Sub))
                           form.Show()
                           ' /metric and /mes change metric mode and the application only for the
                           ' session. Both hold while the form is open and return to False and
                           ' Default after it closes.
                           StartWith(form, "MaterialLibrary.exe", "/metric", "/mes", "2|7|3|9")
                           dialogs.WaitDone()
                           Assert.True(db.Api.MetricMode)
                           Assert.NotEqual("Default", db.Api.ApplicationSetting)
                           ' The position set here is kept when the form closes and is used by the
                           ' next form that opens.
                           form.Location = New Drawing.Point(40, 50)
                           form.tsbClose.PerformClick()
                       End Using
                       Assert.False(db.Api.MetricMode)
                       Assert.Equal("Default", db.Api.ApplicationSetting)

                       Using form As New frmLibraryMaterial()
                           form.Show()
                           Assert.Equal(New Drawing.Point(40, 50), form.Location)
                       End Using
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TheApplicationSwitchSetsAnApplicationThePreferencesSave()
        UI.Run(Sub()
                   Using db As New TestDatabase(), form As New frmLibraryMaterial(),
                         dialogs As New Dialogs(DialogStep.OnForm(Of frmUserPreferences)(Sub(prefs) prefs.btnSave.PerformClick()))
                       form.Show()
                       ' /mes sets the application, and saving preferences without changes stores
                       ' it as Micro Estimating. The library window stays open after preferences
                       ' close.
                       StartWith(form, "MaterialLibrary.exe", "/mes")
                       form.tsbSettings.PerformClick()
                       dialogs.WaitDone()
                       Assert.Equal("Micro Estimating", db.Api.ApplicationSetting)
                       Assert.True(form.Visible)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseRestoresOnlyWhatASwitchChanged()
        UI.Run(Sub()
                   Using db As New TestDatabase()
                       ' Metric is stored before the form starts, so /US is a real change that
                       ' closing the form has to undo.
                       db.Api.MetricMode = True
                       Using form As New frmLibraryMaterial()
                           form.Show()
                           StartWith(form, "MaterialLibrary.exe", "/US")
                           Assert.False(db.Api.MetricMode)
                           form.tsbClose.PerformClick()
                       End Using
                       ' Closing puts back the metric setting the switch changed and leaves the
                       ' application, which no switch touched, at Default.
                       Assert.True(db.Api.MetricMode)
                       Assert.Equal("Default", db.Api.ApplicationSetting)

                       ' Closed by the window's close box.
                       Using form As New frmLibraryMaterial()
                           form.Show()
                           StartWith(form, "MaterialLibrary.exe", "/mes")
                           ' Close undoes the change made by /mes, just as the toolbar close
                           ' button does.
                           form.Close()
                       End Using
                       Assert.Equal("Default", db.Api.ApplicationSetting)
                   End Using
               End Sub)
    End Sub

End Class

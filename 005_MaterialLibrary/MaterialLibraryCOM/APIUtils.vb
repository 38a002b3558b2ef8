Imports SharedStructures

''' <summary>
''' The library's settings (database, units, language, target application) and, when asked, the
''' opening of its database. Database, units and language are those SharedStructures keeps; the
''' application setting is the library's own.
''' </summary>
Public Class APIUtils
    ''' <summary>The default database, relative to the program.</summary>
    Friend Const DefaultDBPath As String = "Resources\VelveVelMaterials.meb"

    Private developerName As String = ""
    Private developerID As String = ""

    ''' <summary>
    ''' With openDatabase True the database is opened once, so a file that cannot be opened raises
    ''' the SQLiteException (CantOpen) here; with False only the settings are read.
    ''' </summary>
    Public Sub New(product As String, openDatabase As Boolean)
        If openDatabase Then
            Using connection As SQLiteConnection = DBUtils.Open(Me)
            End Using
        End If
    End Sub

    ''' <summary>The folder of the language files.</summary>
    Public ReadOnly Property baseLangPath As String
        Get
            Return Path.Combine(ProgramDirectory(), "Localization")
        End Get
    End Property

    ''' <summary>This program's subfolder under each language folder.</summary>
    Public ReadOnly Property baseLangPathApp As String
        Get
            Return "MaterialLibrary"
        End Get
    End Property

    ''' <summary>Mono can save a setting it only read as blank: a blank one is the default.</summary>
    Public Property Language As String
        Get
            Dim value As String = userSettings.GetLanguage()
            Return If(String.IsNullOrEmpty(value), "English", value)
        End Get
        Set(value As String)
            userSettings.SetLanguage(value)
        End Set
    End Property

    Public Property MetricMode As Boolean
        Get
            Return userSettings.GetMetricMode()
        End Get
        Set(value As Boolean)
            userSettings.SetMetricMode(value)
        End Set
    End Property

    Public Property ApplicationSetting As String
        Get
            Dim value As String = My.Settings.ApplicationSetting
            Return If(String.IsNullOrEmpty(value), "Default", value)
        End Get
        Set(value As String)
            My.Settings.ApplicationSetting = value
            My.Settings.Save()
        End Set
    End Property

    Public Property DBPath As String
        Get
            Return SharedStructures.Properties.Settings.Default.DBPath
        End Get
        Set(value As String)
            SharedStructures.Properties.Settings.Default.DBPath = value
            SharedStructures.Properties.Settings.Default.Save()
        End Set
    End Property

    Public Property DBType As String
        Get
            Return SharedStructures.Properties.Settings.Default.DBType
        End Get
        Set(value As String)
            SharedStructures.Properties.Settings.Default.DBType = value
            SharedStructures.Properties.Settings.Default.Save()
        End Set
    End Property

    Public Sub SetDeveloperID(name As String, id As String)
        developerName = name
        developerID = id
    End Sub

    ''' <summary>True when the database opens and holds the material table.</summary>
    Public Function HasDatabaseAccess() As Boolean
        Try
            Using connection As SQLiteConnection = DBUtils.Open(Me)
                DBUtils.Scalar(connection, "SELECT COUNT(*) FROM Material")
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function ProgramDirectory() As String
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function

    ''' <summary>
    ''' The database file DBPath names: a blank path is the default database, backslashes are read
    ''' as folder separators, a relative path is taken from the program's folder and a folder holds
    ''' the default database's relative path.
    ''' </summary>
    Friend Function DatabaseFile() As String
        Dim file As String = DBPath
        If String.IsNullOrWhiteSpace(file) Then file = DefaultDBPath
        file = file.Replace("\"c, Path.DirectorySeparatorChar)
        If Not Path.IsPathRooted(file) Then file = Path.Combine(ProgramDirectory(), file)
        If Directory.Exists(file) Then file = Path.Combine(file, DefaultDBPath.Replace("\"c, Path.DirectorySeparatorChar))
        Return Path.GetFullPath(file)
    End Function
End Class

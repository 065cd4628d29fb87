Imports System.IO
Imports MySql.Data.MySqlClient

''' <summary>Lays the test database anew from db/schema.sql and the sample data before a test that needs it.</summary>
Public Module TestDb

    ''' <summary>The database the tests use: DRANENIX_TEST_DB when set (one per worker), else the program's own.</summary>
    Public ReadOnly Property Name As String = If(Environment.GetEnvironmentVariable("DRANENIX_TEST_DB"), "dranenix")

    Public ReadOnly Property RepoDir As String
        Get
            Dim dir = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(dir, "db", "schema.sql"))
                dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return dir
        End Get
    End Property

    ''' <summary>Points the program's connection string at the test database (or another), creating it when missing.</summary>
    Public Sub UseTestDatabase(Optional ByVal database As String = Nothing)
        Dim cs As New MySqlConnectionStringBuilder(DRANENIX.My.Settings.DRANENIXConnectionString) With {.Database = ""}
        Using cn As New MySqlConnection(cs.ConnectionString)
            cn.Open()
            Call New MySqlCommand("CREATE DATABASE IF NOT EXISTS `" & If(database, Name) & "`", cn).ExecuteNonQuery()
        End Using
        cs.Database = If(database, Name)
        DRANENIX.My.Settings("DRANENIXConnectionString") = cs.ConnectionString
    End Sub

    Public Sub RunScript(ByVal file As String)
        Using cn As New MySqlConnection(DRANENIX.My.Settings.DRANENIXConnectionString)
            cn.Open()
            Call New MySqlScript(cn, IO.File.ReadAllText(Path.Combine(RepoDir, file))).Execute()
        End Using
    End Sub

    ''' <summary>Schema plus sample data in the test database.</summary>
    Public Sub Reset()
        UseTestDatabase()
        RunScript("db/schema.sql")
        RunScript("tests/data/sample.sql")
    End Sub

End Module

Imports System.IO
Imports MySql.Data.MySqlClient

''' <summary>Lays the database anew from db/schema.sql and the sample data before a test that needs it.</summary>
Public Module TestDb

    Public ReadOnly Property RepoDir As String
        Get
            Dim dir = AppDomain.CurrentDomain.BaseDirectory
            Do Until File.Exists(Path.Combine(dir, "db", "schema.sql"))
                dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
            Loop
            Return dir
        End Get
    End Property

    Public Sub RunScript(ByVal file As String, Optional ByVal database As String = "dranenix")
        Dim cs As New MySqlConnectionStringBuilder(DRANENIX.My.Settings.DRANENIXConnectionString) With {.Database = database}
        Using cn As New MySqlConnection(cs.ConnectionString)
            cn.Open()
            Call New MySqlScript(cn, IO.File.ReadAllText(Path.Combine(RepoDir, file))).Execute()
        End Using
    End Sub

    ''' <summary>Schema plus sample data in dranenix.</summary>
    Public Sub Reset()
        RunScript("db/schema.sql")
        RunScript("tests/data/sample.sql")
    End Sub

End Module

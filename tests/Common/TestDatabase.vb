''' <summary>
''' Test helper shared by the test projects (linked as ../Common/TestDatabase.vb): makes a fresh SQLite
''' database file in the temp folder from the schema the program ships (PeldaLix/src/PeldaLix.sql)
''' and returns the program's connection string for it.
''' </summary>
Public Module TestDatabase
    ''' <summary>
    ''' Returns "Data Source=&lt;file&gt;;Version=3;"; DbFile receives the database file's path.
    ''' </summary>
    Public Function Create(Optional ByRef DbFile As String = Nothing) As String
        DbFile = IO.Path.Combine(IO.Path.GetTempPath(), "PeldaLix_" & Guid.NewGuid().ToString("N") & ".db")
        Dim ConnectionString As String = "Data Source=" & DbFile & ";Version=3;"
        Using Conn As Common.DbConnection = Common.DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()
            Conn.ConnectionString = ConnectionString
            Conn.Open()
            Using Cmd As Common.DbCommand = Conn.CreateCommand()
                Cmd.CommandText = IO.File.ReadAllText(SchemaFile())
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        Return ConnectionString
    End Function

    ''' <summary>
    ''' The schema file, found from the test assembly's own folder (not its shadow copy) upwards.
    ''' </summary>
    Public Function SchemaFile() As String
        Dim Dir As String = IO.Path.GetDirectoryName(New Uri(GetType(TestDatabase).Assembly.CodeBase).LocalPath)
        Do While Dir IsNot Nothing
            Dim F As String = IO.Path.Combine(Dir, "PeldaLix", "src", "PeldaLix.sql")
            If IO.File.Exists(F) Then Return F
            Dir = IO.Path.GetDirectoryName(Dir)
        Loop
        Throw New IO.FileNotFoundException("PeldaLix.sql not found above " & GetType(TestDatabase).Assembly.CodeBase)
    End Function
End Module

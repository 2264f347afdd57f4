' Shared by the tests: each test class that changes data starts from a fresh working directory,
' laid out as the program's own (config files, db/schema.sql, dj.pnt, c:/temp), whose database
' LS_CS creates at its first connection. Tests run one at a time: the program keeps its state in
' module fields.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestEnv
    Public ReadOnly BinDir As String = Path.GetDirectoryName(New Uri(GetType(TestEnv).Assembly.CodeBase).LocalPath)

    ' A new working directory with the program's files; it becomes the current directory.
    Public Function Fresh() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "easyjxc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(d, "db"))
        Directory.CreateDirectory(Path.Combine(d, "c:", "temp"))
        For Each f As String In {"valdalorrun.xml", "valdalorcfgs.xml", "dj.pnt", Path.Combine("db", "schema.sql")}
            If File.Exists(Path.Combine(BinDir, f)) Then File.Copy(Path.Combine(BinDir, f), Path.Combine(d, f))
        Next
        Directory.SetCurrentDirectory(d)
        Return d
    End Function
End Module

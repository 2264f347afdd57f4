' Shared by the tests: each test class that changes data starts from a fresh working directory,
' laid out as the program's own (config files, db/schema.sql, dj.pnt, c:/temp), whose database
' LS_CS creates at its first connection. Tests run one at a time: the program keeps its state in
' module fields.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestEnv
    Public ReadOnly BinDir As String = Path.GetDirectoryName(New Uri(GetType(TestEnv).Assembly.CodeBase).LocalPath)

    ' A new working directory (or d) with the program's files; it becomes the current directory.
    Public Function Fresh(Optional ByVal d As String = Nothing) As String
        If d Is Nothing Then d = Path.Combine(Path.GetTempPath(), "easyjxc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(d, "db"))
        Directory.CreateDirectory(Path.Combine(d, "c:", "temp"))
        For Each f As String In {"valdalorrun.xml", "valdalorcfgs.xml", "dj.pnt", Path.Combine("db", "schema.sql")}
            If File.Exists(Path.Combine(BinDir, f)) Then File.Copy(Path.Combine(BinDir, f), Path.Combine(d, f))
        Next
        Directory.SetCurrentDirectory(d)
        Return d
    End Function

    ' Closes every window the tests opened.
    Public Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Dispose()
        Next
    End Sub

    ' Runs act, answering each message box it shows; the texts of the boxes, in order.
    Public Function Boxes(ByVal act As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String), t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToArray()
                                   seen.Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                   f.DialogResult = answer
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return seen
    End Function

    ' Opens the screen of a menu item of the main window (answering its message boxes).
    Public Function Open(Of T As Form)(ByVal main As EasyJXC.EasyJXC, ByVal item As ToolStripMenuItem) As T
        Boxes(AddressOf item.PerformClick)
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

    ' A fresh start signed in through login as a person does: the main window, Nothing when refused.
    Public Function SignIn(Optional ByVal un As String = "admin", Optional ByVal pwd As String = "admin123", Optional ByVal seen As List(Of String) = Nothing) As EasyJXC.EasyJXC
        CloseAll()
        Dim f As New login
        Dim texts As List(Of String) = Boxes(Sub()
                                                 f.Show()
                                                 f.TextBox1.Text = un
                                                 f.TextBox2.Text = pwd
                                                 f.Button1.PerformClick()
                                             End Sub)
        If seen IsNot Nothing Then seen.AddRange(texts)
        Return Application.OpenForms.OfType(Of EasyJXC.EasyJXC)().FirstOrDefault()
    End Function
End Module

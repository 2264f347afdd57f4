' Starts the web stand-in (web.exe of stubs/web, beside the tests) once for the tests that need
' it, on the port that http_proxy names (http://127.0.0.1:18080 when unset), with a site folder
' and a SQLite file of its own under the temp folder, where a program folder keeps its database.
Friend Module WebStub
    Friend ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Friend ReadOnly Site As String = IO.Path.Combine(Dir, "site")
    Friend ReadOnly Db As String = IO.Path.Combine(Dir, "db", "easyjxc.db")
    Private srv As Process

    Friend Sub Start()
        SyncLock Dir
            If srv IsNot Nothing Then Exit Sub
            If Environment.GetEnvironmentVariable("http_proxy") = "" Then Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:18080")
            Dim port As Integer = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port
            Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "web.exe")
            IO.Directory.CreateDirectory(Site)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(Db))
            srv = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}"" ""{3}""", exe, port, Site, Db)) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Dir})
            srv.BeginOutputReadLine()
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() srv.Kill()
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not srv.HasExited Then srv.Kill()
            For i As Integer = 1 To 100
                Try
                    Using c As New Net.Sockets.TcpClient("127.0.0.1", port)
                    End Using
                    Exit Sub
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
        End SyncLock
    End Sub
End Module

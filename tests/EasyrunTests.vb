' easyrun: upsys against the update site of the web stand-in, the version check of a real start,
' and the valdalorrun.xml that ships with EasyJXC.
Public Class EasyrunTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so each test gets its own form; its
    ''' Encrypt and Xml2Array back the helpers, and the upsys test closes it.
    ''' </summary>
    Private ReadOnly form As New easyrun.easy

    ' valdalorrun.xml as both programs read it: name, update host, program, versions, soft id.
    Private Sub WriteRun(ByVal file As String, ByVal prog As String, ByVal ver As String)
        ' A one-row table named "run" with six text columns; WriteXml stores the table name as the
        ' row element, so the file has the shape the program reads back.
        Dim t As New DataTable("run")
        For Each c As String In {"mc", "host", "exe", "ver", "ver2", "softid"}
            t.Columns.Add(c)
        Next
        ' Values go in column order and each one is passed through form.Encrypt with the same key.
        ' Only the program (exe) and ver2 vary between calls; mc, host, ver and softid stay fixed.
        t.Rows.Add(Array.ConvertAll({"EasyJXC", "www.seldalia.com", prog, "1", ver, "1"}, Function(s) form.Encrypt(s, "&%!@?,:*")))
        t.WriteXml(file)
    End Sub

    ''' <summary>
    ''' Builds a remote folder: its own run file, one file per name holding "new " plus the name,
    ''' and easynewfile.xml listing those names. The program in the run file is the folder's last
    ''' part, so ".../valdalor/upsys" names "upsys".
    ''' </summary>
    Private Sub WriteSite(ByVal remote As String, ByVal ver As String, ByVal ParamArray names() As String)
        IO.Directory.CreateDirectory(remote)
        WriteRun(IO.Path.Combine(remote, "valdalorrun.xml"), IO.Path.GetFileName(remote), ver)
        Dim t As New DataTable("file")
        For Each c As String In {"name", "time", "run"}
            t.Columns.Add(c)
        Next
        For Each n As String In names
            ' Every listed file gets the same fixed time and run "false".
            t.Rows.Add(n, "2030-01-01 00:00", "false")
            ' A name such as "../outside.txt" is written one level above remote, so the file
            ' exists on the site even though it lies outside the folder.
            IO.File.WriteAllText(IO.Path.Combine(remote, n), "new " & n)
        Next
        t.WriteXml(IO.Path.Combine(remote, "easynewfile.xml"))
    End Sub

    ''' <summary>
    ''' Combines WebStub.Dir with the parts and creates the folder if it is missing, so
    ''' Folder("upsys", "app") returns &lt;WebStub.Dir&gt;/upsys/app ready for use.
    ''' </summary>
    Private Function Folder(ByVal ParamArray parts() As String) As String
        Dim d As String = IO.Path.Combine({WebStub.Dir}.Concat(parts).ToArray())
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    <Xunit.Fact>
    Public Sub UpsysFetchesTheChangedFilesInsideItsFolderOnly()
        WebStub.Start()
        Dim app As String = Folder("upsys", "app")
        Dim remote As String = IO.Path.Combine(WebStub.Site, "valdalor", "upsys")
        ' The site offers version 2 against the local 1. It lists two plain files and one name
        ' that climbs out of the folder.
        WriteSite(remote, "2", "a.txt", "b.txt", "../outside.txt")
        WriteRun(IO.Path.Combine(app, "valdalorrun.xml"), "upsys", "1")
        ' The site's run file is also placed locally as valdalorrun2.xml; the last assertion
        ' expects upsys to leave no such file.
        IO.File.Copy(IO.Path.Combine(remote, "valdalorrun.xml"), IO.Path.Combine(app, "valdalorrun2.xml"))
        IO.File.WriteAllText(IO.Path.Combine(app, "a.txt"), "old")
        ' upsys works on paths relative to the current directory, so the test switches to app and
        ' restores the old directory in Finally, even when upsys throws.
        Dim cwd As String = IO.Directory.GetCurrentDirectory()
        IO.Directory.SetCurrentDirectory(app)
        Try
            ' upsys as easy_Load calls it: that handler has already run, so Show must not run it again.
            GetType(easyrun.easy).GetEvent("Load").RemoveEventHandler(form, [Delegate].CreateDelegate(GetType(EventHandler), form, "easy_Load"))
            ' The private field soft gets "upsys", the same name the run files and the remote
            ' folder use.
            GetType(easyrun.easy).GetField("soft", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, "upsys")
            form.upsys()
        Finally
            IO.Directory.SetCurrentDirectory(cwd)
            form.Close()
        End Try
        Xunit.Assert.Equal("new a.txt", IO.File.ReadAllText(IO.Path.Combine(app, "a.txt")))
        Xunit.Assert.Equal("new b.txt", IO.File.ReadAllText(IO.Path.Combine(app, "b.txt")))
        ' The climbing entry must not have produced a file in app's parent folder.
        Xunit.Assert.False(IO.File.Exists(IO.Path.Combine(app, "..", "outside.txt")))
        ' After the update, the local run file holds the same text as the site's.
        Xunit.Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(remote, "valdalorrun.xml")), IO.File.ReadAllText(IO.Path.Combine(app, "valdalorrun.xml")))
        Xunit.Assert.False(IO.File.Exists(IO.Path.Combine(app, "valdalorrun2.xml")) Or IO.File.Exists(IO.Path.Combine(app, "easynewfile.xml")))
    End Sub

    ' Needs www.baidu.com mapped to 127.0.0.1: easy_Load pings it before it asks the update site.
    <Xunit.Fact>
    Public Sub StartsTheProgramAndUpdatesOnlyWhenTheSiteHasAnotherVersion()
        WebStub.Start()
        Dim app As String = Folder("run", "app")
        Dim remote As String = IO.Path.Combine(WebStub.Site, "valdalor", "prog")
        Dim started As String = IO.Path.Combine(app, "started.txt")
        ' A shell script named prog writes started.txt into its working directory, so a launch
        ' shows up as that file.
        IO.File.WriteAllText(IO.Path.Combine(app, "prog"), "#!/bin/sh" & vbLf & "echo started > started.txt" & vbLf)
        ' WaitForExit makes sure the script is executable before the first run.
        Process.Start("chmod", "+x """ & IO.Path.Combine(app, "prog") & """").WaitForExit()
        WriteRun(IO.Path.Combine(app, "valdalorrun.xml"), "prog", "1")
        ' The local version stays 1 throughout. Site 1 has the same version, site 2 a newer one,
        ' and site 3 another one without a file list.
        For Each ver As String In {"1", "2", "3"}
            WriteSite(remote, ver, "b.txt")
            If ver = "3" Then IO.File.Delete(IO.Path.Combine(remote, "easynewfile.xml"))   ' a site without its file list
            ' Clearing the marker first means the wait below only sees this pass's launch.
            IO.File.Delete(started)
            ' The easyrun assembly runs under mono with app as its working directory, so it reads
            ' app's run file.
            Dim p As Process = Process.Start(New ProcessStartInfo("mono", """" & GetType(easyrun.easy).Assembly.Location & """") With {.UseShellExecute = False, .WorkingDirectory = app})
            Xunit.Assert.True(p.WaitForExit(60000))
            ' The script may start after easyrun has exited, so the marker is polled 100 times at
            ' 100 ms, about ten seconds.
            For i As Integer = 1 To 100
                If IO.File.Exists(started) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Xunit.Assert.True(IO.File.Exists(started))
            ' b.txt is absent after pass 1 and written in pass 2. Nothing removes it afterwards,
            ' so pass 3 mainly checks that the program still starts without a file list.
            Xunit.Assert.True(IO.File.Exists(IO.Path.Combine(app, "b.txt")) = (ver <> "1"), "version " & ver & ": update only for another version (is www.baidu.com mapped to 127.0.0.1?)")
            If ver = "2" Then Xunit.Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(remote, "valdalorrun.xml")), IO.File.ReadAllText(IO.Path.Combine(app, "valdalorrun.xml")))
        Next
    End Sub

    <Xunit.Fact>
    Public Sub ReadsTheValdalorrunThatShipsWithEasyJXC()
        ' Walks up from the test's base directory, one parent per step, until a folder holding
        ' 001_EasyJXC is found.
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(root, "001_EasyJXC"))
            root = IO.Path.GetDirectoryName(root.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Dim a(,) As String = form.Xml2Array(IO.Path.Combine(root, "001_EasyJXC", "src", "valdalorrun.xml"), True)
        ' a(0, 2) is the first row's third column, exe in the column order WriteRun uses; LCase
        ' ignores the case of the shipped name.
        Xunit.Assert.Equal("easyjxc.exe", LCase(a(0, 2)))
    End Sub
End Class

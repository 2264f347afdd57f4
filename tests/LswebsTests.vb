' easycfgsws: each purpose of lswebs against the web stand-in, at the URL of the library's setting.
Public Class LswebsTests
    ''' <summary>
    ''' Passed as the third argument of every ws call.
    ''' </summary>
    Const psd As String = "lswebs"
    Private ws As easycfgs.ws.lswebs

    Public Sub New()
        WebStub.Start()
        ' The client is built after the server starts, one per test instance.
        ws = New easycfgs.ws.lswebs
    End Sub

    <Xunit.Fact>
    Public Sub WritesAndReadsRows()
        ' "if not exists" lets tests share whatever database file the service already holds.
        ws.SQL_Update("create table if not exists t_rows(id integer primary key autoincrement, name text, data blob)", "0", psd)
        Xunit.Assert.True(ws.SQL_Update("insert into t_rows(name) values('a')", "0", psd))
        ' With autoincrement, max(id) is the row just inserted.
        Dim id As String = ws.SQL_Select_One_Value("select max(id) from t_rows", "0", psd)
        Dim ds As DataSet = ws.DataSet_Get("select id, name from t_rows where id=" & id, "0", psd)
        ds.Tables(0).Rows(0)("name") = "b"
        ' A Nothing id leaves the key to autoincrement. DataSet_Update then reports "2": one
        ' changed row and one added row.
        ds.Tables(0).Rows.Add(Nothing, "c")
        Xunit.Assert.Equal("2", ws.DataSet_Update(ds, "select id, name from t_rows", "0", psd))
        ' Stores the bytes into the data column of the row with this id.
        Xunit.Assert.True(ws.SQL_Update_Byte("t_rows", id, "data", {1, 2, 3}, "0", psd))
        Xunit.Assert.Equal("b", ws.SQL_Select_One_Value("select name from t_rows where id=" & id, "0", psd))
        Xunit.Assert.Equal("c", ws.DataSet_Get("select name from t_rows where id>" & id, "0", psd).Tables(0).Rows(0)(0))
        Xunit.Assert.Equal(New Byte() {1, 2, 3}, ws.SQL_Select_Byte("select data from t_rows where id=" & id, "0", psd))
        ' A failing statement comes back as False instead of throwing.
        Xunit.Assert.False(ws.SQL_Update("update no_such_table set x=1", "0", psd))
        ' The service made the database file first: the program's connection to it still finds its tables.
        TestEnv.Fresh(WebStub.Dir)
        ' The admin user comes from the program's own setup, while t_rows was made through the
        ' service: both sides use one database file.
        Xunit.Assert.Equal("admin", lstool.SQL_Select_One_Values("select un from users where un='admin'", "0"))
        Xunit.Assert.Equal("b", lstool.SQL_Select_One_Values("select name from t_rows where id=" & id, "0"))
    End Sub

    <Xunit.Fact>
    Public Sub MovesAFileBetweenTheDatabaseAndTheServiceFolder()
        ws.SQL_Update("create table if not exists t_files(id integer primary key autoincrement, name text, data blob)", "0", psd)
        ws.SQL_Update("insert into t_files(name, data) values('f.bin', x'0a0b')", "0", psd)
        ' FilePassStr is the service folder where File_DB2File writes each row's data under its
        ' name.
        Dim f As String = IO.Path.Combine(ws.FilePassStr(), "f.bin")
        Xunit.Assert.Equal("1", ws.File_DB2File("select name, data from t_files where name='f.bin'", "0", psd))
        Xunit.Assert.Equal(New Byte() {10, 11}, IO.File.ReadAllBytes(f))
        ws.SQL_Update("update t_files set data=null", "0", psd)
        ' With data cleared, File_File2DB reads the file back into the row; the query supplies
        ' name, data and id.
        Xunit.Assert.Equal("1", ws.File_File2DB("select name, data, id from t_files where name='f.bin'", "0", psd))
        Xunit.Assert.Equal(New Byte() {10, 11}, ws.SQL_Select_Byte("select data from t_files where name='f.bin'", "0", psd))
        ws.File_Del()
        Xunit.Assert.False(IO.File.Exists(f))
    End Sub

    <Xunit.Fact>
    Public Sub AsyncCallsHandTheResultToTheirCompletedEvents()
        Dim got As New Concurrent.ConcurrentDictionary(Of String, Object)
        ' One count per async call; each Completed handler signals once.
        Dim done As New Threading.CountdownEvent(3)
        AddHandler ws.ConPsdStrCompleted, Sub(s, e)
                                              got("con") = e.Result
                                              done.Signal()
                                          End Sub
        AddHandler ws.MACStrCompleted, Sub(s, e)
                                           got("mac") = e.Result
                                           done.Signal()
                                       End Sub
        AddHandler ws.DataSet_GetCompleted, Sub(s, e)
                                                got("ds") = e.Result
                                                done.Signal()
                                            End Sub
        ' The last argument of each Async call is its own user state, so the three calls stay
        ' apart.
        ws.ConPsdStrAsync("0", 1)
        ws.MACStrAsync(2)
        ws.DataSet_GetAsync("select 7 as n", "0", psd, 3)
        ' Waits up to 20 seconds for all three handlers to run.
        Xunit.Assert.True(done.Wait(20000))
        Xunit.Assert.Contains(IO.Path.GetFileName(WebStub.Db), CStr(got("con")))
        Xunit.Assert.NotNull(got("mac"))
        ' SQLite returns integers as 64-bit values, hence 7L.
        Xunit.Assert.Equal(7L, CType(got("ds"), DataSet).Tables(0).Rows(0)(0))
    End Sub

End Class

' Example of the easycfgsws library: each lswebs call against the service at the library's URL
' (start the stand-in stubs/web and set http_proxy=http://127.0.0.1:PORT).  mono example.exe [psd] [ConNo]
Module example
    ''' <summary>
    ''' Both arguments are optional: psd defaults to "lswebs" and the connection number to "0", and
    ''' every call passes them.
    ''' </summary>
    Sub Main(ByVal args() As String)
        Dim psd As String = If(args.Length > 0, args(0), "lswebs")
        Dim no As String = If(args.Length > 1, args(1), "0")
        Dim ws As New lswebs
        Console.WriteLine("ConPsdStr: " & ws.ConPsdStr(no))
        Console.WriteLine("MACStr: " & ws.MACStr())
        Console.WriteLine("FilePassStr: " & ws.FilePassStr())
        ' "if not exists" lets the example run again on the same database; this result isn't
        ' printed.
        ws.SQL_Update("create table if not exists example(id integer primary key autoincrement, name text, data blob)", no, psd)
        Console.WriteLine("SQL_Update: " & ws.SQL_Update("insert into example(name) values('example.txt')", no, psd))
        ' max(id) is taken as the row just inserted, and the calls below all work on that id.
        Dim id As String = ws.SQL_Select_One_Value("select max(id) from example", no, psd)
        Dim ds As DataSet = ws.DataSet_Get("select id, name from example where id=" & id, no, psd)
        ' This changes the name only in memory; DataSet_Update with the matching select sends it
        ' back.
        ds.Tables(0).Rows(0)("name") = "example" & id & ".txt"
        Console.WriteLine("DataSet_Update: " & ws.DataSet_Update(ds, "select id, name from example", no, psd))
        Console.WriteLine("SQL_Update_Byte: " & ws.SQL_Update_Byte("example", id, "data", Encoding.UTF8.GetBytes("row " & id), no, psd))
        Console.WriteLine("SQL_Select_Byte: " & Encoding.UTF8.GetString(ws.SQL_Select_Byte("select data from example where id=" & id, no, psd)))
        Console.WriteLine("File_DB2File: " & ws.File_DB2File("select name, data from example where id=" & id, no, psd))
        ' Clears the blob between the two file calls; the listing after File_Del shows each row's
        ' data as text, or an empty string when it is null.
        ws.SQL_Update("update example set data=null where id=" & id, no, psd)
        Console.WriteLine("File_File2DB: " & ws.File_File2DB("select name, data, id from example where id=" & id, no, psd))
        Console.WriteLine("File_Del: " & ws.File_Del())
        For Each r As DataRow In ws.DataSet_Get("select id, name, data from example", no, psd).Tables(0).Rows
            Console.WriteLine("  " & r(0) & " " & r(1) & " " & If(IsDBNull(r(2)), "", Encoding.UTF8.GetString(r(2))))
        Next
        ' The async call reports through the Completed event, and WaitOne blocks until the handler
        ' runs or 10 seconds pass.
        Dim done As New Threading.ManualResetEvent(False)
        AddHandler ws.SQL_Select_One_ValueCompleted, Sub(s, e)
                                                         Console.WriteLine("SQL_Select_One_ValueAsync: " & e.Result & " rows")
                                                         done.Set()
                                                     End Sub
        ws.SQL_Select_One_ValueAsync("select count(*) from example", no, psd)
        done.WaitOne(10000)
        Try
            ' Adding "x" makes the password wrong, and the service's refusal is expected to arrive
            ' as a SoapException.
            ws.DataSet_Get("select * from example", no, psd & "x")
        Catch ex As Web.Services.Protocols.SoapException
            Console.WriteLine("wrong psd: " & ex.Message)
        End Try
    End Sub
End Module

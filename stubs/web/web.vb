' Stand-in for the remote sites that EasyJXC, easyrun and easycfgsws reach by fixed host names.
' The programs reach it through http_proxy=http://127.0.0.1:PORT, so any host name lands here.
'   mono web.exe PORT [SITE_FOLDER] [SQLITE_FILE ...]      (PORT also from env WEB_PORT)
' It serves:
' - the update site and banner page: static files under SITE_FOLDER (/valdalor/<program>/..., /gg/gg.htm);
' - the syvevo platform's /services/*.php: tst.php (network check), cpfb_get.php, cpfb_get_thumb.php,
'   cpfb_set.php (cz=1 publish, 2 update, 3 remove), cpfb_set_count.php, user_set_upsl.php and the
'   thumbnail upload /uploadfiles.aspx; what is published is kept in memory while the server runs;
' - the licence and membership services, which always refuse: getreg.aspx/setreg.aspx answer 0,
'   user_get.php finds no member, user_set_login.php/user_set_reg_dw.php answer 0;
' - the lswebs SOAP service (document/literal, namespace http://www.seldalia.com/) over the SQLite
'   files given (ConNo n = the n-th file). psd is checked against the appSetting "psd";
'   DataSet_Get/SQL_Select_One_Value/SQL_Select_Byte read, DataSet_Update/SQL_Update/SQL_Update_Byte
'   write; File_DB2File writes each row's (name, content) to the service's file folder (appSetting
'   "files"), File_File2DB reads those files back into the rows' second column, File_Del empties the
'   folder; ConPsdStr gives the connection string of ConNo mycon, MACStr this machine's MAC address,
'   FilePassStr the file folder.
Module server
    ''' <summary>
    ''' Main adds the publish table's columns (uid, db, an integer id, then every name in fields),
    ''' then serves one request at a time. Each request goes to Handle, and any exception is printed
    ''' instead of ending the loop. Handle picks a route by order. A POST with a SOAPAction header
    ''' goes to Soap. /uploadfiles.aspx goes to Upload. /services/ paths go to Service. Anything
    ''' else is looked up as a file under site. A route that gives no body turns into a 404. Service
    ''' and Upload share the module's pub, thumbs and counts collections. Every database call goes
    ''' through Connect, which opens a new SQLite connection for the ConNo index.
    ''' </summary>
    Const NS As String = "http://www.seldalia.com/"
    Dim site As String
    Dim cons As New List(Of String)
    Dim files As String
    Dim pub As New DataTable("pub")
    Dim nextid As Integer = 0
    Dim thumbs As New Dictionary(Of String, Byte())
    Dim counts As New Dictionary(Of String, Integer)
    ReadOnly fields() As String = {"title", "standard", "catid", "quantifier", "tid", "keywords", "thumb", "price", "syvevo_qgsl", "period", "content", "updatetime", "listorder"}

    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 0, args(0), Environment.GetEnvironmentVariable("WEB_PORT"))
        site = Path.GetFullPath(If(args.Length > 1, args(1), "site"))
        For i As Integer = 2 To args.Length - 1
            cons.Add(Path.GetFullPath(args(i)))
        Next
        files = Path.GetFullPath(If(Configuration.ConfigurationManager.AppSettings("files"), "files"))
        For Each c As String In {"uid", "db"}
            pub.Columns.Add(c)
        Next
        pub.Columns.Add("id", GetType(Integer))
        For Each c As String In fields
            pub.Columns.Add(c)
        Next
        Dim l As New HttpListener
        l.Prefixes.Add("http://*:" & port & "/")
        l.Start()
        Console.WriteLine("web: listening on " & port)
        Do
            Dim ctx As HttpListenerContext = l.GetContext()
            Try
                Handle(ctx)
            Catch ex As Exception
                Console.WriteLine("web: " & ex.Message)
            End Try
        Loop
    End Sub

    Sub Handle(ByVal ctx As HttpListenerContext)
        Dim req As HttpListenerRequest = ctx.Request
        Dim p As String = req.Url.AbsolutePath
        Dim q As Specialized.NameValueCollection = System.Web.HttpUtility.ParseQueryString(req.Url.Query, Encoding.UTF8)
        Dim status As Integer = 200
        Dim mime As String = "text/plain; charset=utf-8"
        Dim body() As Byte = Nothing
        If req.HttpMethod = "POST" AndAlso req.Headers("SOAPAction") IsNot Nothing Then
            mime = "text/xml; charset=utf-8"
            Try
                body = Soap(req.InputStream)
            Catch ex As Exception
                status = 500
                body = Envelope("Fault", Nothing, If(ex.InnerException, ex).Message)
            End Try
        ElseIf LCase(p) = "/uploadfiles.aspx" Then
            body = Encoding.UTF8.GetBytes(Upload(req))
        ElseIf LCase(p).StartsWith("/services/") Then
            Dim s As String = Service(LCase(Mid(p, 11)), q)
            If s IsNot Nothing Then body = Encoding.UTF8.GetBytes(s)
        Else
            Dim f As String = Path.GetFullPath(Path.Combine(site, Uri.UnescapeDataString(p).TrimStart("/"c)))
            If f.StartsWith(site) AndAlso File.Exists(f) Then
                body = File.ReadAllBytes(f)
                mime = "application/octet-stream"
            End If
        End If
        If body Is Nothing Then
            status = 404
            body = Encoding.UTF8.GetBytes("not found")
        End If
        Console.WriteLine("web: " & req.HttpMethod & " " & req.Url.ToString() & " " & status)
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = mime
        ctx.Response.ContentLength64 = body.Length
        ctx.Response.OutputStream.Write(body, 0, body.Length)
        ctx.Response.Close()
    End Sub

    ' ---- syvevo platform and licence services ----
    Function Service(ByVal name As String, ByVal q As Specialized.NameValueCollection) As String
        Dim uid As String = q("uid") & ""
        Dim db As String = q("db") & ""
        Select Case name
            Case "tst.php"
                Return "1"
            Case "getreg.aspx", "setreg.aspx", "user_set_login.php", "user_set_reg_dw.php"
                Return "0"
            Case "user_get.php"
                Return Table({"uid"}, New List(Of String()))
            Case "cpfb_get.php"
                Dim rows As New List(Of String())
                For Each r As DataRow In Items(uid, db)
                    rows.Add({r("id"), r("updatetime")})
                Next
                Return Table({"ybcinid", "upt"}, rows)
            Case "cpfb_get_thumb.php"
                Dim rows As New List(Of String())
                For Each r As DataRow In Items(uid, CStr(Val(db) - 3))
                    Dim t As String = Replace(r("thumb") & "", "services/uploadfile/", "")
                    If thumbs.ContainsKey(t) AndAlso Not rows.Exists(Function(x) x(0) = t) Then rows.Add({t})
                Next
                Return Table({"thumb"}, rows)
            Case "cpfb_set.php"
                If uid = "" Then Return "0"
                Dim row As DataRow = Nothing
                If q("cz") = "1" Then
                    nextid += 1
                    row = pub.Rows.Add(uid, db, nextid)
                Else
                    For Each r As DataRow In Items(uid, db)
                        If CStr(r("id")) = q("ybcinid") Then row = r
                    Next
                    If row Is Nothing Then Return "0"
                End If
                Dim id As Integer = row("id")
                If q("cz") = "3" Then
                    pub.Rows.Remove(row)
                Else
                    For Each f As String In fields
                        row(f) = q(f)
                    Next
                End If
                Return CStr(id)
            Case "cpfb_set_count.php", "user_set_upsl.php"
                Dim k As String = name & q("model") & q("uid")
                If Not counts.ContainsKey(k) Then counts(k) = 0
                counts(k) += If(q("cz") = "3", -1, If(q("sl") Is Nothing, 1, Val(q("sl"))))
                Return CStr(counts(k))
        End Select
        Return Nothing
    End Function

    Function Items(ByVal uid As String, ByVal db As String) As List(Of DataRow)
        Dim l As New List(Of DataRow)
        For Each r As DataRow In pub.Rows
            If r("uid") = uid And r("db") = db Then l.Add(r)
        Next
        Return l
    End Function

    ' A reply in the form the callers read with DataSet.ReadXml: no rows gives no table.
    Function Table(ByVal cols() As String, ByVal rows As List(Of String())) As String
        Dim ds As New DataSet
        Dim t As DataTable = ds.Tables.Add("Table")
        For Each c As String In cols
            t.Columns.Add(c)
        Next
        For Each r As String() In rows
            t.Rows.Add(r)
        Next
        Return ds.GetXml()
    End Function

    ' The multipart/form-data body that WebClient.UploadFile sends: one file.
    Function Upload(ByVal req As HttpListenerRequest) As String
        Dim ms As New MemoryStream
        req.InputStream.CopyTo(ms)
        Dim latin As Encoding = Encoding.GetEncoding(28591)
        Dim s As String = latin.GetString(ms.ToArray())
        Dim boundary As String = "--" & Mid(req.ContentType, InStr(req.ContentType, "boundary=") + 9)
        Dim h As Integer = s.IndexOf(vbCrLf & vbCrLf)
        Dim m As RegularExpressions.Match = RegularExpressions.Regex.Match(s.Substring(0, h), "filename=""([^""]*)""")
        If h < 0 Or Not m.Success Then Return "0"
        Dim name As String = Path.GetFileName(Encoding.UTF8.GetString(latin.GetBytes(m.Groups(1).Value)))
        Dim e As Integer = s.IndexOf(vbCrLf & boundary, h)
        thumbs(name) = latin.GetBytes(s.Substring(h + 4, e - h - 4))
        Return CStr(thumbs(name).Length)
    End Function

    ' ---- lswebs SOAP service ----
    Function Soap(ByVal input As Stream) As Byte()
        Dim doc As New XmlDocument
        doc.Load(input)
        Dim op As XmlElement = Nothing
        For Each n As XmlNode In doc.DocumentElement.GetElementsByTagName("Body", doc.DocumentElement.NamespaceURI)(0).ChildNodes
            If TypeOf n Is XmlElement Then op = n : Exit For
        Next
        Dim arg As Func(Of String, String) = Function(n) If(op(n, NS) Is Nothing, "", op(n, NS).InnerText)
        Dim ret As Object
        Select Case op.LocalName
            Case "ConPsdStr"
                ret = "Data Source=" & cons(CInt(arg("mycon")))
            Case "MACStr"
                ret = ""
                For Each ni As NetworkInformation.NetworkInterface In NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                    If ni.NetworkInterfaceType <> NetworkInformation.NetworkInterfaceType.Loopback Then ret = ni.GetPhysicalAddress().ToString() : Exit For
                Next
            Case "FilePassStr"
                ret = files
            Case "File_Del"
                Dim n As Integer = 0
                If Directory.Exists(files) Then
                    For Each f As String In Directory.GetFiles(files)
                        File.Delete(f)
                        n += 1
                    Next
                End If
                ret = CStr(n)
            Case Else
                If arg("psd") <> Configuration.ConfigurationManager.AppSettings("psd") Then Throw New Exception("psd refused")
                Dim no As String = arg("ConNo")
                Dim sql As String = arg("SqlStr")
                Select Case op.LocalName
                    Case "DataSet_Get"
                        ret = Fill(sql, no)
                    Case "DataSet_Update"
                        Dim ds As New DataSet
                        Dim node As XmlElement = op("MyDataSet", NS)
                        ds.ReadXmlSchema(New XmlNodeReader(node.FirstChild))
                        ds.ReadXml(New XmlNodeReader(node.LastChild), XmlReadMode.DiffGram)
                        ret = CStr(Save(ds, sql, no))
                    Case "SQL_Select_One_Value"
                        ret = Run(sql, no, True) & ""
                    Case "SQL_Select_Byte"
                        ret = Run(sql, no, True)
                        If IsDBNull(ret) Then ret = Nothing
                    Case "SQL_Update"
                        Try
                            Run(arg("mysql"), no, False)
                            ret = True
                        Catch ex As Exception
                            ret = False
                        End Try
                    Case "SQL_Update_Byte"
                        ret = Run("update [" & arg("TBname") & "] set [" & arg("FDname") & "]=@b where id=@id", no, False,
                                  Convert.FromBase64String(arg("B")), CInt(arg("myid"))) > 0
                    Case "File_DB2File"
                        Directory.CreateDirectory(files)
                        Dim t As DataTable = Fill(sql, no).Tables(0)
                        For Each r As DataRow In t.Rows
                            File.WriteAllBytes(Path.Combine(files, Path.GetFileName(r(0))), r(1))
                        Next
                        ret = CStr(t.Rows.Count)
                    Case "File_File2DB"
                        Dim ds As DataSet = Fill(sql, no)
                        For Each r As DataRow In ds.Tables(0).Rows
                            Dim f As String = Path.Combine(files, Path.GetFileName(r(0)))
                            If File.Exists(f) Then r(1) = File.ReadAllBytes(f)
                        Next
                        ret = CStr(Save(ds, sql, no))
                    Case Else
                        Throw New Exception("no operation " & op.LocalName)
                End Select
        End Select
        Return Envelope(op.LocalName, ret, Nothing)
    End Function

    Function Connect(ByVal no As String) As SqliteConnection
        Dim c As New SqliteConnection("Data Source=" & cons(CInt(no)))
        c.Open()
        Return c
    End Function

    Function Fill(ByVal sql As String, ByVal no As String) As DataSet
        Dim ds As New DataSet
        Using c As SqliteConnection = Connect(no), da As New SqliteDataAdapter(sql, c)
            da.Fill(ds)
        End Using
        Return ds
    End Function

    Function Save(ByVal ds As DataSet, ByVal sql As String, ByVal no As String) As Integer
        Using c As SqliteConnection = Connect(no), da As New SqliteDataAdapter(sql, c), cb As New SqliteCommandBuilder(da)
            Return da.Update(ds.Tables(0))
        End Using
    End Function

    Function Run(ByVal sql As String, ByVal no As String, ByVal scalar As Boolean, ByVal ParamArray v() As Object) As Object
        Using c As SqliteConnection = Connect(no), cmd As New SqliteCommand(sql, c)
            If v.Length > 0 Then
                cmd.Parameters.AddWithValue("@b", v(0))
                cmd.Parameters.AddWithValue("@id", v(1))
            End If
            If scalar Then Return cmd.ExecuteScalar()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ' The SOAP answer: <opResponse><opResult>…</opResult></opResponse>, or a Fault.
    Function Envelope(ByVal op As String, ByVal ret As Object, ByVal fault As String) As Byte()
        Dim ms As New MemoryStream
        Dim w As XmlWriter = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
        w.WriteStartElement("soap", "Envelope", "http://schemas.xmlsoap.org/soap/envelope/")
        w.WriteStartElement("Body", "http://schemas.xmlsoap.org/soap/envelope/")
        If fault IsNot Nothing Then
            w.WriteStartElement("Fault", "http://schemas.xmlsoap.org/soap/envelope/")
            w.WriteElementString("faultcode", "soap:Server")
            w.WriteElementString("faultstring", fault)
            w.WriteElementString("detail", fault)
            w.WriteEndElement()
        Else
            w.WriteStartElement(op & "Response", NS)
            If ret IsNot Nothing Then
                w.WriteStartElement(op & "Result", NS)
                If TypeOf ret Is DataSet Then
                    CType(ret, DataSet).WriteXmlSchema(w)
                    CType(ret, DataSet).WriteXml(w, XmlWriteMode.DiffGram)
                ElseIf TypeOf ret Is Byte() Then
                    w.WriteBase64(ret, 0, CType(ret, Byte()).Length)
                ElseIf TypeOf ret Is Boolean Then
                    w.WriteString(LCase(ret.ToString()))
                Else
                    w.WriteString(ret)
                End If
                w.WriteEndElement()
            End If
            w.WriteEndElement()
        End If
        w.WriteEndElement()
        w.WriteEndElement()
        w.Close()
        Return ms.ToArray()
    End Function
End Module

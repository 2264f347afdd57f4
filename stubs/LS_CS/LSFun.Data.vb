' Stand-in for the maker's LS_CS library (see LSFun.vb): the database members of LSFun, over SQLite
' through Mono.Data.Sqlite in place of the Access / SQL Server database.
'
' Connection: every SQL member takes a connection id conn ("0"). The row of valdalorcfgs.xml (in
' the working directory, every cell encrypted with the key &%!@?,:*) whose first column holds that
' id names the SQLite file in its third column. When it holds no table valdalor (it is missing, or
' the data service of stubs/web made it first), schema.sql found beside it (or in the working
' directory) is run, then jxc, wlz and szz are copied to the tables of the year held in valdalor
' (jxc<yyyy>, wlz<yyyy>, szz<yyyy>), in one transaction: a failed run leaves the file as it was.
'
' SQL: the Access-style SQL of the screens is turned into SQLite's before it runs (ToSqlite):
' TOP n → LIMIT n (in subqueries too), [select …]. AS x → (select …) AS x, #date# and quoted
' dates → 'yyyy-MM-dd HH:mm:ss' (so dates compare in calendar order; CDate reads what comes back),
' delete * from → delete from, a + beside a quoted string → ||, msysobjects → sqlite_master, and
' "select * into NEW from OLD where 1=2" makes NEW with OLD's definition. The functions LEFT, CSTR,
' INT, STR and NOW are registered. SQL already written in SQLite's form passes unchanged.
'
' Parameters (for new SQL): the last optional argument of SQL_Select_One_Record,
' SQL_Select_One_Values, SQL_Select_Some_Records, SQL_Update and DataSet_Create is an array of
' values bound in order to @p0, @p1, … in the SQL, for example
'     lstool.SQL_Update("update wd set mc=@p0 where id=@p1", "0", {mc, id})
' A Date is bound as 'yyyy-MM-dd HH:mm:ss', a Boolean as 1/0, Nothing as NULL.
Partial Public Class LSFun

    ' 3 (local database) when the database of the connection opens, 0 when it does not.
    Public Function LanStat(Optional ByVal conn As String = "0") As Integer
        Try
            Open(conn).Dispose()
            Return 3
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ' One string per selected column from the first row; empty strings when there is no row.
    Public Function SQL_Select_One_Record(ByVal sql As String, Optional ByVal conn As String = "0", Optional ByVal pars() As Object = Nothing) As String()
        Using c As SqliteConnection = Open(conn), r As SqliteDataReader = Cmd(c, sql, pars).ExecuteReader()
            Dim s(r.FieldCount - 1) As String
            Dim has As Boolean = r.Read()
            For k = 0 To s.Length - 1
                s(k) = If(has, r(k) & "", "")
            Next
            Return s
        End Using
    End Function

    ' The first column of the first row; "" when there is none or it is NULL (Nothing if nullToEmpty is False).
    Public Function SQL_Select_One_Values(ByVal sql As String, Optional ByVal conn As String = "0", Optional ByVal nullToEmpty As Boolean = True, Optional ByVal pars() As Object = Nothing) As String
        Using c As SqliteConnection = Open(conn)
            Dim v As Object = Cmd(c, sql, pars).ExecuteScalar()
            If v Is Nothing OrElse IsDBNull(v) Then Return If(nullToEmpty, "", Nothing)
            Return v & ""
        End Using
    End Function

    ' All rows as a (rows, columns) string array; its upper bound is -1 when there is no row.
    Public Function SQL_Select_Some_Records(ByVal sql As String, Optional ByVal conn As String = "0", Optional ByVal pars() As Object = Nothing) As String(,)
        Dim rows As New List(Of String())
        Dim n As Integer
        Using c As SqliteConnection = Open(conn), r As SqliteDataReader = Cmd(c, sql, pars).ExecuteReader()
            n = r.FieldCount
            While r.Read()
                Dim s(n - 1) As String
                For k = 0 To n - 1
                    s(k) = r(k) & ""
                Next
                rows.Add(s)
            End While
        End Using
        Dim a(rows.Count - 1, n - 1) As String
        For j = 0 To rows.Count - 1
            For k = 0 To n - 1
                a(j, k) = rows(j)(k)
            Next
        Next
        Return a
    End Function

    ' Runs a statement that returns no rows; the number of rows it changed.
    Public Function SQL_Update(ByVal sql As String, Optional ByVal conn As String = "0", Optional ByVal pars() As Object = Nothing) As Integer
        Using c As SqliteConnection = Open(conn)
            Dim m As Match = Regex.Match(sql, "^\s*select\s+\*\s+into\s+\[?(\w+)\]?\s+from\s+\[?(\w+)\]?\s+where\s+1\s*=\s*2\s*$", RegexOptions.IgnoreCase)
            If m.Success Then
                CopyTable(c, m.Groups(2).Value, m.Groups(1).Value)
                Return 0
            End If
            Return Cmd(c, sql, pars).ExecuteNonQuery()
        End Using
    End Function

    Public Function DataSet_Create(ByVal sql As String, Optional ByVal conn As String = "0", Optional ByVal pars() As Object = Nothing) As DataSet
        Return Fill(sql, conn, pars)
    End Function

    ' Writes the grid's edits in ds.Tables(0) back to the table that sql (the query ds was filled with) reads.
    Public Sub MyGrid_Update(ByVal ds As DataSet, ByVal grid As DataGridView, ByVal sql As String, Optional ByVal conn As String = "0")
        grid.EndEdit()
        If grid.DataSource IsNot Nothing Then grid.BindingContext(grid.DataSource, grid.DataMember).EndCurrentEdit()
        Using c As SqliteConnection = Open(conn), da As New SqliteDataAdapter(ToSqlite(sql), c), cb As New SqliteCommandBuilder(da)
            da.Update(ds.Tables(0))
        End Using
    End Sub

    ' Lists the first column of sql and carries the second (else the first) as SelectedValue;
    ' addBlank puts an empty item first. The values are carried as text: Mono's list controls find
    ' a SelectedValue that is set by Equals, and the screens set it from the text of a record.
    Public Shared Sub ComboBox_Bind_Data(ByVal cb As ComboBox, ByVal sql As String, Optional ByVal addBlank As Boolean = False, Optional ByVal conn As String = "0", Optional ByVal pars() As Object = Nothing)
        Bind(cb, sql, addBlank, conn, pars)
    End Sub

    Public Sub ListBox_Bind_Data(ByVal lb As ListBox, ByVal sql As String, Optional ByVal addBlank As Boolean = False, Optional ByVal conn As String = "0")
        Bind(lb, sql, addBlank, conn)
    End Sub

    Private Shared Sub Bind(ByVal lc As ListControl, ByVal sql As String, ByVal addBlank As Boolean, ByVal conn As String, Optional ByVal pars() As Object = Nothing)
        Dim src As DataTable = Fill(sql, conn, pars).Tables(0)
        Dim t As DataTable = src.Clone()
        For Each col As DataColumn In t.Columns
            col.DataType = GetType(String)
        Next
        If addBlank Then t.Rows.Add()
        For Each r As DataRow In src.Rows
            t.ImportRow(r)
        Next
        lc.DisplayMember = t.Columns(0).ColumnName
        lc.ValueMember = t.Columns(Math.Min(1, t.Columns.Count - 1)).ColumnName
        lc.DataSource = t
    End Sub

    '—— connection ——
    Private Shared ReadOnly Files As New Dictionary(Of String, String)
    Private Shared Registered As Boolean

    ' The file of connection conn, as valdalorcfgs.xml in the working directory names it.
    Private Shared Function DbFile(ByVal conn As String) As String
        Dim key As String = Directory.GetCurrentDirectory() & "|" & conn
        If Not Files.ContainsKey(key) Then
            Dim cfg(,) As String = New LSFun().Xml2Array("valdalorcfgs.xml", True, "&%!@?,:*")
            For i = 0 To cfg.GetUpperBound(0)
                If cfg(i, 0) = conn Then Files(key) = Path.GetFullPath(cfg(i, 2))
            Next
        End If
        Return Files(key)
    End Function

    Private Shared Function Open(ByVal conn As String) As SqliteConnection
        Dim f As String = DbFile(conn)
        If Not Registered Then
            For Each t As Type In {GetType(SqlLeft), GetType(SqlCStr), GetType(SqlInt), GetType(SqlStr), GetType(SqlNow)}
                SqliteFunction.RegisterFunction(t)
            Next
            Registered = True
        End If
        Dim c As New SqliteConnection("Data Source=" & f)
        c.Open()
        Dim isNew As Boolean
        Using m As New SqliteCommand("select count(*) from sqlite_master where name='valdalor'", c)
            isNew = CLng(m.ExecuteScalar()) = 0
        End Using
        If isNew Then
            Try
                Using t As SqliteTransaction = c.BeginTransaction()
                    CreateDb(c, f)
                    t.Commit()
                End Using
            Catch
                c.Dispose()
                Throw
            End Try
        End If
        Return c
    End Function

    ' Runs schema.sql on the new database, then makes the year tables for the year in valdalor.
    Private Shared Sub CreateDb(ByVal c As SqliteConnection, ByVal f As String)
        Dim schema As String = Path.Combine(Path.GetDirectoryName(f), "schema.sql")
        If Not File.Exists(schema) Then schema = "schema.sql"
        Using m As New SqliteCommand(File.ReadAllText(schema), c)
            m.ExecuteNonQuery()
        End Using
        Dim y As String
        Using m As New SqliteCommand("select yyyy from valdalor", c)
            y = m.ExecuteScalar() & ""
        End Using
        For Each t As String In {"jxc", "wlz", "szz"}
            CopyTable(c, t, t & y)
        Next
    End Sub

    ' Creates table b with the definition of table a (its id still numbers itself).
    Private Shared Sub CopyTable(ByVal c As SqliteConnection, ByVal a As String, ByVal b As String)
        Dim def As String
        Using m As New SqliteCommand("select sql from sqlite_master where type='table' and name=@p0", c)
            m.Parameters.Add(New SqliteParameter("@p0", a))
            def = m.ExecuteScalar() & ""
        End Using
        def = Regex.Replace(def, "^CREATE\s+TABLE\s+(""[^""]*""|\[[^\]]*\]|\w+)", "CREATE TABLE " & b, RegexOptions.IgnoreCase)
        Using m As New SqliteCommand(def, c)
            m.ExecuteNonQuery()
        End Using
    End Sub

    Private Shared Function Fill(ByVal sql As String, ByVal conn As String, ByVal pars() As Object) As DataSet
        Dim ds As New DataSet
        Using c As SqliteConnection = Open(conn), da As New SqliteDataAdapter(Cmd(c, sql, pars))
            da.Fill(ds)
        End Using
        Return ds
    End Function

    Private Shared Function Cmd(ByVal c As SqliteConnection, ByVal sql As String, ByVal pars() As Object) As SqliteCommand
        Dim m As New SqliteCommand(ToSqlite(sql), c)
        If pars IsNot Nothing Then
            For k = 0 To pars.Length - 1
                Dim v As Object = pars(k)
                If v Is Nothing Then
                    v = DBNull.Value
                ElseIf TypeOf v Is Date Then
                    v = Iso(v)
                ElseIf TypeOf v Is Boolean Then
                    v = If(v, 1, 0)
                ElseIf TypeOf v Is Decimal Then
                    v = CDbl(v)
                End If
                m.Parameters.Add(New SqliteParameter("@p" & k, v))
            Next
        End If
        Return m
    End Function

    '—— Access SQL → SQLite SQL ——
    Private Shared Function ToSqlite(ByVal sql As String) As String
        Dim o As New StringBuilder
        Dim lim As New List(Of String) From {""}    ' the LIMIT owed by a SELECT TOP at each bracket depth
        Dim sel As New List(Of Integer)             ' depths opened by "[select"
        Dim lastWord As String = ""
        Dim lastLit As Boolean = False
        Dim i As Integer = 0
        Dim j As Integer
        Dim d As Date
        While i < sql.Length
            Dim c As Char = sql(i)
            Dim lit As Boolean = False
            Dim word As String = ""
            If Char.IsWhiteSpace(c) Then
                o.Append(c) : i += 1
                Continue While
            End If
            Select Case c
                Case "'"c
                    j = i + 1
                    Do While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 1 Else Exit Do
                        End If
                        j += 1
                    Loop
                    Dim s As String = sql.Substring(i + 1, Math.Min(j, sql.Length) - i - 1)
                    o.Append("'").Append(If(AsDate(s, d), Iso(d), s)).Append("'")
                    i = j + 1 : lit = True
                Case "#"c
                    j = sql.IndexOf("#"c, i + 1)
                    If j > i AndAlso AsDate(sql.Substring(i + 1, Math.Max(j - i - 1, 0)), d) Then
                        o.Append("'").Append(Iso(d)).Append("'") : i = j + 1 : lit = True
                    Else
                        o.Append(c) : i += 1
                    End If
                Case "["c
                    If Regex.IsMatch(sql.Substring(i + 1), "^\s*select\b", RegexOptions.IgnoreCase) Then
                        o.Append("(") : lim.Add("") : sel.Add(lim.Count - 1) : i += 1
                    Else
                        j = i + 1
                        Do While j < sql.Length AndAlso (sql(j) <> "]"c OrElse (j + 1 < sql.Length AndAlso sql(j + 1) = "]"c))
                            j += If(sql(j) = "]"c, 2, 1)
                        Loop
                        o.Append(sql, i, Math.Min(j, sql.Length - 1) - i + 1) : i = j + 1
                    End If
                Case "]"c
                    If sel.Count > 0 AndAlso sel(sel.Count - 1) = lim.Count - 1 Then
                        o.Append(lim(lim.Count - 1)).Append(")") : lim.RemoveAt(lim.Count - 1) : sel.RemoveAt(sel.Count - 1)
                        i += If(i + 1 < sql.Length AndAlso sql(i + 1) = "."c, 2, 1)
                    Else
                        o.Append(c) : i += 1
                    End If
                Case "("c
                    o.Append(c) : lim.Add("") : i += 1
                Case ")"c
                    If lim.Count > 1 Then o.Append(lim(lim.Count - 1)) : lim.RemoveAt(lim.Count - 1)
                    o.Append(c) : i += 1
                Case "+"c
                    j = i + 1
                    Do While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                        j += 1
                    Loop
                    o.Append(If(lastLit OrElse (j < sql.Length AndAlso sql(j) = "'"c), "||", "+")) : i += 1
                Case Else
                    If Not (Char.IsLetter(c) OrElse c = "_"c) Then
                        o.Append(c) : i += 1
                    Else
                        j = i
                        Do While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                            j += 1
                        Loop
                        word = sql.Substring(i, j - i).ToLower
                        i = j
                        Dim m As Match = Regex.Match(sql.Substring(i), If(word = "delete", "^\s*\*", "^\s+(\d+)"))
                        If word = "top" AndAlso (lastWord = "select" OrElse lastWord = "distinct") AndAlso m.Success Then
                            lim(lim.Count - 1) = " LIMIT " & m.Groups(1).Value : i += m.Length
                        ElseIf word = "msysobjects" Then
                            o.Append("sqlite_master")
                        ElseIf word = "left" AndAlso Regex.IsMatch(sql.Substring(i), "^\s*\(") Then
                            o.Append("[left]")                  ' LEFT is a keyword in SQLite (left join)
                        Else
                            o.Append(sql, j - word.Length, word.Length)
                            If word = "delete" AndAlso m.Success Then i += m.Length
                        End If
                    End If
            End Select
            lastLit = lit
            lastWord = word
        End While
        For k = lim.Count - 1 To 0 Step -1
            o.Append(lim(k))
        Next
        Return o.ToString
    End Function

    Private Shared ReadOnly DateForms() As String = {"yyyy-M-d", "yyyy-M-d H:m:s", "yyyy-M-d H:m", "yyyy-M-dTH:m:s", "yyyy-MM-dd HH:mm:ss.FFFFFFF",
        "yyyy/M/d", "yyyy/M/d H:m:s", "M/d/yyyy", "M/d/yyyy H:m:s", "M/d/yyyy h:m:s tt"}

    ' True when s is a date written the way VB writes one (current culture) or in one of DateForms.
    Private Shared Function AsDate(ByVal s As String, ByRef d As Date) As Boolean
        s = Trim(s)
        If s.Length < 6 OrElse s.Length > 30 OrElse Not Char.IsDigit(s(0)) OrElse s.IndexOfAny({"/"c, "-"c}) < 0 Then Return False
        Dim f As DateTimeFormatInfo = CultureInfo.CurrentCulture.DateTimeFormat
        Return Date.TryParseExact(s, {f.ShortDatePattern, f.ShortDatePattern & " " & f.LongTimePattern, f.ShortDatePattern & " " & f.ShortTimePattern},
                                  CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) OrElse
               Date.TryParseExact(s, DateForms, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d)
    End Function

    Private Shared Function Iso(ByVal d As Date) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    '—— the Access functions the SQL uses ——
    <SqliteFunction(Name:="LEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Private Class SqlLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a() As Object) As Object
            If IsDBNull(a(0)) Then Return a(0)
            Return Left(Convert.ToString(a(0), CultureInfo.InvariantCulture), CInt(a(1)))
        End Function
    End Class

    <SqliteFunction(Name:="CSTR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Private Class SqlCStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a() As Object) As Object
            If IsDBNull(a(0)) Then Return a(0)
            Return Convert.ToString(a(0), CultureInfo.InvariantCulture)
        End Function
    End Class

    ' Int: the whole number at or below x (Int(-2.5) = -3).
    <SqliteFunction(Name:="INT", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Private Class SqlInt
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a() As Object) As Object
            If IsDBNull(a(0)) Then Return a(0)
            Return CLng(Math.Floor(Convert.ToDouble(a(0), CultureInfo.InvariantCulture)))
        End Function
    End Class

    ' Str: the number as text, with a leading space when it is not negative (Str(5) = " 5").
    <SqliteFunction(Name:="STR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Private Class SqlStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a() As Object) As Object
            If IsDBNull(a(0)) Then Return a(0)
            Dim x As Double = Convert.ToDouble(a(0), CultureInfo.InvariantCulture)
            Return If(x < 0, "", " ") & x.ToString(CultureInfo.InvariantCulture)
        End Function
    End Class

    <SqliteFunction(Name:="NOW", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Private Class SqlNow
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal a() As Object) As Object
            Return Iso(Date.Now)
        End Function
    End Class
End Class

' Keeps a remote listing service in step with the local cp table. On load, updatetmpcp clears
' syvevo_tmp and fills it through getcp and getthumb with what the service already holds. It then
' compares that with cp to build seven task lists: rows to add, update or remove, and thumbnails
' to upload. Button1 feeds those lists to doi, dou, dod and doup, which share the progress step
' onerw, the success count jg and the failure text jgerr, so updatetmpcp must run before the
' button is used. updatetmpcp enables the button only when it finds at least one task.
Imports LS_CS.LSFun

Public Class syvevo_fp

    ''' <summary>
    ''' Shared by getcp and getthumb; each call replaces it with the dataset parsed from the
    ''' service's XML reply.
    ''' </summary>
    Dim ds As New DataSet
    ''' <summary>
    ''' Task lists built by updatetmpcp. di and ci hold unlinked cp ids to add, du and cu hold
    ''' linked cp ids whose update time differs from the service, dd and cd hold platform ids with
    ''' no matching flagged cp row, and ph holds thumbnail file names.
    ''' </summary>
    Dim di(, ) As String
    Dim du(, ) As String
    Dim dd(, ) As String
    Dim ci(, ) As String
    Dim cu(, ) As String
    Dim cd(, ) As String
    Dim ph(, ) As String

    ''' <summary>
    ''' Row count of each matching task array, taken as its upper bound plus one; allrw is their
    ''' sum.
    ''' </summary>
    Dim mxi As Integer
    Dim mxu As Integer
    Dim mxd As Integer
    Dim mxci As Integer
    Dim mxcu As Integer
    Dim mxcd As Integer
    Dim mxph As Integer
    Dim allrw As Integer
    ''' <summary>
    ''' Progress added per task: 100 divided by allrw, rounded into an Integer. For example, 3 tasks
    ''' give 33 each, while 250 tasks give 0, so the bar only jumps to 100 when Button1 finishes.
    ''' </summary>
    Dim onerw As Integer

    ''' <summary>
    ''' Successful tasks summed by the do* methods and reported to the service; jgerr collects the
    ''' failure lines later shown in TextBox1.
    ''' </summary>
    Dim jg As Integer
    Dim jgerr As String
    ''' <summary>
    ''' Downloads the service's list for db and stores each row in syvevo_tmp with zl set to db.
    ''' Column 0 becomes ybid and column 1 becomes upt, both through Val, so non-numeric text is
    ''' stored as 0. Nothing is inserted when the reply parses to no tables.
    ''' </summary>
    Sub getcp(ByVal db As Integer)
        'db=0 buy db=1 产品
        Dim url As String, p As String
        url = "http://www.syvevo.example/services/cpfb_get.php?db=" & db & "&uid=" & _hy(0)
        p = Trim(lstool.GetHTMLPage(url) & "")
        ds.Clear()
        ds = lstool.DataSet_Create_FromXMLString(p)
        Dim js(,) As String
        If ds.Tables.Count <> 0 Then
            js = lstool.DataSet2ArrayList(ds)
            Dim mx As Integer = js.GetUpperBound(0)
            Dim i As Integer
            For i = 0 To mx
                Dim xybcinid, xupt As String
                xybcinid = js(i, 0)
                xupt = js(i, 1)
                lstool.SQL_Update("insert into syvevo_tmp(zl,ybid,upt) values(" & db & "," & Val(xybcinid) & "," & Val(xupt) & ")", "0")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same download pattern as getcp, but every row is stored with zl=2 whatever db is, so the
    ''' calls for 3 and 4 pool their thumbnail names. Single quotes are doubled to keep the SQL
    ''' string literal intact.
    ''' </summary>
    Sub getthumb(ByVal db As Integer)
        Dim url As String, p As String
        url = "http://www.syvevo.example/services/cpfb_get_thumb.php?db=" & db & "&uid=" & _hy(0)
        p = Trim(lstool.GetHTMLPage(url) & "")
        ds.Clear()
        ds = lstool.DataSet_Create_FromXMLString(p)
        Dim js(,) As String
        If ds.Tables.Count <> 0 Then
            js = lstool.DataSet2ArrayList(ds)
            Dim mx As Integer = js.GetUpperBound(0)
            Dim i As Integer
            For i = 0 To mx
                Dim xthumb As String
                xthumb = js(i, 0)
                lstool.SQL_Update("insert into syvevo_tmp(zl,thumb) values(2,'" & Replace(xthumb, "'", "''") & "')", "0")
            Next
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds every task list from a fresh copy of the service's data and sets the counters and
    ''' progress step that Button1 relies on.
    ''' </summary>
    Public Sub updatetmpcp()

        Dim sql As String
        Dim qt As New LS_CS.qt_status
        qt.Show("请稍候", True, False, 0)

        ' Must run before the downloads, because the later queries join against syvevo_tmp and
        ' would otherwise also match rows left from an earlier run.
        sql = "delete * from syvevo_tmp "
        lstool.SQL_Update(sql, "0")
        getcp(0) '得到所有
        sql = "select id from cp where sx3<>0 and syvevo_sjid=0"
        di = lstool.SQL_Select_Some_Records(sql, "0") '未加入 所以未更新
        ' Rows with zl=0 hold buy listings, matched through syvevo_sjid and updatetime. Rows
        ' with zl=1 hold products, matched through syvevo_cpid and updatetime1.
        sql = "select cp.id from cp,syvevo_tmp where sx3<>0 and (syvevo_sjid=ybid and updatetime<>upt and zl=0)" '已加入但更新时间不同  更新
        du = lstool.SQL_Select_Some_Records(sql, "0")
        ' Remote buy ids that no sx3-flagged cp row links to any more; dod asks the service to
        ' remove these.
        sql = "select ybid from syvevo_tmp where ybid not in (select syvevo_sjid from cp where sx3<>0)  and zl=0" '不相同 即未上传后自行删除 删除
        dd = lstool.SQL_Select_Some_Records(sql, "0")

        getcp(1) '得到所有


        sql = "select id from cp where sx2<>0 and syvevo_cpid=0"
        ci = lstool.SQL_Select_Some_Records(sql, "0")
        sql = "select cp.id from cp,syvevo_tmp where sx2<>0 and (syvevo_cpid=ybid and updatetime1<>upt and zl=1)" '已加入但更新时间不同  更新
        cu = lstool.SQL_Select_Some_Records(sql, "0")
        sql = "select ybid from syvevo_tmp where ybid not in (select syvevo_cpid from cp where sx2<>0) and zl=1" '不相同 即未上传后自行删除 
        cd = lstool.SQL_Select_Some_Records(sql, "0")


        getthumb(3) '得到所有
        getthumb(4) '得到所有
        ' Local thumbnails on flagged rows that the service does not list yet; doup uploads them
        ' from the thumb folder.
        sql = "select cp.thumb from cp where ((sx2<>0 or sx3<>0) and cp.thumb<>'') and cp.thumb not in (select thumb from syvevo_tmp where zl=2)" '不相同 即未上传后自行删除 
        ph = lstool.SQL_Select_Some_Records(sql, "0")

        mxi = di.GetUpperBound(0) + 1
        mxu = du.GetUpperBound(0) + 1
        mxd = dd.GetUpperBound(0) + 1
        mxci = ci.GetUpperBound(0) + 1
        mxcu = cu.GetUpperBound(0) + 1
        mxcd = cd.GetUpperBound(0) + 1
        mxph = ph.GetUpperBound(0) + 1
        allrw = mxi + mxu + mxd + mxci + mxcu + mxcd + mxph
        ' With no tasks the button is left as it was, and onerw, jg and jgerr are not reset.
        If allrw = 0 Then
            Label11.Text = "0"
        Else
            jgerr = ""
            jg = 0
            onerw = 100 / (allrw)
            Label11.Text = allrw
            Button1.Enabled = True
        End If
        qt.Close()
    End Sub

    Private Sub syvevo_fp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        updatetmpcp()
    End Sub

    ''' <summary>
    ''' Runs additions, then updates, then removals, then thumbnail uploads, and reports jg to the
    ''' service. The failure count shown is allrw minus jg: for example, 10 tasks with 8 successes
    ''' report 2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim url As String
        If mxi >= 0 Then doi(0, di)
        If mxu >= 0 Then dou(0, du)
        If mxd >= 0 Then dod(0, dd)
        If mxci >= 0 Then doi(1, ci)
        If mxcu >= 0 Then dou(1, cu)
        If mxcd >= 0 Then dod(1, cd)
        If mxph >= 0 Then doup(ph)
        url = "http://www.syvevo.example/services/user_set_upsl.php?uid=" & _hy(0) & "&sl=" & jg
        lstool.GetHTMLPage(url)
        ProgressBar1.Value = 100

        If jgerr <> "" Then
            MsgBox("有：" & allrw - jg & "个任务更新失败！")
            TextBox1.Text = jgerr
        Else
            MsgBox("更新任务全部执行完毕！")
        End If
        Button1.Enabled = False
    End Sub

    ''' <summary>
    ''' Creates each listed cp row on the service with cz=1. The select fixes the pp positions: 0 to
    ''' 9 are descriptive fields, 10 is the update time, 11 is the link id, 12 is dm (used in the
    ''' failure text) and 13 is thumb. A numeric reply above zero is the new platform id, saved in
    ''' syvevo_sjid or syvevo_cpid so the row falls under the update and removal checks on the next
    ''' run. Any other reply adds dm to the upload-failure line.
    ''' </summary>
    Sub doi(ByVal db As Integer, ByVal iid(,) As String)

        Dim url As String, p As String
        Dim i As Integer
        Dim j As Integer = 0

        Dim bh As String
        bh = ""
        For i = 0 To iid.GetUpperBound(0)
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ProgressBar1.Value + onerw)
            Dim sql As String
            sql = " select mc,xh,catid,jldw,tid,keywords,price,syvevo_gqsl,period,bz," & IIf(db = 0, "updatetime,syvevo_sjid", "updatetime1,syvevo_cpid") & ",dm,thumb  from cp where id=" & iid(i, 0)
            Dim pp() As String
            pp = lstool.SQL_Select_One_Record(sql)
            url = "http://www.syvevo.example/services/cpfb_set.php?cz=1&db=" & db & "&uid=" & _hy(0)
            url &= "&title=" & lstool.CHR_UrlEncode(pp(0))
            url &= "&standard=" & lstool.CHR_UrlEncode(pp(1))
            url &= "&catid=" & lstool.CHR_UrlEncode(pp(2))
            url &= "&quantifier=" & lstool.CHR_UrlEncode(pp(3))
            url &= "&tid=" & lstool.CHR_UrlEncode(pp(4))
            url &= "&keywords=" & lstool.CHR_UrlEncode(pp(5))
            url &= "&thumb=" & lstool.CHR_UrlEncode("services/uploadfile/" & pp(13))
            url &= "&price=" & lstool.CHR_UrlEncode(pp(6))
            url &= "&syvevo_qgsl=" & lstool.CHR_UrlEncode(pp(7))
            url &= "&period=" & lstool.CHR_UrlEncode(pp(8))
            url &= "&content=" & lstool.CHR_UrlEncode(pp(9))
            url &= "&updatetime=" & lstool.CHR_UrlEncode(pp(10))
            url &= "&listorder=" & lstool.CHR_UrlEncode("0")
            url &= "&ybcinid=" & lstool.CHR_UrlEncode(pp(11))
            p = Trim(lstool.GetHTMLPage(url) & "")
            If IsNumeric(p) Then
                If p > 0 Then
                    j = j + 1
                    If db = 0 Then
                        sql = "update cp set syvevo_sjid=" & Int(p) & " where id=" & iid(i, 0)
                        url = "http://www.syvevo.example/services/cpfb_set_count.php?cz=1&myid=" & Int(p) & "&model=buy"
                    Else
                        sql = "update cp set syvevo_cpid=" & Int(p) & " where id=" & iid(i, 0)
                        url = "http://www.syvevo.example/services/cpfb_set_count.php?cz=1&myid=" & Int(p) & "&model=product"
                    End If
                    lstool.GetHTMLPage(url)
                    lstool.SQL_Update(sql)
                Else
                    bh = bh & pp(12) & "、"
                End If
            Else
                bh = bh & pp(12) & "、"
            End If
        Next
        jg = jg + j
        If bh <> "" Then
            jgerr = jgerr & "以下编码未能上传成功：" & bh & vbCrLf
        End If

    End Sub

    ''' <summary>
    ''' Sends the same fields as doi but with cz=2 and the stored link id as ybcinid. A success only
    ''' raises the count and changes no local column.
    ''' </summary>
    Sub dou(ByVal db As Integer, ByVal iid(,) As String)

        Dim url As String, p As String
        Dim i As Integer
        Dim j As Integer = 0
        Dim bh As String
        bh = ""
        For i = 0 To iid.GetUpperBound(0)
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ProgressBar1.Value + onerw)
            Dim sql As String
            sql = " select mc,xh,catid,jldw,tid,keywords,price,syvevo_gqsl,period,bz," & IIf(db = 0, "updatetime,syvevo_sjid", "updatetime1,syvevo_cpid") & ",dm,thumb  from cp where id=" & iid(i, 0)
            Dim pp() As String
            pp = lstool.SQL_Select_One_Record(sql)
            url = "http://www.syvevo.example/services/cpfb_set.php?cz=2&db=" & db & "&uid=" & _hy(0)
            url &= "&title=" & lstool.CHR_UrlEncode(pp(0))
            url &= "&standard=" & lstool.CHR_UrlEncode(pp(1))
            url &= "&catid=" & lstool.CHR_UrlEncode(pp(2))
            url &= "&quantifier=" & lstool.CHR_UrlEncode(pp(3))
            url &= "&tid=" & lstool.CHR_UrlEncode(pp(4))
            url &= "&keywords=" & lstool.CHR_UrlEncode(pp(5))
            url &= "&thumb=" & lstool.CHR_UrlEncode("services/uploadfile/" & pp(13))
            url &= "&price=" & lstool.CHR_UrlEncode(pp(6))
            url &= "&syvevo_qgsl=" & lstool.CHR_UrlEncode(pp(7))
            url &= "&period=" & lstool.CHR_UrlEncode(pp(8))
            url &= "&content=" & lstool.CHR_UrlEncode(pp(9))
            url &= "&updatetime=" & lstool.CHR_UrlEncode(pp(10))
            url &= "&listorder=" & lstool.CHR_UrlEncode("0")
            url &= "&ybcinid=" & lstool.CHR_UrlEncode(pp(11))
            p = Trim(lstool.GetHTMLPage(url) & "")
            If IsNumeric(p) Then
                If p > 0 Then
                    j = j + 1
                Else
                    bh = bh & pp(12) & "、"
                End If
            Else
                bh = bh & pp(12) & "、"
            End If
        Next
        jg = jg + j
        If bh <> "" Then
            jgerr = jgerr & "以下编码未能更新成功：" & bh & vbCrLf
        End If

    End Sub


    ''' <summary>
    ''' Here column 0 holds a platform id, not a cp.id, so failures are listed by that id.
    ''' </summary>
    Sub dod(ByVal db As Integer, ByVal iid(,) As String)
        'db=0 buy db=1 产品
        Dim url As String, p As String
        Dim i As Integer
        Dim j As Integer = 0

        Dim xsql, xt As String
        Dim bh As String = ""
        For i = 0 To iid.GetUpperBound(0)
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ProgressBar1.Value + onerw)
            url = "http://www.syvevo.example/services/cpfb_set.php?cz=3&db=" & db & "&uid=" & _hy(0) & "&ybcinid=" & iid(i, 0)
            p = Trim(lstool.GetHTMLPage(url) & "")
            ' A failed removal leaves jg short and adds the platform id to jgerr.
            If IsNumeric(p) Then
                If p > 0 Then
                    j = j + 1
                    ' Seconds from 1970-1-1 to Now, measured in local time; every cp row linked to
                    ' the removed id is unlinked and stamped with this value.
                    xt = DateDiff(DateInterval.Second, CDate("1970-1-1"), Now)
                    If db = 0 Then
                        xsql = "update cp set syvevo_sjid=0 , updatetime=" & xt & " where syvevo_sjid=" & iid(i, 0)
                        url = "http://www.syvevo.example/services/cpfb_set_count.php?cz=3&myid=" & iid(i, 0) & "&model=buy"
                    Else
                        xsql = "update cp set syvevo_cpid=0 , updatetime1=" & xt & " where syvevo_cpid=" & iid(i, 0)
                        url = "http://www.syvevo.example/services/cpfb_set_count.php?cz=3&myid=" & iid(i, 0) & "&model=product"
                    End If
                    lstool.GetHTMLPage(url)
                    lstool.SQL_Update(xsql, "0")
                Else
                    bh = bh & iid(i, 0) & "、"
                End If
            Else
                bh = bh & iid(i, 0) & "、"
            End If
        Next
        jg = jg + j
        If bh <> "" Then
            jgerr = jgerr & "以下编号未能删除成功：" & bh & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Uploads each listed file from the thumb folder beside the executable. A missing file is
    ''' skipped without raising jg and without adding to jgerr, so on its own it triggers no failure
    ''' message.
    ''' </summary>
    Sub doup(ByVal iid(,) As String)

        Dim i As Integer
        Dim j As Integer = 0
        For i = 0 To iid.GetUpperBound(0)
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, ProgressBar1.Value + onerw)
            Dim xmm As String
            xmm = Application.StartupPath & "\thumb\" & iid(i, 0)
            If IO.File.Exists(xmm) Then My.Computer.Network.UploadFile(xmm, "http://jxcimg.syvevo.example/uploadfiles.aspx") : j = j + 1
        Next
        jg = jg + j
    End Sub

End Class

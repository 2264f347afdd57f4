' Online jobs: publishing (syvevo_cp → syvevo_fp), member settings (syvevo_hy) and the licence refusals. They
' need the web stand-in (stubs/web), which WebStub starts on the port that http_proxy names.
Public Class OnlineTests
    Implements IDisposable

    ' A member id of its own, so what this run publishes is apart from any other run's.
    Private ReadOnly uid As String = CStr(DateTime.Now.Ticks Mod 100000000)

    ' Each test works on a database of its own (TestEnv.Fresh).
    Public Sub New()
        WebStub.Start()
        TestEnv.Fresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    Private Sub SetMember(ByVal main As EasyJXC.EasyJXC, ByVal id As String, ByVal un As String, ByVal pwd As String)
        main.会员设置ToolStripMenuItem.PerformClick()
        Dim hy As syvevo_hy = main.MdiChildren.OfType(Of syvevo_hy)().Last()
        hy.TextBox1.Text = id
        hy.TextBox2.Text = un
        hy.TextBox3.Text = pwd
        hy.Button1.PerformClick()
    End Sub

    ' Opens 发布管理 (toolbar button 6), the product list.
    Private Shared Function OpenPublish(ByVal main As EasyJXC.EasyJXC) As syvevo_cp
        main.ToolStripButton6.PerformClick()
        Return main.MdiChildren.OfType(Of syvevo_cp)().Last()
    End Function

    ' Edits a product's row of the list: column name, value, …
    Private Shared Sub Edit(ByVal cp As syvevo_cp, ByVal dm As String, ByVal ParamArray cv() As Object)
        Dim r As DataGridViewRow = cp.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(x) x.Cells("dm").Value = dm)
        For i As Integer = 0 To cv.Length - 1 Step 2
            r.Cells(cv(i)).Value = cv(i + 1)
        Next
    End Sub

    ' Saves the list and opens the upload (上传); its count of tasks and the message of running them.
    Private Shared Function Upload(ByVal main As EasyJXC.EasyJXC, ByVal cp As syvevo_cp) As String()
        cp.Button2.PerformClick()
        Dim fp As syvevo_fp = main.MdiChildren.OfType(Of syvevo_fp)().Last()
        Dim r As New List(Of String) From {fp.Label11.Text}
        If fp.Button1.Enabled Then r.AddRange(Boxes(Sub() fp.Button1.PerformClick()))
        fp.Close()
        Return r.ToArray()
    End Function

    Private Shared Function Cp(ByVal col As String, ByVal dm As String) As String
        Return lstool.SQL_Select_One_Values("select " & col & " from cp where dm=@p0", "0", True, {dm})
    End Function

    ' What the platform holds for this member: db 0 buy listings, 1 products (id, update time).
    Private Function Platform(ByVal db As Integer) As String
        Return Text.RegularExpressions.Regex.Replace(lstool.GetHTMLPage("http://www.syvevo.example/services/cpfb_get.php?db=" & db & "&uid=" & uid), ">\s+<", "><")
    End Function

    <Fact>
    Public Sub PublishWhatTheProductListTicks()
        Dim main As EasyJXC.EasyJXC = SignIn()
        lstool.SQL_Update("insert into cp(dm,mc) values('P1','甲'),('P2','乙')", "0")
        Dim th As String = Path.Combine(Application.StartupPath, "thumb", uid & ".png")
        File.WriteAllBytes(th, {1, 2, 3})
        Try
            ' Without member settings the platform takes no listing; the thumbnail is uploaded all the same.
            Dim list As syvevo_cp = OpenPublish(main)
            Edit(list, "P1", "sx3", True, "price", 5, "thumb", uid & ".png")
            Assert.Equal({"2", "有：1个任务更新失败！"}, Upload(main, list))

            SetMember(main, uid, "shop", "secret")
            Edit(list, "P2", "sx2", True, "price", 8)
            Assert.Equal({"3", "更新任务全部执行完毕！"}, Upload(main, list))
            Assert.Equal("8", Cp("price", "P2"))
            Assert.Contains("<ybcinid>" & Cp("syvevo_sjid", "P1") & "</ybcinid><upt>" & Cp("updatetime", "P1") & "</upt>", Platform(0))
            Assert.Contains("<ybcinid>" & Cp("syvevo_cpid", "P2") & "</ybcinid><upt>" & Cp("updatetime1", "P2") & "</upt>", Platform(1))

            ' A change saved a second later is sent as an update; an unticked listing is removed.
            Threading.Thread.Sleep(1000)
            Edit(list, "P2", "price", 9)
            Edit(list, "P1", "sx3", False)
            Assert.Equal({"2", "更新任务全部执行完毕！"}, Upload(main, list))
            Assert.DoesNotContain("<ybcinid>", Platform(0))
            Assert.Contains("<upt>" & Cp("updatetime1", "P2") & "</upt>", Platform(1))
            Assert.Equal({"0"}, Upload(main, list))
        Finally
            File.Delete(th)
        End Try
    End Sub

    ' Member settings are kept for the next sign-in, which asks the membership service: it finds no
    ' member, so the program stays unregistered.
    <Fact>
    Public Sub MemberSettingsReachTheNextSignInWhichIsRefused()
        Dim main As EasyJXC.EasyJXC = SignIn()
        ' Without a member id, 软件注册 opens the member settings instead.
        Assert.Contains("请首先设置会员信息，正确无误后，软件才允许注册！", Boxes(Sub() main.ToolStripMenuItem26.PerformClick()))
        Assert.Single(main.MdiChildren.OfType(Of syvevo_hy)())
        SetMember(main, uid, "shop", "pass word")
        ' With one, 软件注册 opens registration, which takes no made-up code.
        Assert.Empty(Boxes(Sub() main.ToolStripMenuItem26.PerformClick()))
        Dim reg As sys_reg = main.MdiChildren.OfType(Of sys_reg)().Single()
        Assert.True(reg.Button5.Enabled)
        reg.MaskedTextBox1.Text = "AAAAA-AAAAA-AAAAA-AAAAA-AAAAA-AAAAA"
        Assert.Equal({"注册码错误"}, Boxes(Sub() reg.Button5.PerformClick()))
        main.Dispose()

        Dim seen As New List(Of String)
        SignIn(seen:=seen)
        Assert.Equal({uid, "shop", "pass word"}, _hy)
        Assert.Equal({"www.syvevo.com网上会员不存在，或会员密码出错！"}, seen)
        Assert.False(_reged)
    End Sub

    ' The seldalia edition asks the licence service at sign-in (getreg.aspx, reached when the ping
    ' of its host answers: the run maps www.seldalia.com to this machine). It refuses, so the stored
    ' registration code is wiped and the program stays unregistered.
    <Fact>
    Public Sub LicenceServiceRefusesAtSignIn()
        Dim ds As New DataSet
        ds.ReadXml("valdalorrun.xml")
        ds.Tables(0).Rows(0)("host") = lstool.Encrypt("www.seldalia.com", "&%!@?,:*")
        ds.WriteXml("valdalorrun.xml")
        lstool.SQL_Update("update valdalor set reg=@p0", "0", {"ABCDE"})

        Dim seen As New List(Of String)
        SignIn(seen:=seen)
        Assert.True(_seldalia)
        Assert.Equal("", lstool.SQL_Select_One_Values("select reg from valdalor", "0"))
        Assert.False(_reged)
        Assert.Equal({"软件尚未注册，欢迎注册使用本软件！"}, seen)
    End Sub

    ' Sign-in and 关于本软件 show the welcome picture with the company and the user's store contact.
    <Fact>
    Public Sub WelcomeShowsCompanyAndStoreContact()
        lstool.SQL_Update("update wd set dz=@p0, dh=@p1 where zl=0 and dm=1", "0", {"中山路1号", "12345"})
        Dim main As EasyJXC.EasyJXC = SignIn()
        Dim text As String = "我的公司" & vbCrLf & "地址：中山路1号" & vbCrLf & "电话：12345"
        Assert.Equal(text, Application.OpenForms.OfType(Of welcome)().Single().Label1.Text)
        main.关于本软件ToolStripMenuItem.PerformClick()
        Dim w As welcome = main.MdiChildren.OfType(Of welcome)().Single()
        Assert.Equal(text, w.Label1.Text)
        Assert.NotNull(w.PictureBox1.Image)
    End Sub
End Class

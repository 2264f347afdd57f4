' Online jobs: publishing (syvevo_fp), member settings (syvevo_hy) and the licence refusals. They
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

    ' Opens 发布管理 (toolbar button 6) and gives the screen, its task count shown.
    Private Shared Function OpenPublish(ByVal main As EasyJXC.EasyJXC) As syvevo_fp
        main.ToolStripButton6.PerformClick()
        Return main.MdiChildren.OfType(Of syvevo_fp)().Last()
    End Function

    Private Shared Function Cp(ByVal col As String, ByVal dm As String) As String
        Return lstool.SQL_Select_One_Values("select " & col & " from cp where dm=@p0", "0", True, {dm})
    End Function

    <Fact>
    Public Sub PublishUpdateAndRemoveFollowThePlatform()
        Dim main As EasyJXC.EasyJXC = SignIn()
        SetMember(main, uid, "shop", "secret")
        ' A buy listing (sx3, platform list 0) and a product (sx2, list 1), neither with a thumbnail.
        lstool.SQL_Update("insert into cp(dm,mc,sx3,updatetime) values('P1','甲',1,100)", "0")
        lstool.SQL_Update("insert into cp(dm,mc,sx2,updatetime,updatetime1) values('P2','乙',1,100,200)", "0")

        Dim fp As syvevo_fp = OpenPublish(main)
        Assert.Equal("2", fp.Label11.Text)
        Assert.Equal({"更新任务全部执行完毕！"}, Boxes(Sub() fp.Button1.PerformClick()))
        Dim sjid As String = Cp("syvevo_sjid", "P1")
        Dim cpid As String = Cp("syvevo_cpid", "P2")
        Assert.True(Val(sjid) > 0 And Val(cpid) > 0)
        fp.Close()

        ' Change the product, take the listing off: one update, one removal.
        lstool.SQL_Update("update cp set updatetime1=300 where dm='P2'", "0")
        lstool.SQL_Update("update cp set sx3=0 where dm='P1'", "0")
        fp = OpenPublish(main)
        Assert.Equal("2", fp.Label11.Text)
        Assert.Equal({"更新任务全部执行完毕！"}, Boxes(Sub() fp.Button1.PerformClick()))
        Assert.Equal("0", Cp("syvevo_sjid", "P1"))
        Assert.Equal(cpid, Cp("syvevo_cpid", "P2"))
        fp.Close()

        fp = OpenPublish(main)
        Assert.Equal("0", fp.Label11.Text)
        Assert.False(fp.Button1.Enabled)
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

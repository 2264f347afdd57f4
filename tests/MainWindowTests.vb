' The start (login) and the main window: refusal, the rights an unregistered copy keeps, and exit.
Public Class MainWindowTests
    Implements IDisposable

    Public Sub New()
        ' Each test starts on a fresh database, because xUnit makes a new instance per test.
        TestEnv.Fresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes every window after each test so no form carries over to the next.
        CloseAll()
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefusedAndTheSignInCounts()
        Dim seen As New List(Of String)
        ' SignIn returns Nothing on refusal; seen collects the texts of the message boxes shown.
        Assert.Null(SignIn(pwd:="wrong", seen:=seen))
        Assert.Equal({"用户名或口令错误!"}, seen)
        ' The login form stays visible for another try.
        Assert.True(Application.OpenForms.OfType(Of login)().Single().Visible)
        Dim main = SignIn()
        Assert.StartsWith("EasyJXC进销存------", main.Text)
        ' cs reads 1 after one refused and one accepted sign-in, so only the accepted one counts.
        Assert.Equal("1", lstool.SQL_Select_One_Values("select cs from users where un='admin'", "0"))
        Assert.True(File.Exists("cpdm.xml") And File.Exists("dq.xml"))
    End Sub

    <Fact>
    Public Sub AnUnregisteredCopyLosesItsBusinessRightsPastFifteenProducts()
        ' Fifteen products keep the business menus enabled; the sixteenth, added next, disables
        ' them on the next sign-in.
        For i = 1 To 15
            lstool.SQL_Update("insert into cp(dm,mc) values(@p0,'p')", "0", {"P" & i})
        Next
        Dim main = SignIn()
        Assert.True(main.采购入库ToolStripMenuItem.Enabled And main.销售ToolStripMenuItem1.Enabled)
        lstool.SQL_Update("insert into cp(dm,mc) values('P16','p')", "0")
        main = SignIn()
        Assert.False(main.采购入库ToolStripMenuItem.Enabled Or main.销售ToolStripMenuItem1.Enabled Or main.收销售货款ToolStripMenuItem.Enabled)
        Assert.False(_reged)
    End Sub

    <Fact>
    Public Sub PayablesFollowThePurchaseRightsNotTheGoodsRight()
        For Each u In {"goods q1", "back q3"}
            ' The first word is the user's name; the second is the rights column set to 1, q1 for
            ' goods and q3 for back.
            lstool.SQL_Update("insert into users(name,un,pwd,wd,ck," & u.Split(" ")(1) & ") values(@p0,@p0,@p1,1,1,1)", "0", {u.Split(" ")(0), lstool.Encrypt_HashPassword("pass1234")})
        Next
        Assert.False(SignIn("goods", "pass1234").应付款ToolStripMenuItem.Enabled)
        Assert.True(SignIn("back", "pass1234").应付款ToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub ExitAsksFirstAndNoKeepsTheWindow()
        Dim main = SignIn()
        ' Boxes clicks Exit, answers No and returns the prompts it saw; exactly one confirmation
        ' is expected.
        Assert.Equal({"是否真要退出系统?"}, Boxes(AddressOf main.退出ToolStripMenuItem1.PerformClick, DialogResult.No))
        Assert.False(main.IsDisposed)
    End Sub
End Class

' Base-data screens (dm_edit, dm_ext, dm_wldw, dm_wd, user_edit, set_sys), opened from the main
' window's menus: what each saves is what the screens that read it show, and their refusals.
Public Class BaseDataTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of the class for each test, so TestEnv.Fresh runs before every
    ''' test and each one starts from the same data.
    ''' </summary>
    Public Sub New()
        TestEnv.Fresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>
    ''' Items are compared by GetItemText, so a bound list is checked by the text it displays and
    ''' not by the underlying row objects.
    ''' </summary>
    Private Shared Function Items(ByVal cb As ComboBox) As List(Of String)
        Return cb.Items.Cast(Of Object)().Select(Function(o) cb.GetItemText(o)).ToList()
    End Function

    <Fact>
    Public Sub UnitAddedIsOfferedOnTheProductScreen()
        Dim main = SignIn()
        Dim d = Open(Of dm_edit)(main, main.ToolStripMenuItem11)
        Assert.Equal("计量单位", d.Text)
        d.TextBox2.Text = "箱"
        d.Button2.PerformClick()
        Assert.Contains("箱", Items(Open(Of dm_cp)(main, main.商品维护ToolStripMenuItem).ComboBox1))
    End Sub

    <Fact>
    Public Sub DetailFieldSwitchedOnInSettingsGetsItsChoiceList()
        Dim main = SignIn()
        Dim s = Open(Of set_sys)(main, main.系统设置ToolStripMenuItem)
        s.DataGridView1(1, 0).Value = "颜色"
        s.DataGridView1(2, 0).Value = True
        ' save() is expected to return an empty string on success and a refusal message otherwise.
        ' Signing in again afterwards makes the next screens read the setting as it was stored.
        Assert.Equal("", s.save())
        main = SignIn()
        Dim x = Open(Of dm_ext)(main, main.ToolStripMenuItem13)
        x.TextBox1.Text = "红"
        x.Button2.PerformClick()
        Dim cp = Open(Of dm_cp)(main, main.商品维护ToolStripMenuItem)
        Assert.Equal("颜色：", cp.Label25.Text)
        Assert.Contains("红", Items(cp.ComboBox4))
    End Sub

    <Fact>
    Public Sub NewCustomerBecomesTheDefaultCustomerOfASale()
        Dim main = SignIn()
        Dim w = Open(Of dm_wldw)(main, main.ToolStripMenuItem7)
        w.TextBox1.Text = "c01"
        w.TextBox2.Text = "张三商店"
        w.Button2.PerformClick()
        Dim s = Open(Of set_sys)(main, main.系统设置ToolStripMenuItem)
        ' The default customer is chosen by its code through SelectedValue. The sale screen later
        ' shows that code in TextBox2.
        s.ComboBox1.SelectedValue = "c01"
        Assert.Equal("", s.save())
        main = SignIn()
        Assert.Equal("c01", Open(Of sp_in)(main, main.销售ToolStripMenuItem1).TextBox2.Text)
    End Sub

    <Fact>
    Public Sub NewWarehouseIsOfferedOnAReceipt()
        Dim main = SignIn()
        Dim w = Open(Of dm_wd)(main, main.仓库设置ToolStripMenuItem1)
        Assert.Equal("仓库设置", w.Text)
        w.TextBox1.Text = "2"
        w.TextBox2.Text = "分仓"
        w.Button2.PerformClick()
        Assert.Contains("分仓", Items(Open(Of sp_in)(main, main.采购入库ToolStripMenuItem).ComboBox1))
    End Sub

    <Fact>
    Public Sub NewEmployeeSignsInWithTheRightsGiven()
        Dim main = SignIn()
        Dim u = Open(Of user_edit)(main, main.员工管理ToolStripMenuItem)
        u.TextBox1.Text = "李四"
        u.TextBox2.Text = "li"
        u.TextBox3.Text = "pw123456"
        u.CheckedListBox1.SetItemChecked(2, True)     ' 采购: q2, read as _q3
        u.Button2.PerformClick()
        main = SignIn("li", "pw123456")
        ' After signing in as "li", element 1 of _users is expected to hold the display name that
        ' was entered in TextBox1.
        Assert.Equal("李四", _users(1))
        Assert.True(main.采购入库ToolStripMenuItem.Enabled)
        Assert.False(main.员工管理ToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub SystemFlagReachesTheNextSignIn()
        Dim main = SignIn()
        Assert.True(main.商品期初结存ToolStripMenuItem.Enabled)
        Dim s = Open(Of set_sys)(main, main.系统设置ToolStripMenuItem)
        s.CheckedListBox1.SetItemChecked(3, True)     ' defset character 4, read as _dq3
        Assert.Equal("", s.save())
        main = SignIn()
        Assert.True(_dq3)
        ' The menu item was enabled before, so this checks that the stored flag, once read at
        ' sign-in, disables it.
        Assert.False(main.商品期初结存ToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub ScreensRefuseEmptyNamesAndTakenCodes()
        Dim main = SignIn()
        Dim d = Open(Of dm_edit)(main, main.ToolStripMenuItem11)
        ' One screen instance is reused, so each save sees the fields left by the step before. "个"
        ' is expected to exist already in the fresh data.
        Assert.Equal("名称不能为空!", d.save())
        d.TextBox2.Text = "个"
        Assert.Equal("编码或名称已存在!", d.save())
        Dim w = Open(Of dm_wldw)(main, main.ToolStripMenuItem3)
        w.TextBox1.Text = "0001"                      ' a customer's code, taken for suppliers too
        w.TextBox2.Text = "x"
        Assert.Equal("编码已存在!", w.save())
        w.TextBox1.Text = "sys_x"
        Assert.Equal("编码已存在!", w.save())
        Dim s = Open(Of dm_wd)(main, main.门店设置ToolStripMenuItem)
        s.TextBox1.Text = "a"
        s.TextBox2.Text = "x"
        ' The integer check comes before the duplicate check, so "a" gets the format message, and
        ' "1" then reaches the existing-code refusal.
        Assert.Equal("编码应为整数!", s.save())
        s.TextBox1.Text = "1"
        Assert.Equal("编码已存在!", s.save())
        Dim u = Open(Of user_edit)(main, main.员工管理ToolStripMenuItem)
        u.TextBox1.Text = "x"
        u.TextBox2.Text = "admin"
        Assert.Equal("登录名已存在!", u.save())
        Dim c = Open(Of set_sys)(main, main.系统设置ToolStripMenuItem)
        c.TextBox1.Text = ""
        Assert.Equal("单位名称不能为空!", c.save())
        ' These counts check that none of the refused saves wrote a row: there is still exactly
        ' one '个' unit and one wd row with zl=0.
        Assert.Equal("1", lstool.SQL_Select_One_Values("select count(*) from dm where mc='个'", "0", True))
        Assert.Equal("1", lstool.SQL_Select_One_Values("select count(*) from wd where zl=0", "0", True))
    End Sub
End Class

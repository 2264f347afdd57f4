' Printing and export: a saved document (F8) and a query screen's grid printed as a user prints
' them, through the Excel stand-in's preview and its print button to the printer (CUPS with
' cups-pdf, pages in ~/PDF), and a screen's export read back from its file.
Public Class PrintTests
    Private ReadOnly y As String

    Public Sub New()
        TestEnv.Fresh()
        _net = lstool.LanStat()
        y = lstool.SQL_Select_One_Values("select yyyy from valdalor", "0", True)
        _yyyy = y : _yyyy0 = y : _userwd = 1 : _syswd = False
        _dw = New String(21) {} : _dw(1) = "测试商行"
    End Sub

    Private Function Sheet(ByVal name As String) As String()()
        Return File.ReadAllLines(_tmpps & name).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
    End Function

    Private ReadOnly pdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Private Function Pdfs() As String()
        Return If(Directory.Exists(pdfDir), Directory.GetFiles(pdfDir, "*.pdf"), New String() {})
    End Function

    ' The text of the PDFs that appear in ~/PDF beside the ones in before and hold mark, waiting
    ' up to a minute for n of them (cups-pdf writes them after the job has gone).
    Private Function NewPdfs(ByVal before As String(), ByVal mark As String, ByVal n As Integer) As String()
        Dim found As String() = {}
        For t = 1 To 120
            found = Pdfs().Except(before).Select(AddressOf PdfText).Where(Function(x) x.Contains(mark)).ToArray()
            If found.Length >= n Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Return found
    End Function

    ' Presses the print button (the toolbar's first) of each open print preview, then closes it.
    Private Sub PressPrint()
        For Each dlg In Application.OpenForms.OfType(Of PrintPreviewDialog)().ToArray()
            Dim tb = dlg.Controls.OfType(Of ToolBar)().Single()
            GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tb, {New ToolBarButtonClickEventArgs(tb.Buttons(0))})
            dlg.Dispose()
        Next
    End Sub

    Private Function PdfText(ByVal f As String) As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim s = p.StandardOutput.ReadToEnd() : p.WaitForExit()
        Return s
    End Function

    <Fact>
    Public Sub DocumentOfTwelveLinesPrintsTwoPagesOfTenWithSubtotalThenSettlementAndTotal()
        ' F8 on a saved purchase receipt: pntpz → pntpz1 a page, dj_pnt.h = 10 lines each.
        Dim bh As String = "A011" & y & "0100001"
        lstool.SQL_Update("insert into dw(dm,dwmc,dz,dh,zl) values('t_s','供货商甲','某路1号','5550001',1)", "0")
        For i = 1 To 3
            lstool.SQL_Update("insert into cp(dm,mc,xh,jldw) values('t_p" & i & "','商品" & i & "','X" & i & "','个')", "0")
        Next
        For i = 1 To 12
            lstool.SQL_Update("insert into jxc" & y & "(m,wd,ck,bh,cp,dw,ydj,sl0,dj0,jg0,ry1,ry2,ry3) values(1,1,1,'" & bh & "','t_p" & (i Mod 3 + 1) & "','t_s','Y9'," & i & ",2," & 2 * i & ",'张三','李四','王五')", "0")
        Next
        lstool.SQL_Update("insert into wlz" & y & "(m,wd,bh,dw,hk,zk,jf,df,yg) values(1,1,'" & bh & "','t_s',156,0,156,100,56)", "0")
        Dim before As String() = Pdfs()

        ' A preview a page; each prints when its print button is pressed.
        pntpz(bh)
        PressPrint()

        ' The working copy holds the last page: header, lines 11 and 12, blank rows, then the total.
        Dim s = Sheet("dj_pnt.xls")
        Assert.Equal(16, s.Length)
        Assert.Equal({"供货商甲", "测试商行"}, {s(0)(1), s(0)(2)})
        Assert.Equal("采购入库单", s(1)(2))
        Assert.Equal(bh & "(2/2)", s(2)(7))
        Assert.Equal({"代码", "名称", "型号", "单位", "数量", "单价", "金额", "备注"}, s(3))
        Assert.Equal({"t_p3", "商品3", "X3", "个", "11", "2", "22"}, s(4).Take(7))
        Assert.Equal({"t_p1", "商品1", "X1", "个", "12", "2", "24"}, s(5).Take(7))
        Assert.True(s.Skip(6).Take(8).All(Function(r) String.Join("", r) = ""))
        Assert.Equal("货款：156  折扣：0  应付：156  实付：100  欠款：56", s(14)(0))
        Assert.Equal({78.0, 156.0}, {Val(s(14)(4)), Val(s(14)(6))})
        Assert.Equal("采购：张三   收货：李四   记帐：王五", s(15)(5))

        ' Both pages reach the printer; the first ends on the subtotal of its ten lines.
        Dim pages = NewPdfs(before, bh, 2).OrderBy(Function(t) t.Contains("(2/2)")).ToArray()
        Assert.Equal(2, pages.Length)
        Assert.Contains(bh & "(1/2)", pages(0))
        Assert.Matches("小计\s+55\s+110", pages(0))
        Assert.Contains(bh & "(2/2)", pages(1))
        Assert.Contains("欠款：56", pages(1))
    End Sub

    <Fact>
    Public Sub DocumentQueryPrintsItsRowsAndTotal()
        ' seek_dj1 (单据查询): 查询 (Button1), 打印 (Button3), then the preview's print button.
        Dim bh As String = "K011" & y & "0100001"
        lstool.SQL_Update("insert into dw(dm,dwmc,zl) values('t_c','客户丙',0)", "0")
        lstool.SQL_Update("insert into jxc" & y & "(m,wd,ck,bh,dw,sl1,jg1) values(1,1,1,'" & bh & "','t_c',3,45)", "0")
        Dim before As String() = Pdfs()
        Dim f As New seek_dj1
        f.Show()
        f.ComboBox2.SelectedIndex = 0   ' 全年
        f.Button1.PerformClick()
        f.Button3.PerformClick()
        PressPrint()
        f.Close()

        Dim page = NewPdfs(before, bh, 1).Single()
        Assert.Contains("单据查询", page)
        Assert.Matches(bh & ".*客户丙\s+1\s+0\s+0\s+3\s+45", page)
        Assert.Matches("合 计 ===\s+1\s+0\s+0\s+3\s+45", page)
    End Sub

    <Fact>
    Public Sub ReceivablesExportWritesEveryCustomerAndTheTotalRow()
        ' seek_wlz (receivables), 导出 (Button5): out2xls to _tmpps.
        lstool.SQL_Update("insert into dw(dm,dwmc,dz,dh,lxr,yg,zl) values('t_c1','客户甲','东路2号','5550002','赵',10.5,0)", "0")
        lstool.SQL_Update("insert into dw(dm,dwmc,dz,dh,lxr,yg,zl) values('t_c2','客户乙','','','',4,0)", "0")
        Dim f As New seek_wlz
        f.thiszl(0)
        f.Show()
        f.Button5.PerformClick()
        f.Close()

        Dim s = Sheet("导出_应收帐款余额表.xls")
        ' The screen starts with zero balances left out (CheckBox2), so 0001 零售客户 is not there.
        Assert.Equal({"dm", "dwmc", "dz", "dh", "lxr", "yg"}, s(0))
        Assert.Equal({"t_c1", "客户甲", "东路2号", "5550002", "赵", "10.5"}, s(1))
        Assert.Equal({"t_c2", "客户乙"}, s(2).Take(2))
        Assert.Equal({"", "===  合 计  ===", "", "", "", "14.5"}, s(3))
        Assert.Equal(4, s.Length)
    End Sub
End Class

' The screens, opened from the main window's menus and used as a person would.
Public Class ScreensTests
    Implements IDisposable
    Private main As EasyJXC.EasyJXC

    Public Sub New()
        TestEnv.Fresh()
        ' The second warehouse, dm 2, is what the stock test expects alone after choosing index 2
        ' of ComboBox2.
        Sql("insert into wd(zl,dm,mc) values(1,2,'二仓')")
        Sql("insert into dw(dm,dwmc,zl) values('C02','客户二',0),('S01','供应一',1)")
        ' Category 2 (饼干, sn 41) sits under 1 (食品), and 3 (饮料) is a second root. The tree test
        ' relies on 饼干 being 食品's first child.
        Sql("insert into dm_tree(id,zl,fatherid,mc,sn) values(1,0,0,'食品',0),(2,0,1,'饼干',41),(3,0,0,'饮料',0)")
        Sql("insert into cp(dm,mc,fl) values('P1','饼一',2),('P2','水一',3)")
        ' The stock screen sums these rows: quantities 10 + 5 + 4 = 19, and amounts per category
        ' 20 + 10 = 30 for P1 (饼干) and 10 for P2 (饮料), 40 in all.
        Sql("insert into cp_my(ck,cpdm,kcsl,kcjg) values(1,'P1',10,20),(2,'P1',5,10),(1,'P2',4,10)")
        ' This names the ext2 column; the product test then expects TextBox14's text to be stored
        ' in cp.ext2.
        Sql("update cp_ext set mc='产地' where dm='ext2'")
        ' Sign-in comes only after every row is in place, and SignIn closes any window still open.
        main = SignIn()
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards. Each test therefore
    ''' gets its own working directory and leaves no window behind for the next test's Open or
    ''' SignIn.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>
    ''' Every direct lstool call in these tests passes "0" as the second argument, and Q hands back
    ''' one value as text for the assertions.
    ''' </summary>
    Private Shared Sub Sql(ByVal s As String)
        lstool.SQL_Update(s, "0")
    End Sub

    Private Shared Function Q(ByVal s As String) As String
        Return lstool.SQL_Select_One_Values(s, "0")
    End Function

    ' The screen's own handler of a (double) click on grid row r or on tree node n.
    Private Shared Sub Fire(ByVal f As Form, ByVal handler As String, ByVal e As EventArgs)
        ' The handler is found by name among the form's non-public instance methods and called
        ' with the form as sender. A misspelt name returns Nothing, so the call fails with
        ' NullReferenceException.
        f.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f, e})
    End Sub

    Private Shared Sub Row(ByVal f As Form, ByVal g As DataGridView, ByVal r As Integer, ByVal handler As String)
        ' Moving the current cell first means a handler that reads the grid's current row sees row
        ' r, as well as the row index in e. Column 1 must exist.
        g.CurrentCell = g(1, r)
        Fire(f, handler, New DataGridViewCellEventArgs(1, r))
    End Sub

    Private Shared Sub Node(ByVal f As Form, ByVal n As TreeNode, ByVal handler As String)
        ' A single left click at (0,0) is enough for a handler that reads e.Node.
        Fire(f, handler, New TreeNodeMouseClickEventArgs(n, MouseButtons.Left, 1, 0, 0))
    End Sub

    Private Shared Function Col(ByVal g As DataGridView, ByVal c As String) As String
        ' Values are joined in row order with commas, total rows included. An empty last cell
        ' gives the trailing comma seen in "二仓," and "C02,".
        Return String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(c).FormattedValue))
    End Function

    <Fact>
    Public Sub ReceiptMovesTheCustomersBalanceAndAnEditKeepsItsNote()
        Dim f = Open(Of hk_sz)(main, main.收销售货款ToolStripMenuItem)
        ' Button1 starts a new entry.
        f.Button1.PerformClick()
        Assert.False(f.Button6.Enabled)                                  ' a new entry has nothing to delete
        Boxes(Sub()
                  ' Moving focus away from the partial name "二" fills LsDataGridViewdw with
                  ' matches, and its first row is then picked by double-click.
                  f.TextBox2.Text = "二" : f.TextBox2.Focus() : f.TextBox5.Focus()
                  Row(f, f.LsDataGridViewdw, 0, "LsDataGridViewdw_CellDoubleClick")
                  f.TextBox5.Text = "12.5" : f.TextBox11.Text = "定金" : f.Button5.PerformClick()
                  f.Button1.PerformClick()
                  ' The second entry types the code directly instead of going through the grid.
                  f.TextBox2.Text = "C02" : f.TextBox5.Text = "7" : f.Button5.PerformClick()
              End Sub)
        ' Two receipts and a total row: 12.5 + 7 = 19.5.
        Assert.Equal("12.5,7,19.5", Col(f.DataGridView1, "df"))
        ' Only the amount of the loaded row changes, so the note must come from the stored row.
        Row(f, f.DataGridView1, 0, "DataGridView1_DoubleClick")
        f.TextBox5.Text = "20"
        Boxes(AddressOf f.Button5.PerformClick)
        Assert.Equal("定金", Q("select bz from wlz" & _yyyy & " where df=20"))
        Row(f, f.DataGridView1, 1, "DataGridView1_DoubleClick")
        ' After the edit the receipts are 20 + 7 = 27, shown as -27 receivable.
        Fire(f, "Labeldw_Click", EventArgs.Empty)
        Assert.EndsWith("应收金额：-27", f.Label38.Text)
        Boxes(AddressOf f.Button6.PerformClick, DialogResult.Yes)
        ' Deleting the 7 receipt leaves only the 20 one, so the balance goes from -27 to -20.
        Assert.Equal("-20", Q("select yg from dw where dm='C02'"))
        Assert.Equal("20,20", Col(f.DataGridView1, "df"))
    End Sub

    <Fact>
    Public Sub OtherIncomeIsListedByClassWithATotal()
        ' These are two income classes of kind 5. The expense row below must not appear in any
        ' listing.
        Sql("insert into dm(zl,mc) values(5,'租金'),(5,'利息')")
        Sql("insert into szz" & _yyyy & "(m,wd,sfzl,jg1) values(" & _mm & ",1,'房租',70)")   ' an expense
        Dim f = Open(Of qtsz)(main, main.其他收入ToolStripMenuItem)
        Boxes(Sub()
                  ' Val stops at the colon and gives the class index (1, 2, 2), and Substring(2)
                  ' gives the amount. So "1:1,000" is 1000 in class 1, and 30 and 9.5 go to class
                  ' 2.
                  For Each a In {"1:1,000", "2:30", "2:9.5"}
                      f.Button1.PerformClick() : f.ComboBox1.SelectedIndex = Val(a) : f.TextBox5.Text = a.Substring(2) : f.Button5.PerformClick()
                  Next
              End Sub)
        ' Listing one class shows only the two class 2 entries and their total.
        f.ListBox1.SelectedIndex = 1
        ' Changing 30 to 40 makes the total 40 + 9.5 = 49.5.
        Row(f, f.DataGridView1, 0, "DataGridView1_CellDoubleClick")
        f.TextBox5.Text = "40"
        Boxes(AddressOf f.Button5.PerformClick)
        Assert.Equal("利息,利息, 合 计 ", Col(f.DataGridView1, "sfzl"))
        Assert.Equal("40,9.5,49.5", Col(f.DataGridView1, "jg"))
        Row(f, f.DataGridView1, 1, "DataGridView1_CellDoubleClick")
        Boxes(AddressOf f.Button6.PerformClick, DialogResult.Yes)
        Assert.Equal("40,40", Col(f.DataGridView1, "jg"))
        ' Button3 lists every class: 1000 + 40 = 1040, with the 70 expense absent.
        f.Button3.PerformClick()
        Assert.Equal("1000,40,1040", Col(f.DataGridView1, "jg"))
    End Sub

    <Fact>
    Public Sub OpeningPayableSetsAndMovesTheSuppliersBalance()
        Dim f = Open(Of wlz_qcjc)(main, main.期初应付款ToolStripMenuItem)
        Boxes(Sub()
                  ' Focus leaving the partial name runs the lookup, and Button8 takes the match
                  ' before the amount is saved.
                  f.TextBox1.Text = "供" : f.TextBox1.Focus() : f.TextBox2.Focus()
                  f.Button8.PerformClick()
                  f.TextBox2.Text = "1,500" : f.Button1.PerformClick()
              End Sub)
        Assert.Equal("1500", Q("select yg from dw where dm='S01'"))
        Row(f, f.DataGridView1, 0, "DataGridView1_CellDoubleClick")
        f.TextBox2.Text = "300"
        ' An edit replaces the balance rather than adding to it: the result is 300, not 1500 + 300
        ' = 1800.
        Boxes(AddressOf f.Button1.PerformClick)
        Assert.Equal("300", Q("select yg from dw where dm='S01'"))
    End Sub

    <Fact>
    Public Sub OpeningFundsAreSavedFromTheGrid()
        Dim f = Open(Of qczj)(main, main.期初资金余额ToolStripMenuItem)
        f.DataGridView2.CurrentCell = f.DataGridView2("yg", 0)
        ' The value goes in through the cell's editing control, as typing would. Button6 must
        ' carry it to the wd row with zl 0 and show one message.
        f.DataGridView2.BeginEdit(True)
        f.DataGridView2.EditingControl.Text = "1234.5"
        Assert.Equal({"保存成功！"}, Boxes(AddressOf f.Button6.PerformClick))
        Assert.Equal("1234.5", Q("select yg from wd where zl=0"))
    End Sub

    <Fact>
    Public Sub StockByWarehouseAndTotalsByCategory()
        Dim f = Open(Of seek_kc)(main, main.ToolStripMenuItem25)
        Assert.EndsWith(",19", Col(f.DataGridView1, "kcsl"))
        ' Index 2 of ComboBox2 narrows the query to the second warehouse.
        f.Button2.PerformClick() : f.ComboBox2.SelectedIndex = 2 : f.Button1.PerformClick()
        Assert.Equal("二仓,", Col(f.DataGridView1, "ckmc"))
        f.Button2.PerformClick() : f.Button6.PerformClick() : f.RadioButton3.Checked = True : f.Button3.PerformClick()
        ' There is one row per category holding stock, then the total; 食品 itself holds no product.
        Assert.Equal("饮料,饼干,===  合 计  ===", Col(f.DataGridView1, "hm"))
        Assert.Equal("10,30,40", Col(f.DataGridView1, "jg"))
    End Sub

    <Fact>
    Public Sub PartnerMovementsOpenTheirSaleDocument()
        ' The document number is K001 followed by the year, the month and a five-digit sequence.
        Dim k As String = "K001" & _yyyy & _mm & "00001"
        ' The stored balance matches the movement below: 100 charged less 30 paid leaves 70.
        Sql("update dw set yg=70 where dm='C02'")
        Sql("insert into jxc" & _yyyy & "(m,wd,ck,bh,cp,dw,sl1) values(" & _mm & ",1,1,'" & k & "','P1','C02',10)")
        Sql("insert into wlz" & _yyyy & "(m,wd,bh,dw,jf,df,yg) values(" & _mm & ",1,'" & k & "','C02',100,30,70)")
        Dim f = Open(Of seek_wlz)(main, main.应收款ToolStripMenuItem1)
        Assert.Equal("C02,", Col(f.DataGridView1, "dm"))
        Row(f, f.DataGridView1, 0, "DataGridView1_CellDoubleClick")
        ' Double-clicking the partner lists its movements: the sale number, then a total row.
        Assert.Equal(k & ",===合 计===", Col(f.DataGridView2, "bh"))
        Row(f, f.DataGridView2, 0, "DataGridView2_CellDoubleClick")
        Assert.Single(Application.OpenForms.OfType(Of show_dj)())
    End Sub

    <Fact>
    Public Sub NewProductTakesTheCategorysNextCodeAndStockedOnesCannotBeDeleted()
        Dim f = Open(Of dm_cp)(main, main.商品维护ToolStripMenuItem)
        ' The new product's category is picked in TreeView2 as 饼干 under 食品.
        f.Button1.PerformClick()
        Node(f, f.TreeView2.Nodes(0).Nodes(0), "TreeView2_NodeMouseClick")
        f.TextBox2.Text = "饼二" : f.TextBox5.Text = "1,003.5" : f.TextBox14.Text = "北京"
        ' The expected code pairs category id 2 with 42, one past its sn of 41.
        Assert.Equal({"你新建的商品编码为0020042"}, Boxes(AddressOf f.Button5.PerformClick))
        ' The typed "1,003.5" is stored as 1003.5.
        Assert.Equal("北京,1003.5", Q("select ext2||','||xsdj from cp where dm='0020042'"))
        Row(f, f.DataGridView1, 0, "DataGridView1_CellDoubleClick")
        Assert.False(f.Button6.Visible)                                  ' P1 has stock
        ' Row 2 is the new product, which has no stock and may be deleted.
        Row(f, f.DataGridView1, 2, "DataGridView1_CellDoubleClick")
        Boxes(AddressOf f.Button6.PerformClick, DialogResult.Yes)
        Assert.Equal("P1,P2", Col(f.DataGridView1, "dm"))
    End Sub

    <Fact>
    Public Sub CategoryTreeAddsAndDeletesAnUnusedLeafAndRewritesItsFile()
        Dim f = Open(Of dm_tree_edit)(main, main.商品分类ToolStripMenuItem)
        ' The root 食品 picked in TreeView2 becomes the parent of the new 糖果.
        Node(f, f.TreeView2.Nodes(0), "TreeView2_NodeMouseClick")
        f.TextBox1.Text = "糖果"
        f.Button1.PerformClick()
        Assert.Contains("糖果", IO.File.ReadAllText("cpdm.xml"))
        Node(f, f.TreeView1.Nodes(0).Nodes(0), "TreeView1_NodeMouseClick")
        Assert.False(f.Button2.Visible)                                  ' 饼干 holds P1
        ' This marker is expected to be overwritten by the time the delete below finishes.
        Sql("update valdalor set ext1='x'")
        ' 食品's second child is the new 糖果, which no product uses.
        Node(f, f.TreeView1.Nodes(0).Nodes(1), "TreeView1_NodeMouseClick")
        Boxes(AddressOf f.Button2.PerformClick, DialogResult.Yes)
        Assert.DoesNotContain("糖果", IO.File.ReadAllText("cpdm.xml"))
        Assert.NotEqual("x", Q("select ext1 from valdalor"))             ' sign-in rebuilds the trees
        ' Choosing 食品 and then its own child 饼干 as its new parent must be refused, leaving its
        ' fatherid at 0.
        Node(f, f.TreeView1.Nodes(0), "TreeView1_NodeMouseClick")        ' 食品 under its own 饼干
        Node(f, f.TreeView2.Nodes(0).Nodes(0), "TreeView2_NodeMouseClick")
        Assert.Equal({"请选择所属分类"}, Boxes(AddressOf f.Button1.PerformClick))
        Assert.Equal("0", Q("select fatherid from dm_tree where id=1"))
    End Sub

    <Fact>
    Public Sub PasswordChangeRefusesBadInputAndTheNewOneSignsIn()
        Dim f = Open(Of sys_psd)(main, main.ToolStripMenuItem17)
        Dim seen As New List(Of String)
        ' Each entry gives old, new and repeat: a wrong old password, a mismatch, a five-letter
        ' one, a good change, and a second change starting from the password just set.
        For Each t In {"bad newpass99 newpass99", "admin123 newpass99 newpass98", "admin123 short short", "admin123 newpass99 newpass99", "newpass99 newpass77 newpass77"}
            f.TextBox1.Text = t.Split(" ")(0) : f.TextBox2.Text = t.Split(" ")(1) : f.TextBox3.Text = t.Split(" ")(2)
            seen.AddRange(Boxes(AddressOf f.Button1.PerformClick))
        Next
        Assert.Equal({"旧口令错误！", "错误，新口令两次输入没有一致！", "口令必须大于8位！", "口令更改成功！", "口令更改成功！"}, seen)
        main = SignIn()
        Assert.Null(main)
        main = SignIn(pwd:="newpass77")
        Assert.NotNull(main)
    End Sub

    <Fact>
    Public Sub MonthCloseThenYearCloseCarriesBalancesAsMonthZero()
        ' The month is set in the table, then a fresh sign-in makes the program run from month 11
        ' rather than from what the earlier sign-in held.
        Sql("update valdalor set mm='11'")
        main = SignIn()
        Boxes(AddressOf Open(Of ini_next)(main, main.系统跨月ToolStripMenuItem).Button1.PerformClick)
        Assert.Equal("12", Q("select mm from valdalor"))
        Dim n As Integer = CInt(_yyyy) + 1
        ' These are the balances for the year end: C02 nets 50 - 20 = 30, and S01 nets 40 - 40 =
        ' 0.
        Sql("insert into wlz" & _yyyy & "(m,wd,dw,yg) values(0,1,'C02',50),(11,1,'C02',-20),(11,1,'S01',40),(11,1,'S01',-40)")
        main = SignIn()
        ' A second close, from month 12, moves to January of the next year.
        Boxes(AddressOf Open(Of ini_next)(main, main.系统跨月ToolStripMenuItem).Button1.PerformClick)
        Assert.Equal(n & "01", Q("select yyyy||mm from valdalor"))
        ' Only C02 is carried over, with jf and yg of 30; S01's zero balance gives no row.
        Assert.Equal({"C02", "30", "30"}, lstool.SQL_Select_Some_Records("select dw,jf,yg from wlz" & n, "0").Cast(Of String))
        Assert.Equal("0", Q("select count(*) from jxc" & n))
    End Sub

End Class

' sp_in, the document screen, from the menus for each kind: stock (cp_my), lines, accounts (wlz),
' balances (dw.yg) and its checks. Focus changes and keys are raised as the events it handles.
Public Class SpInTests
    Implements IDisposable

    Private ReadOnly main As EasyJXC.EasyJXC
    ''' <summary>
    ''' This holds every message box text in order, plus the message of any exception the screens
    ''' raise on the UI thread. The tests read its last entries.
    ''' </summary>
    Private ReadOnly seen As New List(Of String)
    Private Const NP = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Public Sub New()
        TestEnv.Fresh()
        AddHandler Application.ThreadException, AddressOf Failed             ' not a dialog that waits
        For Each s In {"cp(dm,mc,xsdj,zk) values('P1','Tea',20,10)", "cp(dm,mc,xsdj) values('P2','Cup',8)",
                       "dw(dm,dwmc,zl) values('S1','Supplier',1)", "dw(dm,dwmc,zl) values('C1','Customer',0)"}
            lstool.SQL_Update("insert into " & s, "0")
        Next
        main = SignIn()
    End Sub

    ''' <summary>
    ''' With a ThreadException handler attached, Windows Forms passes exceptions from event handlers
    ''' here instead of showing its own dialog. A failing handler becomes an entry in seen.
    ''' </summary>
    Private Sub Failed(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        seen.Add(e.Exception.Message)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The handler is removed first. Windows are then closed through Boxed, because closing a
        ' screen may ask a question, which is answered Yes.
        RemoveHandler Application.ThreadException, AddressOf Failed
        Boxed(AddressOf CloseAll)
    End Sub

    ' Runs act; its message boxes are kept in seen, a question answered Yes.
    Private Sub Boxed(ByVal act As Action)
        seen.AddRange(Boxes(act, DialogResult.Yes))
    End Sub

    Private Sub Raise(ByVal c As Control, ByVal ev As String, Optional ByVal e As EventArgs = Nothing)
        ' This calls the control's protected On<event> method, which raises the event to the
        ' screen's handlers. CancelEventArgs is the default because Validating needs it, and since
        ' it derives from EventArgs it also serves LostFocus and Click.
        Boxed(Sub() c.GetType().GetMethod("On" & ev, NP).Invoke(c, {If(e, New ComponentModel.CancelEventArgs())}))
    End Sub

    Private Sub Key(ByVal f As sp_in, ByVal k As Keys)
        ' The key goes to the form's own KeyDown, where the screen reacts to F5 and F6.
        Raise(f, "KeyDown", New KeyEventArgs(k))
    End Sub

    Private Function Doc(ByVal item As ToolStripMenuItem, Optional ByVal dw As String = "") As sp_in
        ' Open screens are disposed first so the menu click leaves exactly one MDI child; a second
        ' child would make Single throw.
        Array.ForEach(main.MdiChildren, Sub(f) f.Dispose())
        item.PerformClick()
        Dim d As sp_in = main.MdiChildren.Single()
        ' The partner is typed only when one is given and the box is editable, then confirmed by
        ' LostFocus.
        If dw <> "" And Not d.TextBox2.ReadOnly Then d.TextBox2.Text = dw : Raise(d.TextBox2, "LostFocus")
        For Each cb In {d.ComboBox2, d.ComboBox3}
            ' Where a combo offers more than one item, index 1 is chosen, so every document starts
            ' from the same choice.
            If cb.Items.Count > 1 Then cb.SelectedIndex = 1
        Next
        Return d
    End Function

    ' A line as typed: code, quantity, price, 保存 (Button14).
    Private Sub Add(ByVal f As sp_in, ByVal cp As String, ByVal sl As Decimal, ByVal dj As Decimal)
        ' The events are raised in the order a person leaves each box: the code first, so the
        ' product is known before quantity and price.
        f.TextBox7.Text = cp : Raise(f.TextBox7, "Validating")
        f.TextBox8.Text = sl : f.TextBox9.Text = dj : Raise(f.TextBox9, "LostFocus")
        Boxed(AddressOf f.Button14.PerformClick)
    End Sub

    ' F5, then the settlement panel: discount, paid, 确定 (Button22); the number saved.
    Private Function Settle(ByVal f As sp_in, ByVal zk As Decimal, ByVal paid As Decimal) As String
        Key(f, Keys.F5)
        ' The discount is confirmed by LostFocus before the paid amount is typed.
        f.TextBox21.Text = zk : Raise(f.TextBox21, "LostFocus")
        f.TextBox19.Text = paid
        f.Button22.PerformClick()
        Return f.Button5.Tag
    End Function

    ' A one-line document saved: settled with paid, or straight by F5 (paid -1).
    Private Function Save(ByVal item As ToolStripMenuItem, ByVal dw As String, ByVal cp As String, ByVal sl As Decimal, ByVal dj As Decimal, Optional ByVal paid As Decimal = -1) As String
        Dim f = Doc(item, dw)
        Add(f, cp, sl, dj)
        ' A paid amount of 0 or more goes through the settlement panel with no discount. The -1
        ' default saves by F5 alone.
        If paid >= 0 Then Return Settle(f, 0, paid)
        Key(f, Keys.F5)
        Return f.Button5.Tag
    End Function

    ' A value of the database ("jxc "/"wlz " being this year's tables).
    Private Shared Function N(ByVal sql As String) As String
        ' Table names must be followed by a space, as in "from jxc where" or "count(*) from jxc ",
        ' to be swapped for this year's tables.
        Return lstool.SQL_Select_One_Values("select " & sql.Replace("jxc ", "jxc" & _yyyy & " ").Replace("wlz ", "wlz" & _yyyy & " "), "0", True)
    End Function

    Private Shared Function Stock(ByVal cp As String, Optional ByVal col As String = "kcsl") As String
        ' Only warehouse 1 is read.
        Return N(col & " from cp_my where ck=1 and cpdm='" & cp & "'")
    End Function

    Private Shared Function Owed(ByVal dw As String) As String
        Return N("yg from dw where dm='" & dw & "'")
    End Function

    <Fact>
    Public Sub ReceiptAndSaleMoveStockAtAverageCostAndBalancesAndAreDeletedOrReplacedByNumber()
        Dim a = Doc(main.采购入库ToolStripMenuItem, "S1")
        Add(a, "P1", 10, 5)
        Dim ah As String = Settle(a, 5, 40)                                  ' 50 less 5, 40 paid: 5 owed
        ' A second receipt of 10 at 8, paid in full. The average cost becomes (10 × 5 + 10 × 8) /
        ' 20 = 6.5; the settlement discount of 5 is not part of it.
        Save(main.采购入库ToolStripMenuItem, "S1", "P1", 10, 8, 80)
        ' Selling 4 at 20 with 50 paid leaves C1 owing 80 - 50 = 30. Stock falls to 16, at a cost
        ' of 4 × 6.5 = 26.
        Save(main.销售ToolStripMenuItem1, "C1", "P1", 4, 20, 50)
        Assert.Equal({"A001" & _yyyy & _mm & "00001", "16", "6.5", "26", "5", "30"}, {ah, Stock("P1"), Stock("P1", "kcdj"), N("cbjg from jxc where bh like 'K%'"), Owed("S1"), Owed("C1")})
        Dim k = Doc(main.销售ToolStripMenuItem1)
        k.TextBox1.Text = "1" : Raise(k.TextBox1, "LostFocus")               ' the short number
        Assert.Equal({"K001" & _yyyy & _mm & "00001", "P1"}, {k.TextBox1.Text, k.LsDataGridView2.Item("dm", 0).Value})
        ' F6 deletes the loaded sale: stock returns to 20 at the same 6.5, and C1's balance and
        ' movement are removed.
        Key(k, Keys.F6)
        Assert.Equal({"20", "6.5", "0", "0"}, {Stock("P1"), Stock("P1", "kcdj"), Owed("C1"), N("count(*) from wlz where bh like 'K%'")})
        ' The first receipt is reloaded by its full number, and its line is re-entered as 12 at 5.
        a = Doc(main.采购入库ToolStripMenuItem)
        a.TextBox1.Text = ah : Raise(a.TextBox1, "LostFocus")
        a.LsDataGridView2.CurrentCell = a.LsDataGridView2.Item("dm", 0)
        Raise(a.LsDataGridView2, "CellDoubleClick", New DataGridViewCellEventArgs(1, 0))
        Add(a, "P1", 12, 5)
        Settle(a, 0, 0)
        ' The receipt is replaced, not added to. Stock is 20 - 10 + 12 = 22, S1 owes 12 × 5 = 60
        ' with nothing paid, and jxc holds only the two receipts' lines.
        Assert.Equal({"22", "60", "2"}, {Stock("P1"), Owed("S1"), N("count(*) from jxc ")})
    End Sub

    <Fact>
    Public Sub ReturnsTakeBackStockAndBalancesAndASalesReturnPicksTheSaleLines()
        Save(main.采购入库ToolStripMenuItem, "S1", "P1", 10, 5, 0)
        ' The receipt leaves S1 owed 50. Returning 2 at 5 brings that to 40 and stock to 8.
        Assert.Equal("B001" & _yyyy & _mm & "00001", Save(main.采购退货ToolStripMenuItem, "S1", "P1", -2, 5, 0))
        ' Selling 4 unpaid leaves stock at 4 and C1 owing 80.
        Dim kh As String = Save(main.销售ToolStripMenuItem1, "C1", "P1", 4, 20, 0)
        Dim l = Doc(main.销售退货ToolStripMenuItem, "C1")
        l.TextBox3.Text = kh : Raise(l.TextBox3, "LostFocus")               ' the source document's lines
        ' The first source line is ticked, then Button8 brings it into the return.
        CType(l.LsDataGridView3.DataSource, DataTable).Rows(0)("sx") = True
        l.Button8.PerformClick()
        Settle(l, 0, 0)
        ' The whole sale comes back: stock is 8, C1 owes 0, and S1's 40 is untouched.
        Assert.Equal({"8", "40", "0"}, {Stock("P1"), Owed("S1"), Owed("C1")})
    End Sub

    <Fact>
    Public Sub PosSaleIsPaidInCashWithChangeAndPrintsTheReceipt()
        Save(main.采购入库ToolStripMenuItem, "S1", "P1", 10, 5, 50)
        Dim m = Doc(main.POS销售ToolStripMenuItem)
        m.TextBox7.Text = "P1" : Raise(m.TextBox7, "Validating")            ' a known code is a line at once
        Key(m, Keys.F5)
        ' Cash of 50 against one P1 at 20 gives change of 50 - 20 = 30.
        m.TextBox5.Text = "50" : Raise(m.TextBox5, "Validating")
        Assert.Equal("30", m.TextBox15.Text)
        _dq1 = True                                                          ' defset flag 2: print the receipt
        m.Button15.PerformClick()
        Assert.Contains("收现：50元，      找零：30元", m.TextBoxpnt.Text)
        ' Stock falls to 10 - 1 = 9, and the movement records 20 paid with nothing owing.
        Assert.Equal({"9", "20", "0"}, {Stock("P1"), N("df from wlz where bh like 'M%'"), N("yg from wlz where bh like 'M%'")})
    End Sub

    <Fact>
    Public Sub TransferOutIsImportedByTransferInOnce()
        Save(main.商品期初结存ToolStripMenuItem, "", "P1", 10, 5)
        ' A transfer out of 3 at 5; its number, ch, is what the transfer in imports.
        Dim ch As String = Save(main.调出ToolStripMenuItem, "", "P1", -3, 5)
        Dim d = Doc(main.调入ToolStripMenuItem)
        d.Button17.PerformClick()
        ' There are three tries: the wrong first letter, a number of only 14 characters, then ch
        ' itself, which is imported.
        For Each no In {"A" & Mid(ch, 2), Left(ch, 14), ch}
            d.TextBox16.Text = no
            Boxed(AddressOf d.Button6.PerformClick)
        Next
        ' F5 saves the import. The repeat below, with ch still in TextBox16, must be refused.
        Key(d, Keys.F5)
        d.Button17.PerformClick()
        Boxed(AddressOf d.Button6.PerformClick)
        ' The last five messages start with the two format errors, and the final one is the
        ' refusal.
        Assert.Equal({"对方编号应为字母C开头！", "编号错误，长度应为15位！"}, seen.Skip(seen.Count - 5).Take(2))
        Assert.StartsWith(ch & "已经办理过调拔入库", seen.Last())
        ' Stock is 10 - 3 + 3 = 10, and only the import row carries ch as its source.
        Assert.Equal({"10", "1"}, {Stock("P1"), N("count(*) from jxc where ydj='" & ch & "'")})
        Dim y As Integer = CInt(_yyyy) - 1                                   ' a transfer of last year
        ' Last year's table is made as an empty copy of this year's jxc, then given one transfer
        ' out of P2 in month 12.
        lstool.SQL_Update("select * into jxc" & y & " from jxc where 1=2", "0")
        lstool.SQL_Update("insert into jxc" & y & "(m,wd,ck,bh,cp,sl0,dj0,jg0) values(12,1,1,@p0,'P2',-2,5,-10)", "0", {"C001" & y & "1200001"})
        d.Button17.PerformClick()
        d.TextBox16.Text = "C001" & y & "1200001"
        Boxed(AddressOf d.Button6.PerformClick)
        ' Importing across the year turns the out quantity of -2 into 2 in.
        Assert.Equal({"P2", "2"}, {d.LsDataGridView2.Item("dm", 0).Value, CStr(d.LsDataGridView2.Item("sl", 0).Value)})
    End Sub

    <Fact>
    Public Sub AnOutLineMadeNegativeByTheQuestionTakesANegativeAmount()
        Save(main.商品期初结存ToolStripMenuItem, "", "P2", 10, 2.5)
        Dim c = Doc(main.调出ToolStripMenuItem)
        c.TextBox7.Text = "P2" : Raise(c.TextBox7, "Validating")             ' the price is filled in
        c.TextBox8.Text = 1 : Raise(c.TextBox8, "Validating")                ' Yes: made -1
        Boxed(AddressOf c.Button14.PerformClick)
        Key(c, Keys.F5)
        ' The opening stock is 10 at 2.5 = 25. Taking 1 out leaves 9 worth 25 - 2.5 = 22.5, and
        ' the out line records -2.5.
        Assert.Equal({"9", "22.5", "-2.5"}, {Stock("P2"), Stock("P2", "kcjg"), N("jg0 from jxc where bh like 'C%'")})
    End Sub

    <Fact>
    Public Sub StocktakeBorrowingAndBundlesMoveStockAndABundleMustNetToZero()
        For Each kind In {main.商品期初结存ToolStripMenuItem, main.盘点ToolStripMenuItem, main.借入ToolStripMenuItem, main.借出ToolStripMenuItem}
            ' Opening, stocktake and borrowing in add 10 each, and lending out takes 1: 29.
            Save(kind, "S1", "P2", If(kind Is main.借出ToolStripMenuItem, -1, 10), 2)
        Next
        Assert.Equal("29", Stock("P2"))
        Dim s = Doc(main.调整ToolStripMenuItem)
        ' P2 out at 1 × 2 = -2 and P1 in at 1 × 3 = +3 net to +1, so F5 is refused.
        Add(s, "P2", -1, 2)
        Add(s, "P1", 1, 3)                                                    ' a product not yet in stock
        Key(s, Keys.F5)
        Assert.Equal("商品分拆或重组后总金额应该为 0 ", seen.Last())
        ' A further P2 out of 0.5 × 2 = -1 brings the net to zero and the save goes through. P2 is
        ' left at 29 - 1.5 = 27.5, and P1 at 1 worth 3.
        Add(s, "P2", -0.5, 2)
        Key(s, Keys.F5)
        Assert.Equal({"27.5", "1", "3"}, {Stock("P2"), Stock("P1"), Stock("P1", "kcjg")})
    End Sub

    <Fact>
    Public Sub PlanFromRecentSalesAndQuotationLeaveStockAlone()
        Save(main.采购入库ToolStripMenuItem, "S1", "P1", 10, 5, 50)
        Save(main.销售ToolStripMenuItem1, "C1", "P1", 4, 20, 80)
        Dim x = Doc(main.采购计划ToolStripMenuItem1, "S1")
        x.Button18.PerformClick()
        ' The plan looks back 10 days and covers 30.
        x.NumericUpDown1.Value = 10 : x.NumericUpDown2.Value = 30
        x.Button20.PerformClick()
        Assert.Equal(6D, CDec(x.LsDataGridView2.Item("sl", 0).Value))              ' 4 sold in 10 days: 12 for 30, 6 held
        Key(x, Keys.F5)
        Save(main.销售报价ToolStripMenuItem, "C1", "P2", 1, 8)                    ' none in stock: a quotation may
        ' Stock stays at 10 - 4 = 6. The count of 2 matches one line each from the plan and the
        ' quotation.
        Assert.Equal({"6", "2"}, {Stock("P1"), N("count(*) from jxc where jh<>0")})
    End Sub

    <Fact>
    Public Sub LineChecksRefuseWhatTheScreenForbids()
        Save(main.采购入库ToolStripMenuItem, "S1", "P1", 10, 5, 50)
        Dim k = Doc(main.销售ToolStripMenuItem1, "C1")
        k.TextBox7.Text = "Te" : Raise(k.TextBox7, "Validating")             ' unknown code: the picker
        ' The picker lists P1, whose name starts with "Te".
        Assert.Equal({True, "P1"}, {k.Panelcp.Visible, k.LsDataGridView1.Item("商品编码", 0).Value})
        Add(k, "P2", 1, 8)
        ' P2 has no stock, so its line is refused.
        Assert.Equal("本商品无库存!", seen.Last())
        Add(k, "P1", 1, 17)                                                   ' minimum 20 × 0.9
        Assert.Equal({"销售单价低于了最低价！", "20"}, {seen.Last(), CStr(k.LsDataGridView2.Item("dj", 1).Value)})
        ' A zero quantity with a zero amount is refused when the amount box is left.
        k.TextBox8.Text = 0 : k.TextBox10.Text = 0 : Raise(k.TextBox10, "Validating")
        Assert.Contains("数量和金额不能同时为零！", seen)
        ' Clicking Labelcp with a code typed shows that product's stock: 10 from the receipt.
        k.TextBox7.Text = "P1" : Raise(k.Labelcp, "Click", EventArgs.Empty)
        Assert.Contains("库存数量：10", k.Label38.Text)
    End Sub
End Class

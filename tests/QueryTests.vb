' The query screens on rows written as sp_in (SaveAll, Button22, Button15), hk_sz (Button5),
' qtsz (Button5) and qczj write them: month 11 of store 1 and warehouse 1; month 12 stays empty.
Public Class QueryTests
    Private ReadOnly y As String
    Private ReadOnly a, k, l, m, x As String

    Public Sub New()
        TestEnv.Fresh()
        ' The year read from valdalor names the yearly tables jxc, wlz and szz used below.
        y = lstool.SQL_Select_One_Values("select yyyy from valdalor", "0", True)
        ' These shared globals steer the screens: year, month 11, store 1.
        _yyyy = y : _mm = "11" : _syswd = True : _userwd = 1
        ' Numbers follow the pattern letter + "001" + year + month "11" + "00001", one per
        ' document type.
        a = "A001" & y & "1100001" : k = "K001" & y & "1100001" : l = "L001" & y & "1100001" : m = "M001" & y & "1100001" : x = "X001" & y & "1100001"
        lstool.SQL_Update("insert into cp(dm,mc,jldw) values('t1','茶杯','个')", "0")
        lstool.SQL_Update("insert into dw(dm,dwmc,zl) values('g1','供货商甲',1)", "0")
        lstool.SQL_Update("insert into dw(dm,dwmc,zl) values('k1','客户乙',0)", "0")
        ' Store 1's opening funds of 1000 are the start of seek_yg's balance.
        lstool.SQL_Update("update wd set yg=1000 where zl=0 and dm=1", "0")
        ' Purchase A: 10 at 5 is 50, plus 2 at 10 is 20, giving 12 units worth 70.
        Line(a, "g1", "0", 10, 5, 50, 0, 0, "李四", 0)
        Line(a, "g1", "0", 2, 10, 20, 0, 0, "李四", 0)
        ' X is an in document with jh 1, the one the query marks 计划.
        Line(x, "g1", "0", 4, 5, 20, 0, 0, "李四", 1)
        ' Out lines carry costs. K sells 3 at 20 for 60, costing 15; return L is -20 costing -5;
        ' retail M is 30 costing 10. Sales total 3 units, 70, cost 20, profit 50.
        Line(k, "k1", "1", 3, 20, 60, 5, 15, "张三", 0)
        Line(l, "k1", "1", -1, 20, -20, 5, -5, "张三", 0)
        Line(m, "0001", "1", 1, 30, 30, 10, 10, "管理员", 0)
        ' A is settled 70, paid 60, owing 10. K is 60 less 5 discount, 55 due, 50 received. L is
        ' -20 refunded.
        Settle(a, "g1", 1, 70, 0, 70, 60)
        Settle(k, "k1", 0, 60, 5, 55, 50)
        Settle(l, "k1", 0, -20, 0, -20, -20)
        ' Retail M is paid in full: 30 due, 30 received, nothing owing.
        lstool.SQL_Update("insert into wlz" & y & "(m,wd,bh,zffs,dw,fx,hk,zk,jf,df,yg,bz,lr) values(11,1,'" & m & "','现金','0001',0,30,0,30,30,0,' ','管理员')", "0")
        ' V receives 5 from customer k1 and U pays 10 to supplier g1. Receipts total 50 - 20 + 30
        ' + 5 = 65; payments total 60 + 10 = 70.
        For Each v In {"V", "U"}
            lstool.SQL_Update("insert into wlz" & y & "(m,wd,bh,zffs,dw,jf,df,yg,bz,rq,lr) values(11,1,'" & v & "001" & y & "1100001','现金','" & IIf(v = "V", "k1", "g1") & "',0," & _
                IIf(v = "V", 5, 10) & "," & IIf(v = "V", -5, -10) & ",'','" & Now & "','管理员')", "0")
        Next
        ' 租金 100 goes in jg0 (income), 水电 40 in jg1 (expense).
        lstool.SQL_Update("insert into szz" & y & "(m,wd,sfzl,jg0,bz,lr,rq) values(11,1,'租金',100,'','管理员','" & Now.Date & "')", "0")
        lstool.SQL_Update("insert into szz" & y & "(m,wd,sfzl,jg1,bz,lr,rq) values(11,1,'水电',40,'','管理员','" & Now.Date & "')", "0")
    End Sub

    ' A document line as sp_in.SaveAll inserts it: fx "0" the in columns, "1" the out columns with the cost.
    Private Sub Line(ByVal bh As String, ByVal dw As String, ByVal fx As String, ByVal sl As Double, ByVal dj As Double, ByVal jg As Double,
                     ByVal cbdj As Double, ByVal cbjg As Double, ByVal ry1 As String, ByVal jh As Integer)
        ' fx picks sl0/dj0/jg0 for in lines or sl1/dj1/jg1 for out lines. cbdj and cbjg are added
        ' only for out lines, and numbers are concatenated into the SQL unquoted.
        lstool.SQL_Update("insert into jxc" & y & "(m,wd,ck,bh,rq,cp,dw,ydj,sl" & fx & ",dj" & fx & ",jg" & fx & IIf(fx = "1", ",cbdj,cbjg", "") & _
            ",bz,ry1,ry2,ry3,sx,rq1,jh) values(11,1,1,'" & bh & "','" & Now.Date & "','t1','" & dw & "',''," & sl & "," & dj & "," & jg & _
            IIf(fx = "1", "," & cbdj & "," & cbjg, "") & ",'','" & ry1 & "','" & ry1 & "','管理员',0,'" & Now & "'," & jh & ")", "0")
    End Sub

    ' The settlement row of sp_in.Button22: yg is what is left unpaid.
    Private Sub Settle(ByVal bh As String, ByVal dw As String, ByVal fx As Integer, ByVal hk As Double, ByVal zk As Double, ByVal jf As Double, ByVal df As Double)
        ' yg is jf minus df, so A's 70 - 60 leaves 10.
        lstool.SQL_Update("insert into wlz" & y & "(m,wd,bh,zffs,dw,fx,hk,zk,jf,df,yg,bz,lr,rq) values(11,1,'" & bh & "','现金','" & dw & "'," & fx & "," & _
            hk & "," & zk & "," & jf & "," & df & "," & jf - df & ",' ','管理员','" & Now & "')", "0")
    End Sub

    ' The total row (the last) of a screen's table.
    Private Shared Function Tot(ByVal t As DataTable, ByVal c As String) As Double
        ' The last row holds the totals; CDbl also covers string or numeric cells.
        Return CDbl(t.Rows(t.Rows.Count - 1)(c))
    End Function

    <Fact>
    Public Sub DocumentQueryListsTheMonthsDocumentsWithPlansMarkedAndALinesTotal()
        Using f As New seek_dj1
            ' Month 11, store "1" and no other filters give the five documents plus a total row.
            Dim t As DataTable = f.showdj("", 11, "1", "", "", "")
            Assert.Equal(6, t.Rows.Count)                       ' A, K, L, M, X and the total
            Assert.Equal(90, Tot(t, "入库金额"))                 ' A 50+20, X 20
            Assert.Equal(70, Tot(t, "出库金额"))                 ' K 60, L -20, M 30
            Assert.Equal("计划", t.Select("单据编号='" & x & "'")(0)("计划"))
            Assert.Equal("", t.Select("单据编号='" & a & "'")(0)("计划") & "")
            ' Filtering on type "A" with the supplier side gives A first, with 12 units in.
            t = f.showdj("A", 11, "1", "1", "供货商", "")
            Assert.Equal(a, t.Rows(0)("单据编号"))
            Assert.Equal(12, Tot(t, "入库数量"))
            ' Month 0 with a number prefix "K001" still finds K.
            Assert.Equal(k, f.showdj("", 0, "", "", "", "K001").Rows(0)("单据编号"))
        End Using
    End Sub

    <Fact>
    Public Sub ShowDocumentGivesHeaderLinesAndSettlement()
        Using f As New show_dj
            f.mydj(a)
            Assert.Contains("供货商甲", f.Label2.Text)
            ' The settlement line reflects Settle: paid 60, still owing 10.
            Assert.Contains("实付：60", f.Label3.Text)
            Assert.Contains("欠款：10", f.Label3.Text)
            Dim t As DataTable = f.DataGridView1.DataSource
            ' Two lines plus the total row.
            Assert.Equal(3, t.Rows.Count)
            Assert.Equal(12, Tot(t, "数量"))
            Assert.Equal(70, Tot(t, "金额"))
            f.mydj(l)                                           ' a return reads the out columns
            Assert.Equal(-20, Tot(f.DataGridView1.DataSource, "金额"))
        End Using
    End Sub

    <Fact>
    Public Sub SalesStatisticsSumQuantityAmountCostAndProfitBySalesman()
        Using f As New seek_xs
            Dim t As DataTable = f.showxs(0, 11, "1")
            Assert.Equal(3, Tot(t, "数量"))
            Assert.Equal(70, Tot(t, "金额"))
            Assert.Equal(20, Tot(t, "成本"))
            Assert.Equal(50, Tot(t, "毛利"))
            ' Mode 2 groups by salesman: 张三 has K's 60 and L's -20, which is 40.
            t = f.showxs(2, 11, "")
            Assert.Equal(40, CDbl(t.Select("业务员='张三'")(0)("金额")))
            Assert.Equal(30, CDbl(t.Select("业务员='管理员'")(0)("金额")))
        End Using
    End Sub

    <Fact>
    Public Sub ReceiptsAndPaymentsTakeTheirOwnSide()
        Using f As New seek_dj2
            ' Side 0 is receipts; the total difference is 0 because every receipt row's yg matches
            ' its due.
            f.thiszl(0)
            Dim t As DataTable = f.showsf(11, "1", "")
            Assert.Equal(5, t.Rows.Count)                       ' K, L, M, V and the total
            Assert.Equal(65, Tot(t, "实收金额"))
            Assert.Equal(0, Tot(t, "差额"))
            ' Side 1 with supplier g1 keeps only A and U.
            f.thiszl(1)
            t = f.showsf(11, "", "g1")
            Assert.Equal(3, t.Rows.Count)                       ' A, U and the total
            Assert.Equal(70, Tot(t, "实付金额"))
        End Using
    End Sub

    <Fact>
    Public Sub OtherIncomeAndExpenseByClass()
        Using f As New seek_dj3
            Dim t As DataTable = f.showsz(11, "1", "")
            Assert.Equal(100, Tot(t, "收入"))
            Assert.Equal(40, Tot(t, "支出"))
            ' One 租金 row plus the total row.
            Assert.Equal(2, f.showsz(11, "", "租金").Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FundsAreOpeningPlusReceivedLessPaidPlusOtherIncomeLessExpense()
        Using f As New seek_yg
            Assert.Equal(1055, Tot(f.showyg("1"), "资金余额"))   ' 1000 + 65 - 70 + 100 - 40
        End Using
    End Sub

    <Fact>
    Public Sub BusinessStatusOfTheMonth()
        Using f As New seek_cwzk
            Dim t As DataTable = f.showzk(11, "")
            Assert.Equal(70, Tot(t, "销售收入"))
            Assert.Equal(50, Tot(t, "毛利"))
            Assert.Equal(110, Tot(t, "经营结果"))              ' 50 + 100 - 40
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyMonthShowsNoRowsAndNoTotal()
        Using f1 As New seek_dj1
            ' An empty month yields no total row either.
            Assert.Equal(0, f1.showdj("", 12, "", "", "", "").Rows.Count)
        End Using
    End Sub
End Class

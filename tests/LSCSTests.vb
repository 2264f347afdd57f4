' The database path of the program (LS_CS over SQLite, created from db/schema.sql): the Access SQL
' the screens send, run as they build it, and the moving-average stock cost of easyjxcfun.
Public Class LSCSTests
    Private ReadOnly y As String

    Public Sub New()
        TestEnv.Fresh()
        y = lstool.SQL_Select_One_Values("select yyyy from valdalor", "0", True)
    End Sub

    Private Function Col(ByVal a(,) As String, ByVal c As Integer) As String
        Dim s As New List(Of String)
        For i = 0 To a.GetUpperBound(0)
            s.Add(a(i, c))
        Next
        Return Join(s.ToArray, ",")
    End Function

    <Fact>
    Public Sub PagesOfADocumentComeFromTopInABracketedDerivedTable()
        ' pntpz, _net = 3: page j takes h rows whose ids are not among the first h*(j-1).
        Dim pzh As String = "K001" & y & "1299901"
        lstool.SQL_Update("delete from jxc" & y & " where bh='" & pzh & "'", "0")
        lstool.SQL_Update("delete from cp where dm like 't_pg%'", "0")
        For i = 1 To 3
            lstool.SQL_Update("insert into cp(dm,mc,xh,jldw) values('t_pg" & i & "','p" & i & "','','')", "0")
            lstool.SQL_Update("insert into jxc" & y & "(m,wd,ck,bh,cp,dw,sl1,dj1,jg1) values(12,1,1,'" & pzh & "','t_pg" & i & "','0001'," & i & ",2," & 2 * i & ")", "0")
        Next
        Dim tmp1 As String = "select jxc" & y & ".id,dm,mc,xh,jldw, sl1 as sl,dj1 as dj,jg1 as jg,jxc" & y & ".bz  from jxc" & y & ",cp" _
            & " where   bh='" & pzh & "' and dm=cp"
        Dim p1(,) As String = lstool.SQL_Select_Some_Records("SELECT TOP 2 * FROM [" & tmp1 & "]. AS a", "0")
        Dim p2(,) As String = lstool.SQL_Select_Some_Records("SELECT TOP 2 * FROM [" & tmp1 & "]. AS a WHERE a.id not in(SELECT top 2 jxc" & y & ".id FROM jxc" & y & " where bh='" & pzh & "')", "0")
        Assert.Equal("t_pg1,t_pg2", Col(p1, 1))
        Assert.Equal("t_pg3", Col(p2, 1))
        Assert.Equal("3", Col(p2, 5))
        lstool.SQL_Update("delete from cp where dm like 't_pg%'", "0")
    End Sub

    <Fact>
    Public Sub SalesWindowOfThePlanComparesDatesInCalendarOrderAcrossAYearEnd()
        ' sp_in Button20: sales since #mydate2# (a Date written as VB writes it) per product.
        Dim first As New Date(CInt(y), 1, 1)
        lstool.SQL_Update("delete from jxc" & y & " where cp='t_plan'", "0")
        lstool.SQL_Update("delete from cp_my where cpdm='t_plan'", "0")
        lstool.SQL_Update("insert into cp_my(ck,cpdm,kcsl,kcdj,kcjg) values(9,'t_plan',1,2,2)", "0")
        For Each d As Date In {first.AddDays(-1), first, first.AddDays(31)}
            lstool.SQL_Update("insert into jxc" & y & "(m,wd,ck,bh,cp,sl1,rq1,jh) values(1,1,9,'x','t_plan',10,'" & d & "',0)", "0")
        Next
        Dim mydate2 As Date = first
        Dim sql2 As String = " select cpdm,kcdj,int(sl2/" & 10 & "*" & 5 & "-kcsl) as sl3  from "
        sql2 = sql2 & " [select cpdm,kcsl,kcdj from cp_my where ck=" & 9 & "]. as k, "
        sql2 = sql2 & " [select cp,sum(sl1) as sl2  from jxc" & y & " where jh=false and ck=" & 9 & " and rq1>=#" & mydate2 & "#  group by jxc" & y & ".cp]. as x"
        sql2 = sql2 & " where k.cpdm=x.cp "
        Dim r(,) As String = lstool.SQL_Select_Some_Records(sql2, "0")
        Assert.Equal("t_plan", Col(r, 0))
        Assert.Equal("9", Col(r, 2))                       ' 20 sold since 1 January: int(20/10*5-1)
        ' The dates come back in calendar order and in a form CDate reads.
        Dim rq(,) As String = lstool.SQL_Select_Some_Records("select top 10 left(cstr(rq1),10) as myrq,rq1 from jxc" & y & " where cp='t_plan' order by rq1", "0")
        Assert.Equal(first.AddDays(-1).ToString("yyyy-MM-dd"), rq(0, 0))
        Assert.Equal(first.AddDays(31), CDate(rq(2, 1)))
    End Sub

    <Fact>
    Public Sub StringJoinsAndYearTablesTranslate()
        ' seek_kc's product list joins code and name with +.
        lstool.SQL_Update("delete from cp where dm='t_join'", "0")
        lstool.SQL_Update("insert into cp(dm,mc,fl,sx1) values('t_join','Tea',77,0)", "0")
        Dim r(,) As String = lstool.SQL_Select_Some_Records("select   dm + ' '+ mc as mc,dm  from cp where fl In(77) and sx1=0 order by dm ", "0")
        Assert.Equal("t_join Tea", r(0, 0))
        lstool.SQL_Update("delete from cp where dm='t_join'", "0")
        ' ini_next: a missing next-year table is made from jxc, and its ids still number themselves.
        Dim nextyyyy As String = CStr(CInt(y) + 50)
        lstool.SQL_Update("drop table if exists jxc" & nextyyyy, "0")
        Dim q As String = "SELECT [name] FROM(msysobjects) WHERE [name]='jxc" & nextyyyy & "'"
        Assert.Equal("", lstool.SQL_Select_One_Values(q, "0", True))
        lstool.SQL_Update("select * into jxc" & nextyyyy & " from jxc where 1=2", "0")
        Assert.Equal("jxc" & nextyyyy, lstool.SQL_Select_One_Values(q, "0", True))
        lstool.SQL_Update("insert into jxc" & nextyyyy & "(m,bh) values(1,'a')", "0")
        lstool.SQL_Update("insert into jxc" & nextyyyy & "(m,bh) values(1,'b')", "0")
        Assert.Equal("1,2", Col(lstool.SQL_Select_Some_Records("select id from jxc" & nextyyyy, "0"), 0))
        ' syvevo_fp empties its staging table with "delete * from".
        lstool.SQL_Update("delete * from jxc" & nextyyyy & " ", "0")
        Assert.Equal("0", lstool.SQL_Select_One_Values("select count(*) from jxc" & nextyyyy, "0", True))
        lstool.SQL_Update("drop table jxc" & nextyyyy, "0")
    End Sub

    ' Price and amount that cbjs_djANDjg gives for issuing sl of product t_cost from warehouse 1.
    Private Function Cost(ByVal sl As Decimal) As String
        Dim a() As Decimal = cbjs_djANDjg(1, "t_cost", sl)
        Return a(0).ToString(Globalization.CultureInfo.InvariantCulture) & "," & a(1).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub StockCostIsAMovingAverage()
        lstool.SQL_Update("delete from cp_my where cpdm='t_cost'", "0")
        Assert.Equal("0,0", Cost(5))
        cbjs_ck(1, "t_cost", 5)                            ' nothing in stock: no row is made
        Assert.Equal("", lstool.SQL_Select_One_Values("select id from cp_my where cpdm='t_cost'", "0", True))
        cbjs_rk(1, "t_cost", 10, 5, 50)
        cbjs_rk(1, "t_cost", 5, 8, 40)                     ' 15 worth 90 at 6
        Assert.Equal("6,30", Cost(5))
        Assert.Equal("6,90", Cost(15))
        cbjs_ck(1, "t_cost", 5)                            ' 10 worth 60 at 6
        Assert.Equal("10,6,60", String.Join(",", lstool.SQL_Select_One_Record("select kcsl,kcdj,kcjg from cp_my where ck=1 and cpdm='t_cost'", "0")))
        ' The last units take the stored value, not quantity times a rounded price.
        lstool.SQL_Update("update cp_my set kcsl=3,kcdj=3.3333,kcjg=10 where cpdm='t_cost'", "0")
        Assert.Equal("3.3333,10", Cost(3))
        Assert.Equal("3.3333,6.6666", Cost(2))
    End Sub
End Class

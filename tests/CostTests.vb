' The moving-average stock cost of easyjxcfun, on the program's database (LS_CS over SQLite).
Public Class CostTests
    Public Sub New()
        TestEnv.Fresh()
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

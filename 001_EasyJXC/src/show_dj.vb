''' <summary>
''' One document, read only: mydj(bh) fills the header, the lines and, for A, B, K, L and M, the
''' settlement row of wlz; the caller then shows the form (seek_wlz, seek_dj2).
''' </summary>
Public Class show_dj
    ' The year is characters 5 to 8 of the number, as pntpz reads it; "" when they are not a year.
    Friend Shared Function djyear(ByVal bh As String) As String
        Dim y As String = Mid(bh, 5, 4)
        Return IIf(y Like "####", y, "")
    End Function

    ''' <summary>
    ''' The lines of document bh: K, L, M and Y read the out columns sl1/dj1/jg1, the others sl0/dj0/jg0.
    ''' </summary>
    Friend Shared Function djlines(ByVal bh As String) As DataTable
        Dim y As String = djyear(bh)
        If y = "" Then y = _yyyy
        Dim f As String = IIf(InStr("KLMY", Mid(bh, 1, 1)) > 0 And bh <> "", "1", "0")
        Return seekdt("select cp as 商品编码,mc as 商品名称,xh as 规格型号,jldw as 单位,sl" & f & " as 数量,dj" & f & " as 单价,jg" & f & _
            " as 金额,jxc" & y & ".bz as 备注 from jxc" & y & " left join cp on jxc" & y & ".cp=cp.dm where bh=@p0 order by jxc" & y & ".id", bh)
    End Function

    Public Sub mydj(ByVal bh As String)
        Dim y As String = djyear(bh)
        If y = "" Then y = _yyyy
        Dim h As DataTable = seekdt("select rq,wd,ck,dw,ydj,ry1,ry2,ry3,jh from jxc" & y & " where bh=@p0 order by id", bh)
        Dim k As Integer = InStr("ABCDEFGHIKLMXY", Mid(bh & " ", 1, 1))
        Dim mc As String = Split("单据,采购入库单,采购退库单,调拔出库单,调拔入库单,盘存调库单,拆分重组单,商品期初结存表,商品借入单,商品借出单,销售出库单,销售退货单,POS销售单,采购计划单,商品报价单", ",")(k)
        Label1.Text = mc & "  " & bh
        Me.Text = mc
        If h.Rows.Count > 0 Then
            Dim r As DataRow = h.Rows(0)
            Label2.Text = "日期：" & r("rq") & "    门店：" & lstool.SQL_Select_One_Values("select mc from wd where zl=0 and dm=@p0", "0", True, {r("wd")}) & _
                "    仓库：" & lstool.SQL_Select_One_Values("select mc from wd where zl=1 and dm=@p0", "0", True, {r("ck")}) & vbCrLf & _
                "单位：" & r("dw") & " " & lstool.SQL_Select_One_Values("select dwmc from dw where dm=@p0", "0", True, {r("dw") & ""}) & "    源单号：" & r("ydj") & _
                IIf(nz(r("jh")) <> 0, "    （计划）", "") & vbCrLf & _
                "经办：" & r("ry1") & "    验收：" & r("ry2") & "    记帐：" & r("ry3")
        Else
            Label2.Text = "未查到此单据！"
        End If
        Label3.Text = ""
        If InStr("ABKLM", Mid(bh, 1, 1)) > 0 And bh <> "" Then
            Dim z As DataTable = seekdt("select hk,zk,jf,df,yg from wlz" & y & " where bh=@p0", bh)
            If z.Rows.Count > 0 Then
                Dim s As String = IIf(InStr("AB", Mid(bh, 1, 1)) > 0, "付", "收")
                Label3.Text = "货款：" & z.Rows(0)("hk") & "  折扣：" & z.Rows(0)("zk") & "  应" & s & "：" & z.Rows(0)("jf") & _
                    "  实" & s & "：" & z.Rows(0)("df") & "  欠款：" & z.Rows(0)("yg")
            End If
        End If
        gridsum(DataGridView1, djlines(bh), "商品名称", "数量,金额")
    End Sub

    Private Sub show_dj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pntgrid(DataGridView1, Label1.Text)
    End Sub
End Class

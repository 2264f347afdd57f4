''' <summary>
''' 销售统计: the sales K, returns L and POS sales M of the current year's jxc table, by product,
''' customer or salesman (ry1): quantity sl1, amount jg1, cost cbjg and gross profit.
''' </summary>
Public Class seek_xs

    Private Sub seek_xs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        bindmonth(ComboBox2)
        bindwd(ComboBox3)
    End Sub

    ''' <summary>
    ''' by: 0 product, 1 customer, 2 salesman; month m (0 the whole year); store wd ("" all).
    ''' </summary>
    Friend Function showxs(ByVal by As Integer, ByVal m As Integer, ByVal wd As String) As DataTable
        Dim j As String = "jxc" & _yyyy
        Dim w As String = " where left(" & j & ".bh,1) in ('K','L','M')"
        Dim p As New List(Of Object)
        If m > 0 Then w &= " and " & j & ".m=" & par(p, m)
        If wd <> "" Then w &= " and " & j & ".wd=" & par(p, CInt(wd))
        Dim g As String = Choose(by + 1, j & ".cp,cp.mc", j & ".dw,dw.dwmc", j & ".ry1")
        Dim k As String = Choose(by + 1, j & ".cp as 编码,cp.mc as 名称", j & ".dw as 编码,dw.dwmc as 名称", j & ".ry1 as 业务员")
        Dim f As String = Choose(by + 1, " left join cp on " & j & ".cp=cp.dm", " left join dw on " & j & ".dw=dw.dm", "")
        Dim t As DataTable = seekdt("select " & k & ",sum(sl1) as 数量,sum(jg1) as 金额,sum(cbjg) as 成本,sum(jg1)-sum(cbjg) as 毛利 from " & j & f & w & _
            " group by " & g & " order by " & g, p.ToArray)
        Return gridsum(DataGridView1, t, IIf(by = 2, "业务员", "名称"), "数量,金额,成本,毛利")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        showxs(IIf(RadioButton2.Checked, 1, IIf(RadioButton3.Checked, 2, 0)), ComboBox2.SelectedIndex, ComboBox3.SelectedValue & "")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        xlsgrid(DataGridView1, Me.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pntgrid(DataGridView1, Me.Text)
    End Sub
End Class

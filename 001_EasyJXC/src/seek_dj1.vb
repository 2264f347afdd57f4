''' <summary>
''' 单据查询: the documents of the current year's jxc table by kind, month, store, partner or number;
''' double-click one to see its lines. Plans (jh) are marked in the column 计划.
''' </summary>
Public Class seek_dj1
    ' Kind letters and names as sp_in.mkempty titles them.
    Dim kinds() As String = {"全部", "A 采购入库", "B 采购退货", "C 调拔出库", "D 调拔入库", "E 盘存调库", "F 商品调整", _
        "G 期初结存", "H 商品借入", "I 商品借出", "K 销售", "L 销售退货", "M POS销售", "X 采购计划", "Y 商品报价"}

    Private Sub seek_dj1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        ComboBox1.Items.AddRange(kinds)
        ComboBox1.SelectedIndex = 0
        bindmonth(ComboBox2)
        bindwd(ComboBox3)
        lstool.ComboBox_Bind_Data(ComboBox4, "select mc,dm from wd where zl=1 order by dm", True, "0")
    End Sub

    ''' <summary>
    ''' Lists the documents: kind letter ("" all), month (0 the whole year), store and warehouse ("" all),
    ''' partner code or name part, number part. The in columns sl0/jg0 and out columns sl1/jg1 are summed apart.
    ''' </summary>
    Friend Function showdj(ByVal zl As String, ByVal m As Integer, ByVal wd As String, ByVal ck As String, ByVal dw As String, ByVal bh As String) As DataTable
        Dim j As String = "jxc" & _yyyy
        Dim w As String = " where 1=1"
        Dim p As New List(Of Object)
        If zl <> "" Then w &= " and left(" & j & ".bh,1)=" & par(p, zl)
        If m > 0 Then w &= " and " & j & ".m=" & par(p, m)
        If wd <> "" Then w &= " and " & j & ".wd=" & par(p, CInt(wd))
        If ck <> "" Then w &= " and " & j & ".ck=" & par(p, CInt(ck))
        If dw <> "" Then w &= " and (" & j & ".dw like " & par(p, "%" & dw & "%") & " or dw.dwmc like @p" & (p.Count - 1) & ")"
        If bh <> "" Then w &= " and " & j & ".bh like " & par(p, "%" & bh & "%")
        Dim t As DataTable = seekdt("select " & j & ".bh as 单据编号,left(min(" & j & ".rq),10) as 日期,wd.mc as 门店,c.mc as 仓库," & j & ".dw as 单位编码,dw.dwmc as 单位名称," & _
            "count(" & j & ".id) as 行数,sum(sl0) as 入库数量,sum(jg0) as 入库金额,sum(sl1) as 出库数量,sum(jg1) as 出库金额,max(jh) as jh " & _
            "from ((" & j & " left join wd on (" & j & ".wd=wd.dm and wd.zl=0)) left join wd as c on (" & j & ".ck=c.dm and c.zl=1))" & _
            " left join dw on " & j & ".dw=dw.dm" & w & " group by " & j & ".bh,wd.mc,c.mc," & j & ".dw,dw.dwmc order by " & j & ".bh", p.ToArray)
        t.Columns.Add("计划")
        For Each r As DataRow In t.Rows
            If nz(r("jh")) <> 0 Then r("计划") = "计划"
        Next
        t.Columns.Remove("jh")
        DataGridView2.DataSource = Nothing
        Return gridsum(DataGridView1, t, "单位名称", "行数,入库数量,入库金额,出库数量,出库金额")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        showdj(IIf(ComboBox1.SelectedIndex > 0, Mid(ComboBox1.Text, 1, 1), ""), ComboBox2.SelectedIndex, ComboBox3.SelectedValue & "", ComboBox4.SelectedValue & "", Trim(TextBox1.Text), Trim(TextBox2.Text))
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim bh As String = DataGridView1.Item("单据编号", e.RowIndex).Value & ""
        ' The total row has no number.
        If bh = "" Then Exit Sub
        GroupBox2.Text = "单据明细：" & bh
        gridsum(DataGridView2, show_dj.djlines(bh), "商品名称", "数量,金额")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        xlsgrid(DataGridView1, Me.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pntgrid(DataGridView1, Me.Text)
    End Sub
End Class

''' <summary>
''' 经营状况: for each store, a month's sales (jg1 of K, L, M), their cost (cbjg), gross profit, other
''' income jg0 and other expenses jg1 (szz), and the result.
''' </summary>
Public Class seek_cwzk

    Private Sub seek_cwzk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        bindmonth(ComboBox2)
        bindwd(ComboBox3)
    End Sub

    ' Month m (0 the whole year), store wd ("" all stores).
    Friend Function showzk(ByVal m As Integer, ByVal wd As String) As DataTable
        Dim j As String = "jxc" & _yyyy, s As String = "szz" & _yyyy
        Dim p As New List(Of Object)
        Dim mj As String = "", ms As String = ""
        ' The month, when there is one, is @p0 in all four subqueries.
        If m > 0 Then mj = " and " & j & ".m=" & par(p, m) : ms = " and " & s & ".m=@p0"
        Dim xs As String = " from " & j & " where " & j & ".wd=wd.dm and left(" & j & ".bh,1) in ('K','L','M')" & mj & ")"
        Dim t As DataTable = seekdt("select mc as 门店,(select sum(jg1)" & xs & " as 销售收入,(select sum(cbjg)" & xs & " as 销售成本," & _
            "(select sum(jg0) from " & s & " where " & s & ".wd=wd.dm" & ms & ") as 其他收入," & _
            "(select sum(jg1) from " & s & " where " & s & ".wd=wd.dm" & ms & ") as 其他支出 from wd where zl=0" & _
            If(wd = "", "", " and dm=" & par(p, CInt(wd))) & " order by dm", p.ToArray)
        t.Columns.Add("毛利", GetType(Double)).SetOrdinal(3)
        t.Columns.Add("经营结果", GetType(Double))
        For Each r As DataRow In t.Rows
            r("毛利") = nz(r("销售收入")) - nz(r("销售成本"))
            r("经营结果") = r("毛利") + nz(r("其他收入")) - nz(r("其他支出"))
        Next
        Return gridsum(DataGridView1, t, "门店", "销售收入,销售成本,毛利,其他收入,其他支出,经营结果")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        showzk(ComboBox2.SelectedIndex, ComboBox3.SelectedValue & "")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        xlsgrid(DataGridView1, Me.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pntgrid(DataGridView1, Me.Text)
    End Sub
End Class

''' <summary>
''' 资金余额: each store's funds: the opening funds wd.yg (qczj), plus what the year's wlz rows
''' received (df of K, L, M, V), less what they paid (df of A, B, U), plus other income jg0 and
''' less other expenses jg1 of szz (qtsz).
''' </summary>
Public Class seek_yg

    Private Sub seek_yg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        bindwd(ComboBox3)
        showyg(ComboBox3.SelectedValue & "")
    End Sub

    ' Store wd ("" all stores).
    Friend Function showyg(ByVal wd As String) As DataTable
        Dim w As String = "wlz" & _yyyy, s As String = "szz" & _yyyy
        Dim p As New List(Of Object)
        Dim t As DataTable = seekdt("select mc as 门店,yg as 期初资金," & _
            "(select sum(df) from " & w & " where " & w & ".wd=wd.dm and left(bh,1) in ('K','L','M','V')) as 收款," & _
            "(select sum(df) from " & w & " where " & w & ".wd=wd.dm and left(bh,1) in ('A','B','U')) as 付款," & _
            "(select sum(jg0) from " & s & " where " & s & ".wd=wd.dm) as 其他收入," & _
            "(select sum(jg1) from " & s & " where " & s & ".wd=wd.dm) as 其他支出 from wd where zl=0" & _
            If(wd = "", "", " and dm=" & par(p, CInt(wd))) & " order by dm", p.ToArray)
        t.Columns.Add("资金余额", GetType(Double))
        For Each r As DataRow In t.Rows
            r("资金余额") = nz(r("期初资金")) + nz(r("收款")) - nz(r("付款")) + nz(r("其他收入")) - nz(r("其他支出"))
        Next
        Return gridsum(DataGridView1, t, "门店", "期初资金,收款,付款,其他收入,其他支出,资金余额")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        showyg(ComboBox3.SelectedValue & "")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        xlsgrid(DataGridView1, Me.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pntgrid(DataGridView1, Me.Text)
    End Sub
End Class

''' <summary>
''' 收款 / 付款 query of the current year's wlz table: thiszl(0) the receiving side (sales K, L, M and
''' receipts V), thiszl(1) the paying side (purchases A, B and payments U), by month, store and partner.
''' </summary>
Public Class seek_dj2
    Dim zl As Integer

    ' Must be called before the form is shown: 0 receiving, 1 paying (as seek_wlz).
    Public Sub thiszl(ByVal myfs As Integer)
        zl = myfs
    End Sub

    Private Sub seek_dj2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Me.Text = IIf(zl = 0, "收款凭据", "付款凭据")
        bindmonth(ComboBox2)
        bindwd(ComboBox3)
    End Sub

    ''' <summary>
    ''' Month m (0 the whole year), store wd ("" all), partner dw (code or name part, "" all).
    ''' </summary>
    Friend Function showsf(ByVal m As Integer, ByVal wd As String, ByVal dw As String) As DataTable
        Dim j As String = "wlz" & _yyyy
        Dim s As String = IIf(zl = 0, "收", "付")
        Dim w As String = " where left(" & j & ".bh,1) in " & IIf(zl = 0, "('K','L','M','V')", "('A','B','U')")
        Dim p As New List(Of Object)
        If m > 0 Then w &= " and " & j & ".m=" & par(p, m)
        If wd <> "" Then w &= " and " & j & ".wd=" & par(p, CInt(wd))
        If dw <> "" Then w &= " and (" & j & ".dw like " & par(p, "%" & dw & "%") & " or dw.dwmc like @p" & (p.Count - 1) & ")"
        Dim t As DataTable = seekdt("select left(cstr(" & j & ".rq),10) as 日期,wd.mc as 门店," & j & ".bh as 票据编号,dw.dwmc as 单位名称," & j & ".zffs as 方式," & _
            j & ".hk as 货款," & j & ".zk as 折扣," & j & ".jf as 应" & s & "金额," & j & ".df as 实" & s & "金额," & j & ".yg as 差额," & j & ".lr as 经办人," & j & ".bz as 备注" & _
            " from (" & j & " left join wd on (" & j & ".wd=wd.dm and wd.zl=0)) left join dw on " & j & ".dw=dw.dm" & w & " order by " & j & ".bh", p.ToArray)
        Return gridsum(DataGridView1, t, "单位名称", "货款,折扣,应" & s & "金额,实" & s & "金额,差额")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        showsf(ComboBox2.SelectedIndex, ComboBox3.SelectedValue & "", Trim(TextBox1.Text))
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim bh As String = Trim(DataGridView1.Item("票据编号", e.RowIndex).Value & "")
        ' As in seek_wlz, only the goods documents open.
        If bh <> "" AndAlso InStr("ABKLM", Mid(bh, 1, 1)) > 0 Then
            Dim f As New show_dj
            f.mydj(bh)
            f.Show()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        xlsgrid(DataGridView1, Me.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pntgrid(DataGridView1, Me.Text)
    End Sub
End Class

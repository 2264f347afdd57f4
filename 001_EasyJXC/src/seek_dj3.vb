''' <summary>
''' 其他收付 query of the current year's szz table (qtsz entries): income jg0 and expense jg1 by
''' month, store and class.
''' </summary>
Public Class seek_dj3

    Private Sub seek_dj3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        bindmonth(ComboBox2)
        bindwd(ComboBox3)
        ' The income classes (dm zl=5) and expense classes (zl=6) that qtsz offers, with a blank (all) entry.
        lstool.ComboBox_Bind_Data(ComboBox1, "select mc as dm,mc from dm where zl=5 or zl=6", True, "0")
    End Sub

    ''' <summary>
    ''' Month m (0 the whole year), store wd ("" all), class sfzl ("" all).
    ''' </summary>
    Friend Function showsz(ByVal m As Integer, ByVal wd As String, ByVal sfzl As String) As DataTable
        Dim j As String = "szz" & _yyyy
        Dim w As String = " where 1=1"
        Dim p As New List(Of Object)
        If m > 0 Then w &= " and " & j & ".m=" & par(p, m)
        If wd <> "" Then w &= " and " & j & ".wd=" & par(p, CInt(wd))
        If sfzl <> "" Then w &= " and " & j & ".sfzl=" & par(p, sfzl)
        Dim t As DataTable = seekdt("select left(cstr(" & j & ".rq),10) as 日期,wd.mc as 门店," & j & ".sfzl as 种类," & j & ".bz as 说明," & _
            j & ".jg0 as 收入," & j & ".jg1 as 支出," & j & ".lr as 输入 from " & j & " left join wd on (" & j & ".wd=wd.dm and wd.zl=0)" & w & _
            " order by " & j & ".rq," & j & ".id", p.ToArray)
        Return gridsum(DataGridView1, t, "说明", "收入,支出")
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        showsz(ComboBox2.SelectedIndex, ComboBox3.SelectedValue & "", ComboBox1.SelectedValue & "")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        xlsgrid(DataGridView1, Me.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        pntgrid(DataGridView1, Me.Text)
    End Sub
End Class

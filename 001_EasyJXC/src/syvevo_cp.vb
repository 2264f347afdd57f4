' 发布管理: the products with what syvevo_fp publishes of each, 产品 (sx2) and 求购 (sx3), and the
' fields it sends. Saving stamps a changed product's updatetime (求购) and updatetime1 (产品) in
' seconds since 1970-1-1, as syvevo_fp stamps them, so syvevo_fp sends it as an update.
Public Class syvevo_cp
    Dim myds As New DataSet
    ' thumb is a file name in the program's thumb folder, which syvevo_fp uploads.
    Dim f() As String = Split("sx2,sx3,catid,tid,keywords,price,syvevo_gqsl,period,bz,thumb", ",")

    Sub showgd()
        myds = lstool.DataSet_Create("select id,dm,mc," & String.Join(",", f) & " from cp order by dm", "0")
        DataGridView1.DataSource = myds.Tables(0)
    End Sub

    Private Sub syvevo_cp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        DataGridView1.AutoGenerateColumns = False              ' the designer's columns only
        showgd()
    End Sub

    ''' <summary>
    ''' Writes the products changed in the grid.
    ''' </summary>
    Friend Sub save()
        DataGridView1.EndEdit()
        BindingContext(myds.Tables(0)).EndCurrentEdit()
        Dim xt As Long = DateDiff(DateInterval.Second, CDate("1970-1-1"), Now)
        For Each r As DataRow In myds.Tables(0).Select("", "", DataViewRowState.ModifiedCurrent)
            lstool.SQL_Update("update cp set " & String.Join(",", f.Select(Function(c, i) c & "=@p" & i)) & ",updatetime=@p10,updatetime1=@p10 where id=@p11", "0", f.Select(Function(c) r(c)).Concat({xt, r("id")}).ToArray())
        Next
        showgd()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        save()
    End Sub

    ' Saves, then opens the upload tasks.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        save()
        Dim newChildForm As New syvevo_fp()
        newChildForm.MdiParent = Me.MdiParent
        newChildForm.Show()
    End Sub
End Class

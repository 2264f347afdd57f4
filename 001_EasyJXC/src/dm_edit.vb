Public Class dm_edit
    Dim zl As Integer
    Dim myid As Integer = 0
    Dim myds As New DataSet
    ''' <summary>
    ''' Call before the form loads. myzl picks the rows of table dm: 0 departments, 1 units, 2 job
    ''' titles, 3 partner grades, 4 payment methods, 5 income classes, 6 expense classes.
    ''' </summary>
    Public Sub thiszl(ByVal myfs As Integer, ByVal myzl As Integer)
        zl = myzl
    End Sub

    Private Sub dm_edit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        lstool.PC_Enter2Tab(e)                                  ' Enter moves focus to the next control.
    End Sub

    Sub mkempty()
        myid = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        Button3.Enabled = False
        TextBox1.Focus()
    End Sub

    Sub showgd()
        myds = lstool.DataSet_Create("select id,dm,mc from dm where zl=@p0 order by dm", "0", {zl})
        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("dm").HeaderText = "编码"
        DataGridView1.Columns("dm").Width = 80
        DataGridView1.Columns("mc").HeaderText = "名称"
        DataGridView1.Columns("mc").Width = 160
    End Sub

    Private Sub dm_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Me.Text = Split("部门设置,计量单位,职务设置,往来单位等级,支付方式,其他收入分类,其他支出分类", ",")(zl)
        showgd() : mkempty()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        myid = r.Cells("id").Value
        TextBox1.Text = r.Cells("dm").Value & ""
        TextBox2.Text = r.Cells("mc").Value & ""
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the edit fields; returns the refusal text, or "" when the row was written. The lists
    ''' that read these rows key on mc, so a name, like a non-empty code, is taken once per list.
    ''' </summary>
    Friend Function save() As String
        Dim mydm As String = Trim(TextBox1.Text), mymc As String = Trim(TextBox2.Text)
        If mymc = "" Then TextBox2.Focus() : Return "名称不能为空!"
        If lstool.SQL_Select_One_Values("select top 1 id from dm where zl=@p0 and (mc=@p1 or (dm=@p2 and dm<>'')) and id<>@p3", "0", True, {zl, mymc, mydm, myid}) <> "" Then
            TextBox1.Focus() : Return "编码或名称已存在!"
        End If
        If myid = 0 Then
            lstool.SQL_Update("insert into dm(zl,dm,mc,sx) values(@p0,@p1,@p2,0)", "0", {zl, mydm, mymc})
        Else
            lstool.SQL_Update("update dm set dm=@p0,mc=@p1 where id=@p2", "0", {mydm, mymc, myid})
        End If
        showgd() : mkempty()
        Return ""
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim r As String = save()
        If r <> "" Then MsgBox(r)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mkempty()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MsgBox("确信要删除本条数据吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
            lstool.SQL_Update("delete from dm where id=@p0", "0", {myid})
            showgd() : mkempty()
        End If
    End Sub
End Class

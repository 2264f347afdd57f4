''' <summary>
''' Maintains stores (zl 0) or warehouses (zl 1) in table wd, each with a whole-number code, name,
''' address, phone and disable flag. thiszl must set zl before Load titles the form and fills the
''' grid. A grid click loads a row, locks its code and offers delete only when nothing refers to it;
''' save checks the fields and inserts or updates by myid, and every write reloads the grid before
''' mkempty clears the form.
''' </summary>
Public Class dm_wd
    Dim zl As Integer
    ''' <summary>
    ''' 0 means a new row; CellClick sets it to the clicked row's id.
    ''' </summary>
    Dim myid As Integer = 0
    Dim myds As New DataSet
    ''' <summary>
    ''' Call before the form loads: 0 stores, 1 warehouses (table wd, column zl).
    ''' </summary>
    Public Sub thiszl(ByVal myfs As Integer)
        zl = myfs
    End Sub

    Private Sub dm_wd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        lstool.PC_Enter2Tab(e)                                  ' Enter moves focus to the next control.
    End Sub

    Sub mkempty()
        myid = 0
        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
        ' A new row needs a code, so mkempty unlocks what CellClick locks.
        TextBox1.ReadOnly = False
        CheckBox1.Checked = False
        Button3.Enabled = False
        TextBox1.Focus()
    End Sub

    Sub showgd()
        myds = lstool.DataSet_Create("select id,dm,mc,dz,dh,sx from wd where zl=@p0 order by dm", "0", {zl})
        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("dm").HeaderText = "编码"
        DataGridView1.Columns("dm").Width = 50
        DataGridView1.Columns("mc").HeaderText = "名称"
        DataGridView1.Columns("mc").Width = 100
        DataGridView1.Columns("dz").HeaderText = "地址"
        DataGridView1.Columns("dz").Width = 100
        DataGridView1.Columns("dh").HeaderText = "电话"
        DataGridView1.Columns("dh").Width = 70
        DataGridView1.Columns("sx").HeaderText = "禁用"
        DataGridView1.Columns("sx").Width = 36
    End Sub

    Private Sub dm_wd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Me.Text = IIf(zl = 0, "门店设置", "仓库设置")
        showgd() : mkempty()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        myid = r.Cells("id").Value
        TextBox1.Text = r.Cells("dm").Value & ""
        ' Documents, stock and users refer to the code, so it stays once created.
        TextBox1.ReadOnly = True
        TextBox2.Text = r.Cells("mc").Value & ""
        TextBox3.Text = r.Cells("dz").Value & ""
        TextBox4.Text = r.Cells("dh").Value & ""
        CheckBox1.Checked = CBool(r.Cells("sx").Value)
        ' Delete is offered only while no user, stock row or document of this year uses the code.
        Dim c As String = IIf(zl = 0, "wd", "ck"), d As Integer = CInt(TextBox1.Text)
        ' For a store the OrElse stops at zl = 0, so cp_my is searched only for warehouses;
        ' AndAlso skips the remaining queries after the first hit.
        Button3.Enabled = lstool.SQL_Select_One_Values("select top 1 id from users where " & c & "=@p0", "0", True, {d}) = "" _
            AndAlso lstool.SQL_Select_One_Values("select top 1 id from jxc" & _yyyy & " where " & c & "=@p0", "0", True, {d}) = "" _
            AndAlso (zl = 0 OrElse lstool.SQL_Select_One_Values("select top 1 id from cp_my where ck=@p0", "0", True, {d}) = "")
    End Sub

    ''' <summary>
    ''' Saves the edit fields; returns the refusal text, or "" when the row was written. The code
    ''' is a whole number, unique among the stores or among the warehouses.
    ''' </summary>
    Friend Function save() As String
        Dim mydm As Integer
        Dim mymc As String = Trim(TextBox2.Text)
        If mymc = "" Then TextBox2.Focus() : Return "名称不能为空!"
        ' The name is checked first, so a form with both fields empty reports the name; 12 passes,
        ' while 1.5 or A1 is refused.
        If Not Integer.TryParse(Trim(TextBox1.Text), mydm) Then TextBox1.Focus() : Return "编码应为整数!"
        ' Codes are unique within zl only, so store 1 and warehouse 1 may both exist.
        If lstool.SQL_Select_One_Values("select top 1 id from wd where zl=@p0 and dm=@p1 and id<>@p2", "0", True, {zl, mydm, myid}) <> "" Then
            TextBox1.Focus() : Return "编码已存在!"
        End If
        Dim mysx As Integer = IIf(CheckBox1.Checked, 1, 0)
        If myid = 0 Then
            ' A new store or warehouse starts with yg 0; the address and phone are saved
            ' untrimmed.
            lstool.SQL_Update("insert into wd(zl,dm,mc,dz,dh,yg,sx) values(@p0,@p1,@p2,@p3,@p4,0,@p5)", "0", {zl, mydm, mymc, TextBox3.Text, TextBox4.Text, mysx})
        Else
            ' The code is left out because it stays read-only once loaded; yg is not touched
            ' either.
            lstool.SQL_Update("update wd set mc=@p0,dz=@p1,dh=@p2,sx=@p3 where id=@p4", "0", {mymc, TextBox3.Text, TextBox4.Text, mysx, myid})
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
            lstool.SQL_Update("delete from wd where id=@p0", "0", {myid})
            showgd() : mkempty()
        End If
    End Sub
End Class

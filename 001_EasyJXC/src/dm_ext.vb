''' <summary>
''' Keeps the choice lists of the product detail fields in table dm: rows with this form's zl, dm
''' naming the field (ext1…ext6), mc the choice and sx a disable flag. A grid click loads a row and
''' its id, save inserts or updates by that id, and each write ends with showgd reloading the grid
''' and mkempty clearing the form for a new row.
''' </summary>
Public Class dm_ext
    Dim zl As Integer = 99
    ''' <summary>
    ''' 0 means a new row is being entered; CellClick sets it to the clicked row's id, and save and
    ''' delete act on it.
    ''' </summary>
    Dim myid As Integer = 0
    Dim myds As New DataSet
    ''' <summary>
    ''' Call before the form loads. The choice lists are the dm rows with zl = myzl (99) and dm =
    ''' 'ext1'…'ext6', one per product detail field whose cp_ext switch (_ext(i, 2)) is on.
    ''' </summary>
    Public Sub thiszl(ByVal myfs As Integer, ByVal myzl As Integer)
        zl = myzl
    End Sub

    Private Sub dm_ext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        lstool.PC_Enter2Tab(e)                                  ' Enter moves focus to the next control.
    End Sub

    Sub mkempty()
        myid = 0
        TextBox1.Text = ""
        CheckBox1.Checked = False
        Button3.Enabled = False
        TextBox1.Focus()
    End Sub

    Sub showgd()
        ' With no field enabled, SelectedValue is Nothing and & "" makes it empty, so only rows
        ' whose dm is empty would match.
        myds = lstool.DataSet_Create("select id,mc,sx from dm where zl=@p0 and dm=@p1 order by mc", "0", {zl, ComboBox1.SelectedValue & ""})
        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("mc").HeaderText = "名称"
        DataGridView1.Columns("mc").Width = 180
        DataGridView1.Columns("sx").HeaderText = "禁用"
        DataGridView1.Columns("sx").Width = 50
    End Sub

    Private Sub dm_ext_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        ' The same fields as dm_cp shows as combo boxes: a caption and the switch on.
        Dim t As New DataTable
        t.Columns.Add("dm") : t.Columns.Add("mc")
        For i As Integer = 0 To 5
            ' Field i becomes code ext(i+1): with a caption in _ext(2, 1) and its switch on, the
            ' row (ext3, caption) is added, and a field without a caption or switched off is left
            ' out.
            If _ext(i, 1) <> "" AndAlso CBool(_ext(i, 2)) Then t.Rows.Add("ext" & (i + 1), _ext(i, 1))
        Next
        ComboBox1.DisplayMember = "mc"
        ComboBox1.ValueMember = "dm"
        ' DataSource is set after the member names, so binding selects the first field and showgd,
        ' called next, already has a SelectedValue.
        ComboBox1.DataSource = t
        showgd() : mkempty()
    End Sub

    ''' <summary>
    ''' This event fires only on a user's choice, not on the binding in Load, and mkempty clears
    ''' myid so an edit never carries over to another field.
    ''' </summary>
    Private Sub ComboBox1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectionChangeCommitted
        showgd() : mkempty()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        myid = r.Cells("id").Value
        TextBox1.Text = r.Cells("mc").Value & ""
        CheckBox1.Checked = CBool(r.Cells("sx").Value)
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the edit fields into the chosen field's list; returns the refusal text, or "" when
    ''' the row was written.
    ''' </summary>
    Friend Function save() As String
        Dim myfield As String = ComboBox1.SelectedValue & "", mymc As String = Trim(TextBox1.Text)
        If myfield = "" Then Return "请选择商品细节!"
        If mymc = "" Then TextBox1.Focus() : Return "名称不能为空!"
        ' Names are unique within one field's list only, so ext1 and ext2 may both hold the same
        ' name; id<>myid keeps the edited row from matching itself.
        If lstool.SQL_Select_One_Values("select top 1 id from dm where zl=@p0 and dm=@p1 and mc=@p2 and id<>@p3", "0", True, {zl, myfield, mymc, myid}) <> "" Then
            TextBox1.Focus() : Return "名称已存在!"
        End If
        Dim mysx As Integer = IIf(CheckBox1.Checked, 1, 0)
        If myid = 0 Then
            lstool.SQL_Update("insert into dm(zl,dm,mc,sx) values(@p0,@p1,@p2,@p3)", "0", {zl, myfield, mymc, mysx})
        Else
            ' The field code dm is not written, so a row stays in the list it was created in.
            lstool.SQL_Update("update dm set mc=@p0,sx=@p1 where id=@p2", "0", {mymc, mysx, myid})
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

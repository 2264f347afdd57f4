''' <summary>
''' User maintenance form. The grid lists every users row, and a cell click loads that row into the
''' edit fields and sets myid. save writes the fields back, inserting when myid is 0 and updating
''' that row otherwise. mkempty clears the fields and sets myid back to 0, and it runs after each
''' save and delete, so the next save starts a new user. The ten rights are the first ten
''' CheckedListBox1 items, stored as q0…q9.
''' </summary>
Public Class user_edit
    ''' <summary>
    ''' Id of the row being edited, or 0 for a new user. save uses it to choose insert or update and
    ''' to decide whether a blank password gets hashed.
    ''' </summary>
    Dim myid As Integer = 0
    Dim myds As New DataSet

    Private Sub user_edit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        lstool.PC_Enter2Tab(e)                                  ' Enter moves focus to the next control.
    End Sub

    Sub mkempty()
        myid = 0
        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
        ComboBox1.SelectedIndex = -1 : ComboBox2.SelectedIndex = -1
        ' Only when the list has entries does the combo fall back to its first one, so a new user
        ' normally starts with a wd and ck value.
        If ComboBox3.Items.Count > 0 Then ComboBox3.SelectedIndex = 0
        If ComboBox4.Items.Count > 0 Then ComboBox4.SelectedIndex = 0
        NumericUpDown1.Value = 0
        ' The form needs CheckedListBox1 to hold at least ten items, because this loop, CellClick
        ' and save all index 0 to 9.
        For i As Integer = 0 To 9
            CheckedListBox1.SetItemChecked(i, False)
        Next
        ' Delete stays off until a grid row is clicked and myid names a real row.
        Button3.Enabled = False
        TextBox1.Focus()
    End Sub

    Sub showgd()
        myds = lstool.DataSet_Create("select id,name,un,bm,zw,lx,wd,ck,zk,q0,q1,q2,q3,q4,q5,q6,q7,q8,q9 from users order by id", "0")
        DataGridView1.DataSource = myds.Tables(0)
        ' All columns are hidden and only five are shown; the hidden columns still carry the
        ' values CellClick reads.
        For Each c As DataGridViewColumn In DataGridView1.Columns
            c.Visible = False
        Next
        Dim f() As String = {"name", "un", "bm", "zw", "lx"}, h() As String = {"姓名", "登录名", "部门", "职务", "联系方式"}
        For i As Integer = 0 To 4
            DataGridView1.Columns(f(i)).Visible = True
            DataGridView1.Columns(f(i)).HeaderText = h(i)
            DataGridView1.Columns(f(i)).Width = 75
        Next
    End Sub

    Private Sub user_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        ' The department and position lists use mc as both value and text, so CellClick restores
        ' them through Text; wd and ck restore through SelectedValue.
        lstool.ComboBox_Bind_Data(ComboBox1, "select mc as dm,mc from dm where zl=0", True, "0")
        lstool.ComboBox_Bind_Data(ComboBox2, "select mc as dm,mc from dm where zl=2", True, "0")
        lstool.ComboBox_Bind_Data(ComboBox3, "select mc,dm from wd where zl=0 order by dm", False, "0")
        lstool.ComboBox_Bind_Data(ComboBox4, "select mc,dm from wd where zl=1 order by dm", False, "0")
        showgd() : mkempty()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A header click gives RowIndex -1.
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        myid = r.Cells("id").Value
        TextBox1.Text = r.Cells("name").Value & ""
        TextBox2.Text = r.Cells("un").Value & ""
        ' The password box is left blank, so saving unchanged keeps the stored hash.
        TextBox3.Text = ""
        TextBox4.Text = r.Cells("lx").Value & ""
        ComboBox1.Text = r.Cells("bm").Value & ""
        ComboBox2.Text = r.Cells("zw").Value & ""
        ComboBox3.SelectedValue = r.Cells("wd").Value & ""
        ComboBox4.SelectedValue = r.Cells("ck").Value & ""
        ' Val turns an empty zk into 0.
        NumericUpDown1.Value = Val(r.Cells("zk").Value & "")
        For i As Integer = 0 To 9
            CheckedListBox1.SetItemChecked(i, CBool(r.Cells("q" & i).Value))
        Next
        ' The signed-in user cannot delete himself.
        Button3.Enabled = (CStr(myid) <> _users(0))
    End Sub

    ''' <summary>
    ''' Saves the edit fields; returns the refusal text, or "" when the row was written. The login
    ''' name is unique, and the password is stored as login checks it, an MD5 hash.
    ''' </summary>
    Friend Function save() As String
        Dim myname As String = Trim(TextBox1.Text), myun As String = Trim(TextBox2.Text)
        If myname = "" Then TextBox1.Focus() : Return "姓名不能为空!"
        If myun = "" Then TextBox2.Focus() : Return "登录名不能为空!"
        ' id<>myid keeps the row from clashing with itself; a new user has myid 0.
        If lstool.SQL_Select_One_Values("select top 1 id from users where un=@p0 and id<>@p1", "0", True, {myun, myid}) <> "" Then
            TextBox2.Focus() : Return "登录名已存在!"
        End If
        ' q0…q9 are the rights login turns into _q1…_q10; an empty password box keeps the stored one.
        Dim f As New List(Of String)(Split("name,un,lx,bm,zw,wd,ck,zk,q0,q1,q2,q3,q4,q5,q6,q7,q8,q9", ","))
        Dim v As New List(Of Object) From {myname, myun, TextBox4.Text, ComboBox1.Text, ComboBox2.Text, ComboBox3.SelectedValue, ComboBox4.SelectedValue, CInt(NumericUpDown1.Value)}
        For i As Integer = 0 To 9
            v.Add(CheckedListBox1.GetItemChecked(i))
        Next
        ' The field and value lists stay the same length. An edit with a blank box has 18 of each,
        ' so the update uses @p0…@p17 and puts the id in @p18. A new user has 19, the insert uses
        ' @p0…@p18, and cs is written as 0.
        If myid = 0 OrElse TextBox3.Text <> "" Then f.Add("pwd") : v.Add(lstool.Encrypt_HashPassword(TextBox3.Text, "MD5"))
        If myid = 0 Then
            lstool.SQL_Update("insert into users(" & String.Join(",", f) & ",cs) values(@p" & String.Join(",@p", Enumerable.Range(0, v.Count)) & ",0)", "0", v.ToArray())
        Else
            lstool.SQL_Update("update users set " & String.Join(",", f.Select(Function(c, i) c & "=@p" & i)) & " where id=@p" & v.Count, "0", v.Concat({myid}).ToArray())
        End If
        ' Rebuilding the grid and clearing the fields makes the next save an insert.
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
            ' Deletes the row last clicked.
            lstool.SQL_Update("delete from users where id=@p0", "0", {myid})
            showgd() : mkempty()
        End If
    End Sub
End Class

' Records and lists one month's other income or other expenses for one store, in the current
' year's szz table. The mode in zl is set through thiszl before the form loads. It picks the
' amount column (jg0 or jg1), the category list and the title. showmx fills the grid for the
' chosen store and category and adds a total row. Double-clicking a row loads that entry into the
' edit panel, and saving inserts it when myid is 0 or updates it otherwise; after a save or delete
' the list is reloaded and the editor reset.
Imports LS_CS
Public Class qtsz
    ''' <summary>
    ''' Mode "0" for income or "1" for expenses; it is joined into column names such as jg1 and also
    ''' used as a number in (1 - zl).
    ''' </summary>
    Dim zl As String = "0"
    ''' <summary>
    ''' Zero while a new entry is being typed; otherwise the id of the entry opened from the grid.
    ''' </summary>
    Dim myid As Integer = 0
    ''' <summary>
    ''' Category chosen in ListBox1; empty means no category filter.
    ''' </summary>
    Dim zlmc As String = ""

    ''' <summary>
    ''' Holds the grid rows plus the added total row; export and print use this same data.
    ''' </summary>
    Dim myds As New DataSet
    Public Sub thiszl(ByVal myfs As Integer)
        zl = myfs

    End Sub
    Private Sub qtsz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is turned into Tab, so it moves to the next field instead of submitting.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Puts the editor into new-entry state: myid 0, amount 0, first store and category, delete
    ''' disabled.
    ''' </summary>
    Sub mkempty()

        myid = 0
        TextBox5.Text = 0
        TextBox11.Text = ""
        ComboBox0.SelectedIndex = 0
        ComboBox1.SelectedIndex = 0
        Button6.Enabled = False

    End Sub
    Sub showmx()
        Dim mystr, wdstr As String
        wdstr = ComboBox2.SelectedValue
        ' The amount column is aliased to jg, so the grid, the total and printing work the same in
        ' both modes; rows that carry an amount of the other mode are left out. The category filter
        ' is added only when a category is selected, with its quotes doubled for the SQL literal.
        mystr = "select szz" + _yyyy + ".id,rq,mc,sfzl,bz,jg" + zl + " as jg,lr  from szz" + _yyyy + ",wd where (wd=dm and zl=0) and wd=" + wdstr + " and m=" + _mm + " and jg" & (1 - zl) & "=0" _
                & IIf(zlmc = "", "", " and sfzl='" & zlmc.Replace("'", "''") & "'")
        myds.Clear()
        myds = lstool.DataSet_Create(mystr, "0")

        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("rq").HeaderText = "日期"
        DataGridView1.Columns("rq").Width = 80
        DataGridView1.Columns("mc").Width = 80
        DataGridView1.Columns("mc").HeaderText = "门店"
        DataGridView1.Columns("sfzl").Width = 80
        DataGridView1.Columns("sfzl").HeaderText = "种类"
        DataGridView1.Columns("bz").Width = 210
        DataGridView1.Columns("bz").HeaderText = "说明"
        DataGridView1.Columns("jg").Width = 80
        DataGridView1.Columns("jg").HeaderText = "金额"
        DataGridView1.Columns("jg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("lr").Width = 60
        DataGridView1.Columns("lr").HeaderText = "输入"
        ' The sum is taken before the total row is added, so amounts 100 and 250 give a total of
        ' 350, not 700.
        If myds.Tables(0).Rows.Count > 0 Then
            Dim mydr As DataRow
            mydr = myds.Tables(0).NewRow()
            mydr("sfzl") = " 合 计 "
            mydr("jg") = myds.Tables(0).Compute("sum(jg)", True)
            myds.Tables(0).Rows.Add(mydr)

            ' Export and print stay off until a listing has rows.
            Button7.Enabled = True
            Button9.Enabled = True
        End If


    End Sub
    '赋当前记录值

    Sub mydate()

        Dim myarr() As String
        ' Fields come back in the select order (wd, sfzl, jg, bz, rq); an empty first field means
        ' no such id, so the editor is reset.
        myarr = lstool.SQL_Select_One_Record("select wd,sfzl,jg" + zl + " as jg,bz,rq from szz" + _yyyy + " where id=" & myid, "0")

        If myarr(0) <> "" Then
            Me.ComboBox0.SelectedValue = myarr(0)
            ComboBox1.Text = myarr(1)
            TextBox5.Text = myarr(2)
            TextBox11.Text = myarr(3)
            DateTimePicker1.Value = myarr(4)
            Button6.Enabled = True
            Panel1.Visible = True
        Else
            mkempty()
        End If


    End Sub
    Private Sub qtsz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        '门店绑定
        Dim sqlstr, tmpstr As String

        ' Users who are not admins see only their own store; admins see every store in dm order.
        sqlstr = "select mc,dm from wd where zl=0 and dm=" & _userwd
        If _syswd = True Then  '管理员的设置
            sqlstr = "select mc,dm from wd where zl=0 order by dm"
        End If
        lstool.ComboBox_Bind_Data(Me.ComboBox0, sqlstr, False, "0")
        lstool.ComboBox_Bind_Data(Me.ComboBox2, sqlstr, False, "0")
        ' The listing starts with the first store in the bound list.
        Me.ComboBox2.SelectedIndex = 0
        Me.CancelButton = Me.Button4

        '收支种类 选项绑定
        tmpstr = "select mc as dm,mc from dm where zl=5"
        ' Expense mode lists categories from dm zl=6 instead of 5, and both lists use the name as
        ' the value, so the name itself is what gets stored.
        If zl = 1 Then
            tmpstr = "select mc as dm,mc from dm where zl=6"
        End If
        lstool.ComboBox_Bind_Data(Me.ComboBox1, tmpstr, True, "0")
        lstool.ListBox_Bind_Data(Me.ListBox1, tmpstr, False, "0")

        Select Case zl
            Case 0
                Me.Text = "本月其他收入"
            Case 1
                Me.Text = "本月其他支出"
        End Select

        Panel1.Visible = False
        myid = 0

        mkempty()

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim rowi As Integer
        Dim myids As String
        rowi = DataGridView1.CurrentRow.Index
        ' Appending "" turns the total row's null id into an empty string, so double-clicking the
        ' total row does nothing.
        myids = DataGridView1.Item("id", rowi).Value & ""
        If myids <> "" Then
            myid = CInt(myids)
            mydate()

        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mkempty()
        Panel1.Visible = True

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim tmdstr, mydate, zb, sfzl, bzsm As String
        Dim wdstr As Integer
        wdstr = ComboBox0.SelectedValue
        mydate = DateTimePicker1.Value.Date()
        sfzl = ComboBox1.Text.Replace("'", "''")
        zb = TextBox5.Text
        bzsm = TextBox11.Text.Replace("'", "''")


        If Not IsNumeric(zb) Then
            MsgBox("金额错误！")
            TextBox5.Focus()
            Exit Sub
        End If
        ' Re-formats the checked amount with the invariant culture, so the SQL always gets a dot
        ' decimal; for example, 12,50 typed under a comma-decimal culture is written as 12.50.
        zb = CDec(zb).ToString(Globalization.CultureInfo.InvariantCulture)

        tmdstr = ""
        ' New entries are filed under the current month _mm; an update also rewrites the entering
        ' user to the one saving now.
        If myid = 0 Then
            tmdstr = "insert into szz" + _yyyy + "(m,wd,sfzl,jg" + zl + _
            ",bz,lr,rq) values(" + _mm + "," & wdstr & ",'" & sfzl & "'," & zb & ",'" & bzsm & "','" & _users(1) & "','" & mydate & "')"
        Else
            tmdstr = "update szz" + _yyyy + " set sfzl='" & sfzl & "',wd=" & wdstr & ",rq='" & mydate & "',jg" + zl + " = " & zb & ",bz='" & bzsm & "',lr='" & _users(1) & "' where id=" & myid
        End If

        lstool.SQL_Update(tmdstr, "0")

        Panel1.Visible = False

        ' The list is reloaded first, then the editor is reset for the next entry.
        showmx()
        mkempty()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Enabled only while an entry opened from the list is shown; deletes that entry.
        If MsgBox("确信要删除本条数据吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
            lstool.SQL_Update("delete from szz" + _yyyy + " where id=@p0", "0", {myid})
            Panel1.Visible = False
            showmx()
            mkempty()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Drops the category filter and lists every category again.
        zlmc = ""
        showmx()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Panel1.Visible = False
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Picking a category filters the listing to it at once.
        zlmc = ListBox1.Text
        showmx()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The export includes the total row; afterwards any EXCEL processes are ended.
        lstool.out2xls(myds, "0", "导出_" & Me.Text & "表.xls", _tmpps, True, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim f(2) As String
        ' Column indexes start at 1 to skip the hidden id column; the headers below follow the
        ' same order.
        f(0) = "1,2,3,4,5,6"
        f(1) = "日期,门店,种类,说明,金额,输入"
        lstool.DataSet_Pnt(myds, "0", _dw(1), Me.Text & "表", f, 14.25, 10, _PrintPreview, True) 'True页下合计
        lstool.PC_KillProcess("EXCEL")
    End Sub
End Class

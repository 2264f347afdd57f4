Imports System
Imports System.Data
Imports LS_CS
Imports Excel = Microsoft.Office.Interop.Excel
Imports LSDataGridView
Public Class wlz_qcjc
    ''' <summary>
    ''' Set through thiszl before the form is shown. It filters every query on the wlz and dw
    ''' tables, is written into the fx column on insert, and picks the captions: 0 gives one set of
    ''' titles, any other value the other set.
    ''' </summary>
    Dim zl As Integer
    Public Sub thiszl(ByVal myfs As Integer)
        zl = myfs
    End Sub
    ''' <summary>
    ''' Stays 0 until Load has bound and positioned ComboBox0, so SelectedIndexChanged does not call
    ''' showgd while the combo is still being filled; Load makes that first call itself.
    ''' </summary>
    Dim cs As Integer = 0
    Dim myds As New DataSet
    ''' <summary>
    ''' 0 means Button1 inserts a new row. A non-zero value is the id of the row loaded by a grid
    ''' double-click, and Button1 then updates that row; olddm and oldyg keep that row's original
    ''' code and amount so they can be reversed.
    ''' </summary>
    Dim myid As Integer = 0
    Dim olddm As String = ""
    Dim oldyg As Decimal = 0
    ''' <summary>
    ''' Returns the form to new-entry mode and disables delete. showgd calls it after every refresh,
    ''' so a save or delete never leaves a stale myid behind.
    ''' </summary>
    Sub mkempty()
        olddm = ""
        oldyg = 0
        myid = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        Labeldw.Text = ""
        Button2.Enabled = False
    End Sub
    ''' <summary>
    ''' Adds yg to the running yg total of the dw row whose dm matches; a negative yg subtracts. The
    ''' wd argument is not used in the SQL.
    ''' </summary>
    Sub wlzadd(ByVal wd As Integer, ByVal dm As String, ByVal yg As Decimal)
        Dim mysql As String
        mysql = "update dw set yg=yg+" & yg & " where  dm='" & Replace(dm & "", "'", "''") & "'"
        lstool.SQL_Update(mysql, "0")
    End Sub
    Sub showgd(ByVal wd As Integer)
        Dim mysql As String
        Dim newrow As DataRow
        ' The table name is built from _yyyy. Only rows with m=0 are read, for the chosen wd and
        ' the current zl, and each is joined to dw on dw=dm to get its name.
        mysql = "select wlz" & _yyyy & ".id,dw,dwmc, wlz" & _yyyy & ".yg from wlz" & _yyyy & ",dw where m=0 and dw=dm and wlz" & _yyyy & ".wd=" & wd & " and zl=" & zl
        myds.Clear()
        myds = lstool.DataSet_Create(mysql, "0")
        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("dw").Width = 80
        DataGridView1.Columns("dw").HeaderText = "编码"
        DataGridView1.Columns("dwmc").Width = 180
        DataGridView1.Columns("dwmc").HeaderText = "单位名称"
        DataGridView1.Columns("yg").Width = 80
        DataGridView1.Columns("yg").HeaderText = IIf(zl = 0, "应收金额", "应付金额")
        DataGridView1.Columns("yg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' A total row is appended only when there is data. It has no id, which is why the
        ' double-click handler skips the last grid row.
        If myds.Tables(0).Rows.Count > 0 Then
            newrow = myds.Tables(0).NewRow
            newrow("dwmc") = "===  合 计  ==="
            ' Sum is taken before the total row is added, so the total does not count itself:
            ' amounts 100 and 250 give 350.
            newrow("yg") = myds.Tables(0).Compute("sum(yg)", True)
            myds.Tables(0).Rows.Add(newrow)
            Button7.Enabled = True
            Button9.Enabled = True
        End If
        mkempty()


    End Sub

    Private Sub wlz_qcjc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is swallowed and sent as Tab, so Enter moves to the next field.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub wlz_qcjc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Dim mysql As String
        ' Without _syswd only the user's own wd is offered; with it every wd with zl=0 is offered.
        ' SelectedIndex=0 needs at least one row.
        mysql = "select mc,dm from wd where zl=0 and dm=" & _userwd
        If _syswd = True Then
            mysql = "select mc,dm from wd where zl=0 order by dm"
        End If
        lstool.ComboBox_Bind_Data(ComboBox0, mysql, False, "0")
        ComboBox0.SelectedIndex = 0
        showgd(ComboBox0.SelectedValue)
        cs = 1
        GroupBox4.Location = New System.Drawing.Point(83, 59)
        GroupBox4.BringToFront()
        If zl = 0 Then
            Text = "期初应收金额"
            Label2.Text = "应收金额："
            GroupBox3.Text = "初期应收客户金额列表"
        Else
            Text = "期初应付金额"
            Label2.Text = "应付金额："
            GroupBox3.Text = "初期应付给供货商金额列表"
        End If
    End Sub

    Private Sub ComboBox0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox0.SelectedIndexChanged
        If cs = 1 Then
            showgd(ComboBox0.SelectedValue)
        End If

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        showgd(ComboBox0.SelectedValue)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim wd As Integer = ComboBox0.SelectedValue
        Dim dm As String = TextBox1.Text
        If dm = "" Then
            MsgBox("请输入单位编码!")
            TextBox1.Focus()
            Exit Sub
        End If
        Dim yg As String = Trim(TextBox2.Text & "")
        If IsNumeric(yg) = False Then
            MsgBox("应为数字!")
            TextBox2.Focus()
            Exit Sub
        End If
        ' Parsed in the current culture and rewritten with the invariant culture, so the SQL text
        ' uses "." as its decimal point; in a comma-decimal culture "1,5" becomes "1.5". The
        ' string is converted back to Decimal when it is passed to wlzadd.
        yg = CDec(yg).ToString(Globalization.CultureInfo.InvariantCulture)
        Dim mysql As String = ""
        ' The dw balance is adjusted before the wlz row is written.
        If myid = 0 Then
            wlzadd(wd, dm, yg)
            ' jf and yg both receive the entered amount, and fx receives zl.
            mysql = "insert into wlz" & _yyyy & "(m,wd,dw,fx,jf,yg,bz,lr) values(0," & wd & ",'" & Replace(dm, "'", "''") & "'," & zl & "," & yg & "," & yg & ",'期初结存金额','" & _users(1) & "')"
        Else
            ' The old amount is reversed from the old code before the new amount is added to the
            ' new code. Changing A 100 to B 150 runs wlzadd(A,-100) and then wlzadd(B,150).
            wlzadd(wd, olddm, -oldyg)
            wlzadd(wd, dm, yg)
            mysql = "update wlz" & _yyyy & " set dw='" & Replace(dm, "'", "''") & "', jf=" & yg & ", yg=" & yg & " where id=" & myid
        End If
        lstool.SQL_Update(mysql, "0")
        showgd(wd)
    End Sub

    ''' <summary>
    ''' On an exact dm match with sx=0, the name is shown and focus moves to the amount box.
    ''' Otherwise, if the text is not empty, GroupBox4 opens a picker listing codes or names that
    ''' contain the text, leaving out codes that start with 'sys_'. Empty text does nothing.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Dim myresult As String
        Dim mysql As String
        Dim sxlr As String = Trim(TextBox1.Text & "")
        myresult = Trim(lstool.SQL_Select_One_Values("select dwmc from dw where  zl=" & zl & " and dm='" & Replace(sxlr, "'", "''") & "' and sx=0 ", "0", True) & "")
        If myresult <> "" Then
            Labeldw.Text = myresult
            TextBox2.Focus()
        ElseIf sxlr <> "" Then
            Labeldw.Text = ""
            ' Makes Esc run Button10, which closes the picker.
            Me.CancelButton = Button10
            GroupBox4.Visible = True
            mysql = "select dwmc as mc,dm  from dw where  zl=" & zl & " and (dm like '%" & Replace(sxlr, "'", "''") & "%' " & " or dwmc like '%" & Replace(sxlr, "'", "''") & "%') and sx=0 " & _
            " and left(dm,4)<>'sys_'" & _
            " order by dm "
            lstool.ListBox_Bind_Data(ListBox1, mysql, False, "0")
            ListBox1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same effect as double-clicking ListBox1: copies the chosen name and code back and hides the
    ''' picker.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Labeldw.Text = ListBox1.Text
        TextBox1.Text = ListBox1.SelectedValue
        GroupBox4.Visible = False
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Opens dm_wldw with the same zl, so a missing unit can be created there.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        GroupBox4.Visible = False
        Dim mydm_wldw As New dm_wldw
        mydm_wldw.thiszl(zl)
        mydm_wldw.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        GroupBox4.Visible = False
        TextBox1.Focus()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        Labeldw.Text = ListBox1.Text
        TextBox1.Text = ListBox1.SelectedValue
        GroupBox4.Visible = False
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Button2 is enabled only after a double-click has loaded a row, so myid, olddm and oldyg
    ''' refer to that row. After the row is deleted, its amount is subtracted from the dw total.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox("确信要删除本条数据吗?", MsgBoxStyle.YesNo, "警告") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        Dim mysql As String = "delete from wlz" & _yyyy & " where id=" & myid
        lstool.SQL_Update(mysql, "0")
        wlzadd(ComboBox0.SelectedValue, olddm, -oldyg)
        showgd(ComboBox0.SelectedValue)
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' The last grid row is the total row whenever data exists.
        Dim currow As Integer = DataGridView1.CurrentRow.Index
        If currow = DataGridView1.Rows.Count - 1 Then
            Exit Sub
        End If
        ' The row is read again from the database rather than from the grid. Result indices 1 to 3
        ' follow the select order: dw, dwmc, yg.
        myid = DataGridView1("id", currow).Value
        Dim mysql As String
        Dim myresult() As String
        Dim wd As Integer = ComboBox0.SelectedValue
        mysql = "select wlz" & _yyyy & ".id,dw,dwmc, wlz" & _yyyy & ".yg from wlz" & _yyyy & ",dw where m=0 and dw=dm and wlz" & _yyyy & ".wd=" & wd & " and zl=" & zl & " and wlz" & _yyyy & ".id=" & myid
        myresult = lstool.SQL_Select_One_Record(mysql, "0")
        TextBox1.Text = myresult(1)
        Labeldw.Text = myresult(2)
        TextBox2.Text = myresult(3)
        olddm = myresult(1)
        oldyg = myresult(3)
        Button2.Enabled = True
        TextBox1.Focus()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Exports myds including the total row, then calls PC_KillProcess for "EXCEL".
        lstool.out2xls(myds, "0", "导出_" & Text & "表.xls", _tmpps, True, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Prints myds with the form's title, then calls PC_KillProcess for "EXCEL" as the export
        ' does.
        lstool.DataSet_Pnt(myds, "0", _dw(1), Text & "表", Nothing, 14.25D, 10, _PrintPreview, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub
End Class

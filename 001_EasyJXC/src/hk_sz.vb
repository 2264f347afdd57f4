Imports LS_CS
Imports System.Globalization
Imports System.Windows.Forms
Public Class hk_sz
    ''' <summary>
    ''' zl is the voucher letter given through thiszl. It starts every voucher number bh, and
    ''' dj_show lists only rows whose bh begins with it. When it is "U" the form title becomes
    ''' 付采购货款; otherwise it becomes 收销售货款.
    ''' </summary>
    Dim zl As String ''收或付
    ''' <summary>
    ''' mkempty sets fx to "0" when zl is "U" and to "1" otherwise. Every unit lookup then turns fx
    ''' "0" into dw.zl=1 and anything else into dw.zl=0. The info panel also reads fx to choose
    ''' between the 应付 and 应收 labels.
    ''' </summary>
    Dim fx As String ''收或付的反向
    ''' <summary>
    ''' Zero means the entry panel holds a new voucher. Any other value is the id of the wlz row
    ''' that dj_show2 loaded, which Button5 then updates or Button6 deletes.
    ''' </summary>
    Dim myid As Integer = 0 '当前单据ID
    Dim myds As New DataSet '当前单据列表数据集
    Dim mydsdw As New DataSet '当前单位数据集
    Dim mydsinfo As New DataSet '当前单位的往来情况
    ''' <summary>
    ''' Call this before the form loads, because hk_sz_Load and mkempty read zl to set the title and
    ''' fx.
    ''' </summary>
    Sub thiszl(ByVal myfs As String)
        zl = myfs
    End Sub

    ''' <summary>
    ''' Resets the entry panel to a new voucher. Button6 stays disabled until dj_show2 loads an
    ''' existing row, so only a saved voucher can be deleted.
    ''' </summary>
    Sub mkempty()
        myid = 0
        TextBox2.Text = ""
        TextBox5.Text = 0
        TextBox11.Text = ""
        Labeldw.Text = ""
        Button6.Enabled = False
        If zl = "U" Then
            fx = "0"
        Else
            fx = "1"
        End If
        DateTimePicker1.Value = Now.Date
        ' These labels use Me.Text, so the title must already be set; hk_sz_Load sets it before
        ' calling mkempty.
        Label13.Text = Me.Text & "日期："
        Label1.Text = Me.Text & "人：" & _users(1)
    End Sub

    ''' <summary>
    ''' Lists the current month's vouchers (m=_mm) from the year table wlz+_yyyy whose number starts
    ''' with zl, joined to store and unit names.
    ''' </summary>
    Sub dj_show(ByVal wd As String)
        Dim sqls As String
        Dim sqlwd As String = ""
        ' An empty or non-numeric wd adds no store filter, so every store with wd.zl=0 is shown. A
        ' numeric wd is appended unquoted and narrows the list to that store.
        If wd <> "" Then
            If IsNumeric(wd) Then
                sqlwd = " and wd.dm=" & wd
            End If
        End If
        sqls = "select wlz" + _yyyy + ".id,wlz" + _yyyy + ".rq,wd.mc,wlz" + _yyyy + ".bh,dwmc,df,wlz" + _yyyy + ".lr,wlz" + _yyyy + ".bz  from wlz" + _yyyy + ",wd,dw where (wlz" + _yyyy + ".wd=wd.dm and wd.zl=0  " + sqlwd + ") and wlz" + _yyyy + ".dw=dw.dm and m=" + _mm + "  and left(bh,1)='" + zl + "'"
        myds.Clear()
        myds = lstool.DataSet_Create(sqls, "0")
        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("rq").Width = 80
        DataGridView1.Columns("rq").HeaderText = "日期"
        DataGridView1.Columns("mc").Width = 60
        DataGridView1.Columns("mc").HeaderText = "门店"
        DataGridView1.Columns("bh").Width = 140
        DataGridView1.Columns("bh").HeaderText = "编号"
        DataGridView1.Columns("dwmc").Width = 150
        DataGridView1.Columns("dwmc").HeaderText = "单位名称"
        DataGridView1.Columns("df").Width = 80
        DataGridView1.Columns("df").HeaderText = "金额"
        DataGridView1.Columns("df").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("lr").Width = 80
        DataGridView1.Columns("lr").HeaderText = "人员"
        DataGridView1.Columns("bz").Width = 180
        DataGridView1.Columns("bz").HeaderText = "说明"
        ' The totals row is added only when rows exist, and it has no id.
        ' DataGridView1_DoubleClick ignores rows without an id, so the totals row cannot be
        ' opened. It stays in myds, so export and print include it.
        If myds.Tables(0).Rows.Count > 0 Then
            Dim myrow As DataRow '添加合计行
            myrow = myds.Tables(0).NewRow
            myrow("dwmc") = "===  合 计  ==="
            ' The sum is computed before the totals row is added, so it covers only real vouchers;
            ' for example, rows of 100 and 250.5 give 350.5.
            myrow("df") = myds.Tables(0).Compute("sum(df)", True)
            myds.Tables(0).Rows.Add(myrow)
            Button7.Enabled = True
            Button9.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Loads one voucher by id. The returned array follows the select's column order: 2 wd, 4 zffs,
    ''' 5 dw, 7 df, 9 bz, 10 lr, 11 rq. An empty first element means no row was found, and nothing
    ''' on the form changes.
    ''' </summary>
    Sub dj_show2(ByVal thisid As Integer)
        Dim tmp() As String = lstool.SQL_Select_One_Record("select id,m,wd,bh,zffs,dw,jf,df,yg,bz,lr,rq from wlz" + _yyyy + " where id=" & thisid, "0")
        If tmp(0) <> "" Then
            myid = CInt(tmp(0))
            TextBox2.Text = tmp(5)
            ComboBox0.SelectedValue = tmp(2)
            ComboBox4.Text = tmp(4)
            TextBox11.Text = tmp(9)
            TextBox5.Text = tmp(7)
            ' The voucher stores only the unit code, so the name is read from dw separately and
            ' the code's quotes are doubled for the literal.
            Labeldw.Text = Trim(lstool.SQL_Select_One_Values("select dwmc from dw where  dm='" & Replace(tmp(5), "'", "''") & "'  ", "0", True) & "")
            DateTimePicker1.Value = CDate(tmp(11))
            Label1.Text = Me.Text & "人：" & tmp(10)
            Button6.Enabled = True
            Panel1.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The SQL passed in must return the columns dm, dwmc and yg, because the grid is formatted by
    ''' those names.
    ''' </summary>
    Sub dw_show(ByVal dpsql As String) '单位单位显示
        mydsdw.Clear()
        mydsdw = lstool.DataSet_Create(dpsql, "0")
        LsDataGridViewdw.DataSource = mydsdw.Tables(0)
        LsDataGridViewdw.Columns("dm").Width = 60
        LsDataGridViewdw.Columns("dm").HeaderText = "编码"
        LsDataGridViewdw.Columns("dwmc").Width = 200
        LsDataGridViewdw.Columns("dwmc").HeaderText = "名称"
        LsDataGridViewdw.Columns("yg").Width = 70
        LsDataGridViewdw.Columns("yg").HeaderText = "欠款"
        LsDataGridViewdw.Columns("yg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' With no match, a placeholder row with an empty dm is added. Double-clicking it therefore
        ' writes an empty code into TextBox2.
        If mydsdw.Tables(0).Rows.Count = 0 Then
            Dim myrow As DataRow '未查到时，加入空行
            myrow = mydsdw.Tables(0).NewRow
            myrow("dwmc") = "未查到"
            mydsdw.Tables(0).Rows.Add(myrow)
        End If
        LsDataGridViewdw.Focus()
    End Sub

    ''' <summary>
    ''' Saves the entry panel. It requires a unit code and an amount that is non-empty, numeric and
    ''' not zero; negative amounts pass. It then inserts or updates the wlz row and adjusts the
    ''' unit's balance in dw.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim bh As String
        Dim yg As Decimal
        Dim dm As String
        Dim dj As String
        Dim wd As Integer = ComboBox0.SelectedValue
        Dim zffs As String = Replace(ComboBox4.Text, "'", "''")
        Dim dw As String = TextBox2.Text
        Dim df As String = TextBox5.Text
        Dim bz As String = Replace(TextBox11.Text, "'", "''")
        Dim rq As String = DateTimePicker1.Value
        If dw = "" Then
            MsgBox("请输入对方单位编码！")
            TextBox2.Focus()
        Else
            If df = "" Then
                MsgBox("金额错误!")
                TextBox5.Focus()
                Exit Sub
            End If

            If Not IsNumeric(df) Then
                MsgBox("金额错误!")
                TextBox5.Focus()
                Exit Sub
            End If
            If CDbl(df) = 0 Then
                MsgBox("金额错误!")
                TextBox5.Focus()
                Exit Sub
            End If
            ' Rewrites the amount in invariant form so the SQL always uses "." as the decimal
            ' separator; for example, "12.50" becomes "12.5".
            df = CDec(CDbl(df)).ToString(CultureInfo.InvariantCulture)

            ' The stored yg is the negated amount, and wlzadd adds it to the unit's balance; for
            ' example, an amount of 300 lowers dw.yg by 300.
            yg = -CDbl(df)

            bh = ""
            ' A new number is zl, dm, _yyyy and _mm followed by a five-character sequence. The
            ' highest existing bh with the same first ten characters is read; with none, sequence
            ' 00000 is assumed.
            If myid = 0 Then '新增
                dm = lstool.CHR_BH2X(wd, 3, "0", "L")
                bh = lstool.SQL_Select_One_Values("select top 1 bh  from wlz" + _yyyy + " where wd=" & wd & "   and left(bh,10)='" & zl & dm & _yyyy & _mm & "' order by bh desc", "0", True)
                If bh = "" Then
                    bh = zl & dm & _yyyy & _mm & "00000"
                End If
                ' Mid(bh,11,5) takes the five characters after the prefix and adds one; for
                ' example, a last number ending in 00007 gives 8, which is then formatted by
                ' CHR_BH2X to width 5.
                bh = zl & dm & _yyyy & _mm & lstool.CHR_BH2X(Mid(bh, 11, 5) + 1, 5, "0", "L")
            End If

            dj = ""
            If myid = 0 Then '新增
                ' For a new voucher, the unit's balance changes before the row is inserted.
                wlzadd(wd, dw, yg)
                dj = "insert into wlz" + _yyyy + "(m,wd,bh,zffs,dw,jf,df,yg,bz,rq,lr) values(" & _mm & "," & wd & ",'" & bh & "','" & zffs & "','" & Replace(dw, "'", "''") & "',0," & df & "," & yg.ToString(CultureInfo.InvariantCulture) & ",'" & bz & "','" & rq & "','" & _users(1) & "')"
            Else
                ' Editing first reverses the old row by adding back its stored df, then applies
                ' the new amount. For example, old 200 for unit A and new 150 for unit B gives A
                ' +200 and B -150, and this also holds when A and B are the same unit.
                Dim tmp() As String = lstool.SQL_Select_One_Record("select wd,dw,df from wlz" + _yyyy + " where id=" & myid, "0")
                wlzadd(CInt(tmp(0)), tmp(1), CDec(tmp(2))) '冲销以前的往来
                wlzadd(wd, dw, yg) '做新的往来
                dj = "update wlz" + _yyyy + " set wd=" & wd & ",dw='" & Replace(dw, "'", "''") & "',zffs='" & zffs & "',df=" & df & ", yg=" & yg.ToString(CultureInfo.InvariantCulture) & ",bz='" & bz & "',rq='" & rq & "',lr='" & _users(1) & "' where id=" & myid
            End If
            lstool.SQL_Update(dj, "0")
            ' The list is refreshed for the store chosen in ComboBox2, not for the voucher's own
            ' store.
            dj_show(ComboBox2.SelectedValue)
            mkempty()
            Panel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Adds yg to the unit's running balance dw.yg, so a positive value raises it and a negative
    ''' value lowers it. The number is written in invariant form and the code's quotes are doubled.
    ''' </summary>
    Sub wlzadd(ByVal wd As Integer, ByVal dm As String, ByVal yg As Decimal)
        Dim sqls As String
        sqls = "update dw set yg=yg+" & yg.ToString(CultureInfo.InvariantCulture) & " where  dm='" & Replace(dm, "'", "''") & "'"
        lstool.SQL_Update(sqls, "0")
    End Sub

    ''' <summary>
    ''' Reverses the balance effect by adding back the stored df, then deletes the row. This acts on
    ''' myid, which dj_show2 set.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If MsgBox("确信要删除本条数据吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
            Dim dj As String
            Dim tmp() As String = lstool.SQL_Select_One_Record("select wd,dw,df from wlz" + _yyyy + " where id=" & myid, "0")
            wlzadd(CInt(tmp(0)), tmp(1), CDec(tmp(2)))
            dj = "delete from wlz" + _yyyy + " where id=" & myid
            lstool.SQL_Update(dj, "0")
            dj_show(ComboBox2.SelectedValue)
            mkempty()
            Panel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the unit picker, matching the typed text anywhere in the code or name. It lists only
    ''' units with sx=0, skips codes starting with sys_, and limits the unit kind by fx.
    ''' </summary>
    Private Sub TextBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.DoubleClick
        If TextBox2.ReadOnly = False Then
            Dim ghdw As String = Replace(Trim(TextBox2.Text), "'", "''")
            Me.CancelButton = Buttondw2
            Paneldw.Visible = True
            Dim tmpsql As String = " and zl=" & IIf(fx = "0", 1, 0)
            Dim dpsql As String = "select dm,dwmc,yg  from dw where (dm like '%" & ghdw & "%'  or dwmc like '%" & ghdw & "%') and sx=0 and left(dm,4)<>'sys_' " & tmpsql & "  order by dm "
            dw_show(dpsql)
        End If
    End Sub

    ''' <summary>
    ''' An exact code match shows the unit name and moves on to the payment method. Otherwise the
    ''' picker opens with the text as a search. Empty text only clears the label.
    ''' </summary>
    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        Dim dm As String
        Dim dwmc As String
        Labeldw.Text = ""
        dm = Replace(Trim(TextBox2.Text & ""), "'", "''")
        Dim dpsql As String
        Dim tmpsql As String
        If dm <> "" Then
            tmpsql = " and zl=" & IIf(fx = "0", 1, 0)
            dwmc = lstool.SQL_Select_One_Values("select dwmc from dw where dm='" & dm & "' and sx=0 " & tmpsql, "0", True)
            If dwmc <> "" Then
                Labeldw.Text = dwmc
                ComboBox4.Focus()
            Else
                Me.CancelButton = Buttondw2
                Paneldw.Visible = True
                dpsql = "select dm,dwmc,yg  from dw where  (dm like '%" & dm & "%'  or dwmc like '%" & dm & "%') and sx=0  and left(dm,4)<>'sys_' " & tmpsql & " order by dm "
                dw_show(dpsql)
            End If
        End If

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so data entry moves from field to field.
    ''' </summary>
    Private Sub hk_sz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Places the overlay panels, binds the store lists and the payment methods from dm with zl=4,
    ''' loads the region tree, then sets the title from zl before mkempty uses it.
    ''' </summary>
    Private Sub hk_sz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sqlwd As String
        Me.Icon = _icon
        Paneldw.Location = New Point(122, 61)
        Paneldw.Size = New Size(541, 331)
        Paneldw.BringToFront()
        Panelinfo.Location = New Point(28, 168)
        Panelinfo.Size = New Size(811, 342)
        Panelinfo.BringToFront()

        ''''''''''显示门店'''''''''''''''''''''''''
        sqlwd = "select mc,dm from wd where zl=0 and dm=" & _userwd
        If _syswd = True Then '管理员能看所有门店
            sqlwd = "select mc,dm from wd where zl=0 order by dm"
        End If
        lstool.ComboBox_Bind_Data(ComboBox0, sqlwd, False, "0") '单据中这个门店可以选
        lstool.ComboBox_Bind_Data(ComboBox2, sqlwd, False, "0") '可以从中确定显示哪个门店信息（主要用于总部）
        lstool.ComboBox_Bind_Data(ComboBox4, "select mc from dm where zl=4", False, "0")
        '显示地区下拉表'''''''''''''''''''''''''
        lstool.TreeView_CreatFromXMLFile(TreeViewdw, "dq.xml", True)
        If zl = "U" Then
            Me.Text = "付采购货款"
        Else
            Me.Text = "收销售货款"
        End If
        Me.CancelButton = Button4
        Panel1.Visible = False
        Call mkempty()
    End Sub

    ''' <summary>
    ''' Writes the picked code into TextBox2 and focuses it, so leaving the box afterwards runs the
    ''' LostFocus check that fills Labeldw.
    ''' </summary>
    Private Sub LsDataGridViewdw_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LsDataGridViewdw.CellDoubleClick
        Dim i As Integer = LsDataGridViewdw.CurrentRow.Index
        Dim dm As String
        LsDataGridViewdw.CurrentCell = LsDataGridViewdw("dm", i)
        dm = Trim(LsDataGridViewdw("dm", i).Value & "")
        TextBox2.Text = dm
        Paneldw.Visible = False '成功之后收起
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Opens the unit form with the same kind mapping as the lookups: fx "0" gives 1, anything else
    ''' gives 0.
    ''' </summary>
    Private Sub Buttondw1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondw1.Click '添加单位往来
        Dim mytmp As New dm_wldw
        If fx = "0" Then
            mytmp.thiszl(1)
        Else
            mytmp.thiszl(0)
        End If
        mytmp.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mkempty()
        Panel1.Visible = True
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Rows without an id, such as the totals row, are ignored.
    ''' </summary>
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        Dim i As Integer = DataGridView1.CurrentRow.Index
        Dim idtmp As String = DataGridView1("id", i).Value & ""
        If idtmp <> "" Then
            myid = CInt(idtmp)
            dj_show2(myid)
        End If
    End Sub

    ''' <summary>
    ''' If the selected value is not numeric, the list falls back to the user's own store.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If IsNumeric(ComboBox2.SelectedValue.ToString) Then
            dj_show(ComboBox2.SelectedValue)
        Else
            dj_show(_userwd)
        End If
    End Sub

    Private Sub Buttondw2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondw2.Click
        Paneldw.Visible = False


    End Sub

    Private Sub LsDataGridViewdw_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LsDataGridViewdw.CellContentClick

    End Sub

    ''' <summary>
    ''' Hides the entry panel without saving. It is the Esc button whenever no overlay is open.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' A leaf node's Tag is used directly as the region. For a branch node, the value
    ''' TreeView_GetValues returns for its children goes inside In(...), so it must form a valid
    ''' list.
    ''' </summary>
    Private Sub TreeViewdw_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewdw.AfterSelect
        Dim dpsql As String = ""
        Dim dqid As String
        Dim tmpsql As String
        tmpsql = " and zl=" & IIf(fx = "0", 1, 0)
        If e.Node.GetNodeCount(True) = 0 Then
            dqid = e.Node.Tag
            dpsql = "select dm,dwmc,yg from dw where dq=" & dqid & "     and sx=0 and left(dm,4)<>'sys_'  " & tmpsql & " order by dm "
        Else
            dqid = lstool.TreeView_GetValues(e.Node.Nodes, True)
            dpsql = "select dm,dwmc,yg from dw where dq In(" & dqid & ") and sx=0 and left(dm,4)<>'sys_'  " & tmpsql & " order by dm "
        End If
        dw_show(dpsql)
    End Sub

    ''' <summary>
    ''' CancelButton follows the open overlay, so Esc closes the picker first and the entry panel
    ''' afterwards.
    ''' </summary>
    Private Sub Paneldw_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Paneldw.VisibleChanged
        If Paneldw.Visible = True Then
            Me.CancelButton = Buttondw2
        Else
            Me.CancelButton = Button4
        End If
    End Sub

    Private Sub Panel2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.GotFocus
        Me.CancelButton = Button4
    End Sub

    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub Panel2_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel2.VisibleChanged
        If Panel2.Visible = True Then
            Me.CancelButton = Button4
        End If
    End Sub

    ''' <summary>
    ''' Exports myds, so the added totals row appears in the file.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        lstool.out2xls(myds, "0", "导出_本月" + Me.Text + "表.xls", _tmpps, True, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' tits(0) lists the column positions to print, leaving out position 0 (the hidden id), and
        ' tits(1) gives the matching headers. tits(2) stays unset.
        Dim tits(2) As String
        tits(0) = "1,2,3,4,5,6,7"
        tits(1) = "日期,门店,编号,对方单位,金额,输入,说明"
        lstool.DataSet_Pnt(myds, "0", _dw(1), "本月" & Me.Text & "表", tits, 14.25D, 10, _PrintPreview, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub

    ''' <summary>
    ''' Toggles the info panel. When it opens, it shows the unit's details and its last ten vouchers
    ''' for the store chosen in the entry panel, newest id first.
    ''' </summary>
    Private Sub Labeldw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Labeldw.Click '显示单位信息
        Panelinfo.Visible = Not Panelinfo.Visible
        If Panelinfo.Visible = True Then
            GroupBox1.Text = "单位信息"
            Me.CancelButton = Button24
            Dim dm As String = Replace(TextBox2.Text, "'", "''")
            If dm <> "" Then
                ' Fields come back in select order: 4 is the balance yg, 5 is the region id looked
                ' up in dm_tree, and 6 is fl.
                Dim t() As String = lstool.SQL_Select_One_Record("select dwmc,dz,dh,lxr,yg,dq,fl from dw where dm='" & dm & "' and sx=0 ", "0")
                If t(0) <> "" Then
                    Dim mymsg As String = "单位名称：" & t(0) & vbCrLf & _
                                        "单位地址：" & t(1) & vbCrLf & _
                                        "联系方式：" & t(2) & vbCrLf & _
                                        "  联系人：" & t(3)
                    mymsg = mymsg & vbCrLf & _
                                        "    地区：" & lstool.SQL_Select_One_Values("select mc from dm_tree where id=" & t(5), "0", True)
                    mymsg = mymsg & vbCrLf & _
                                        "    种类：" & t(6)
                    mymsg = mymsg & (vbCrLf & vbCrLf & _
                                        IIf(fx = "0", "应付金额：", "应收金额：") & t(4))
                    Label38.Text = mymsg

                    Dim dwwd As String = ComboBox0.SelectedValue
                    Dim sqls As String = ""
                    ' _net 3 takes the Access branch with cstr and left; otherwise SQL Server
                    ' convert style 120 is used. Both keep the first ten characters of the date.
                    Select Case _net
                        Case 3 'asp access数据库
                            sqls = "select top 10 left(cstr(rq),10) as myrq,bh,jf,df,yg from wlz" + _yyyy + " where  wd=" & dwwd & " and dw='" & dm & "' order by id desc"
                        Case Else ''微软sqlserver
                            sqls = "select top 10 convert(varchar(10),rq,120) as myrq,bh,jf,df,yg from wlz" + _yyyy + " where  wd=" & dwwd & " and dw='" & dm & "' order by id desc" '只取前10行
                    End Select
                    mydsinfo.Clear()
                    mydsinfo = lstool.DataSet_Create(sqls, "0")
                    LsDataGridView4.DataSource = mydsinfo.Tables(0)
                    With LsDataGridView4.Columns("myrq")
                        .Width = 80
                        .HeaderText = "日期"
                    End With
                    With LsDataGridView4.Columns("bh")
                        .Width = 120
                        .HeaderText = "编号"
                    End With
                    With LsDataGridView4.Columns("jf")
                        .Width = 70
                        .HeaderText = IIf(fx = "0", "应付", "应收")
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    With LsDataGridView4.Columns("df")
                        .Width = 70
                        .HeaderText = IIf(fx = "0", "实付", "实收")
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    With LsDataGridView4.Columns("yg")
                        .Width = 70
                        .HeaderText = "欠款"
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                End If
            End If
        Else
            Me.CancelButton = Button4
        End If
    End Sub

    ''' <summary>
    ''' Closes the info panel and gives Esc back to Button4.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Panelinfo.Visible = False
        Me.CancelButton = Button4
    End Sub
End Class

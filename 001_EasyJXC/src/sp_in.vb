' Lets the user enter or view one stock document whose kind letter is set through thiszl before
' the form loads. Load binds the branch, warehouse and code combo boxes and the two trees, stacks
' the pop-up panels, and calls mkempty to reset fields and relabel the form for the kind. It then
' calls dj_show with a number built from the kind, a zero warehouse and _yyyy and _mm. dj_show
' loads that document's lines into myds and grid 2, and sphj appends a totals row. dj_show2 also
' fills the header from the stored record, and dj_show3 loads another document's lines into
' mydsolddj for the Panel9 grid. mkempty sets fx from zl, and every line query picks its sl/dj/jg
' columns by fx, so mkempty must run before dj_show.
Imports LS_CS
Imports System.Math
Imports System.Xml
Partial Public Class sp_in
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mkempty's Select Case handles A to I, K, L, M, X and Y, and Load puts zl first in the
    ''' document number; any other value leaves fx and the labels as they were.
    ''' </summary>
    Private zl As String   '单据种类 A进货，B退货，C调入，D调出，E盘存, F拆分和重组, G期初,H借入 I借出 K销售 L, POS销售 x采购计划单,Y销售报价单
    ''' <summary>
    ''' Appended to sl, dj and jg in dj_show and dj_show3, so "0" reads sl0/dj0/jg0 and "1" reads
    ''' sl1/dj1/jg1; mkempty sets "1" only for kinds K, L, M and Y.
    ''' </summary>
    Private fx As String   '0进货 1出货
    ''' <summary>
    ''' Set True only for kinds X and Y, and reset to False on every mkempty.
    ''' </summary>
    Private jh As Boolean  '计划单
    ''' <summary>
    ''' mkempty sets it True, and sphj forces it True when the table holds nothing but the totals
    ''' row. Button4 is enabled only while it is False, and AskForExit asks about saving only then.
    ''' </summary>
    Private issave As Boolean  '当前单据是否已保存
    ''' <summary>
    ''' Cleared both by mkempty and by newdj.
    ''' </summary>
    Private myid As String
    ''' <summary>
    ''' Holds the lines of the shown document plus the totals row; dj_show replaces the whole object
    ''' on each load, and grid 2 is rebound to its first table.
    ''' </summary>
    Private myds As New DataSet
    ''' <summary>
    ''' Holds the lines loaded by dj_show3 for the Panel9 grid, separate from myds so the current
    ''' document is not disturbed.
    ''' </summary>
    Private mydsolddj As New DataSet

    ' The menus set the document kind before Show; Load and mkempty read it.
    Public Sub thiszl(ByVal myzl As String)
        zl = myzl
    End Sub

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Labeldw As System.Windows.Forms.Label
    Friend WithEvents Labeljldw As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Labelcp As System.Windows.Forms.Label
    Friend WithEvents Panelcp As System.Windows.Forms.Panel
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Labellr As System.Windows.Forms.Label
    Friend WithEvents ComboBox0 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LsDataGridView2 As LSDataGridView.LSDataGridView
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Paneldw As System.Windows.Forms.Panel
    Friend WithEvents Buttondw1 As System.Windows.Forms.Button
    Friend WithEvents TreeViewdw As System.Windows.Forms.TreeView
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents LsDataGridView3 As LSDataGridView.LSDataGridView
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Panelinfo As System.Windows.Forms.Panel

    ''' <summary>
    ''' Resets the form to a blank document and applies the titles, labels and defaults of kind zl.
    ''' Load binds the combo boxes before calling it, which kind M needs because it sets their
    ''' SelectedValue.
    ''' </summary>
    Sub mkempty()

        issave = True
        myid = ""
        TextBox1.Text = ""
        TextBox2.Text = ""

        TextBox3.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = 1 '数量
        TextBox9.Text = 0 '总金额
        TextBox10.Text = 0 '折扣率
        TextBox11.Text = ""  '备注
        Labelcp.Text = ""
        Labeljldw.Text = ""
        Labeldw.Text = ""
        ' Kind M also copies _users(1) into ComboBox2 and ComboBox3.
        Labellr.Text = _users(1)
        TextBox6.Text = 0
        TextBox12.Text = 0
        TextBox13.Text = 0
        TextBox14.Text = 0


        ' Re-enabled on every reset because kind M turns these off further down.
        ComboBox0.Enabled = True
        ComboBox1.Enabled = True
        TextBox1.ReadOnly = False

        ' Both start disabled; sphj decides their state once lines are shown.
        Button3.Enabled = False
        Button4.Enabled = False

        jh = False

        ' Each case sets fx, the window and header captions, the labels of the party and staff
        ' fields, and a default party value in TextBox2.
        Select Case zl
            Case "A"
                fx = "0"
                Text = "采购入库"
                Label10.Text = "采 购 入 库 单"
                Label3.Text = "供应商"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "验收："
                Label8.Text = "记帐："

                TextBox2.Text = _ghs
                Label36.Text = "应付金额："
                Label29.Text = "实际支付："

            Case "B"
                fx = "0"
                Text = "采购退货"
                Label10.Text = "采 购 退 库 单"
                Label3.Text = "供应商"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "验收："
                Label8.Text = "记帐："

                TextBox2.Text = _ghs
                Label36.Text = "应退金额："
                Label29.Text = "实退金额："


            Case "C"
                fx = "0"
                Text = "调拔出库"
                Label10.Text = "调 拔 出 库 单"
                Label3.Text = "供应商"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "库管："
                Label8.Text = "记帐："

                ' For kinds C to G the party field holds a fixed sys_ code and is made read-only
                ' instead of naming a supplier or customer.
                TextBox2.Text = "sys_dbck"
                TextBox2.ReadOnly = True

            Case "D"
                fx = "0"
                Text = "调拔入库"
                Label10.Text = "调 拔 入 库 单"
                Label3.Text = "供应商"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "库管："
                Label8.Text = "记帐："

                TextBox2.Text = "sys_dbrk"
                TextBox2.ReadOnly = True
                Button17.Visible = True

            Case "E"
                fx = "0"
                Text = "盘存调库"
                Label10.Text = "盘 存 调 库 单"
                Label3.Text = "供应商"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "验收："
                Label8.Text = "记帐："

                TextBox2.Text = "sys_pctk"
                TextBox2.ReadOnly = True

            Case "F"
                fx = "0"
                Text = "商品拆分或重组"
                Label10.Text = "商 品 调 整 单"
                Label3.Text = "供应商"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "验收："
                Label8.Text = "记帐："

                TextBox2.Text = "sys_sptz"
                TextBox2.ReadOnly = True


            Case "G"
                fx = "0"
                Text = "商品期初结存"
                Label10.Text = "期初结存表"
                Label3.Text = "供应商"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "验收："
                Label8.Text = "记帐："

                TextBox2.Text = "sys_qcjc"
                TextBox2.ReadOnly = True
                ' Opening balances hide both staff combo boxes and their labels.
                ComboBox2.Visible = False
                ComboBox3.Visible = False
                Label6.Visible = False
                Label7.Visible = False

            Case "H"
                fx = "0"
                Text = "商品借入"
                Label10.Text = "商品借入单"
                Label3.Text = "对方单位"
                Label4.Text = "源单据号"

                Label6.Text = "经办："
                Label7.Text = "验收："
                Label8.Text = "记帐："

                ' Borrow and lend documents (H and I) hide Buttondw1 and leave TextBox2 empty for
                ' the other party.
                Buttondw1.Visible = False


            Case "I"
                fx = "0"
                Text = "商品借出"
                Label10.Text = "商品借出单"
                Label3.Text = "对方单位"
                Label4.Text = "源单据号"
                Label6.Text = "经办："
                Label7.Text = "验收："
                Label8.Text = "记帐："

                Buttondw1.Visible = False

            Case "K"
                fx = "1"
                Text = "销售单"
                Label10.Text = "销 售 出 库 单"
                Label3.Text = "客户"
                Label4.Text = "源单据号"
                Label6.Text = "业务："
                Label7.Text = "出货："
                Label8.Text = "记帐："

                TextBox2.Text = _kf
                Label36.Text = "应收金额："
                Label29.Text = "实收金额："

            Case "L"
                fx = "1"
                Text = "销售退货单"
                Label10.Text = "销 售 退 货 单"
                Label3.Text = "客户"
                Label4.Text = "源单据号"
                Label6.Text = "业务："
                Label7.Text = "收货："
                Label8.Text = "记帐："

                TextBox2.Text = _kf
                Label36.Text = "应退金额："
                Label29.Text = "实退金额："

            Case "M"
                fx = "1"
                Text = "POS销售单"
                Label10.Text = "POS 销 售 单"
                Label3.Text = "客户"
                Label4.Text = "源单据号"
                Label6.Text = "业务："
                Label7.Text = "出货："
                Label8.Text = "记帐："

                ' POS sales lock the header: the branch and warehouse combos are disabled and set
                ' to _userwd and _userck, and the text fields become read-only.
                ComboBox0.Enabled = False
                ComboBox1.Enabled = False
                ComboBox2.Visible = False
                ComboBox3.Visible = False
                TextBox2.Text = _kf

                TextBox1.ReadOnly = True
                TextBox2.ReadOnly = True
                TextBox3.ReadOnly = True
                TextBox4.ReadOnly = True
                TextBox15.ReadOnly = True

                ComboBox0.SelectedValue = CStr(_userwd)
                ComboBox1.SelectedValue = CStr(_userck)
                ComboBox2.Text = _users(1)
                ComboBox3.Text = _users(1)


                Label6.Visible = False
                Label7.Visible = False
                Label16.Visible = False
                Label17.Visible = False
                Label18.Visible = False

                ' The amount, discount and remark entry boxes are hidden for POS, along with their
                ' labels.
                TextBox9.Visible = False
                TextBox10.Visible = False
                TextBox11.Visible = False


                Button14.Visible = False
                ' Matches the F5 key, which sp_in_KeyDown routes to Button4_Click.
                Button4.Text = "F5结帐"
            Case "X"
                fx = "0"
                jh = True
                Text = "采购计划"
                Label10.Text = "采 购 计 划 单"
                Label3.Text = "供货商"
                Label4.Text = "源单据号"

                Label6.Text = "采购："
                Label7.Text = "审批："
                Label8.Text = "记帐："
                Button18.Visible = True

                TextBox2.Text = _ghs

            Case "Y"
                fx = "1"
                jh = True
                Text = "商品报价"
                Label10.Text = "商 品 报 价 单"
                Label3.Text = "客户"
                Label4.Text = "源单据号"
                Label6.Text = "报价："
                Label7.Text = "审批："
                Label8.Text = "记帐："

                TextBox2.Text = _kf


        End Select
        ' Drops the rows of any previously shown document; Load then replaces myds through
        ' dj_show.
        myds.Clear()
        TextBox7.Focus()

    End Sub

    ''' <summary>
    ''' Deletes grid rows with a blank product code and appends a totals row summing sl and jg. It
    ''' then sets Button4 from issave and enables Button3 only when the document number carries the
    ''' current year and month.
    ''' </summary>
    Sub sphj() '数量，金额合计
        Dim drresult As DataRow
        Dim n As Integer
        Dim rsq As DataGridViewRow  '一行

        ' The rows are copied to an array first because deleting bound rows changes the collection
        ' being walked. An earlier totals row has no dm, so calling sphj again replaces the totals
        ' instead of stacking them.
        For Each rsq In LsDataGridView2.Rows().Cast(Of DataGridViewRow).ToArray()
            Dim dm As String = Trim(rsq.Cells("dm").Value & "")
            If dm = "" Then
                CType(rsq.DataBoundItem, DataRowView).Delete()
            End If
        Next

        ' dj is left empty in the totals row, because unit prices are not summed.
        drresult = myds.Tables(0).NewRow()
        drresult("mc") = "＝＝　合　计　＝＝"
        drresult("sl") = myds.Tables(0).Compute("sum(sl)", True)
        drresult("jg") = myds.Tables(0).Compute("sum(jg)", True)
        myds.Tables(0).Rows.Add(drresult)

        ' The count includes the new totals row, so n <= 1 means the document has no lines and is
        ' never treated as unsaved. With two lines, n = 3 and issave is left unchanged.
        n = myds.Tables(0).Rows.Count
        If n <= 1 Then
            issave = True
        End If
        Button4.Enabled = Not issave


        Dim rq As String
        rq = TextBox1.Text
        ' Characters 5 to 10 of TextBox1 are compared with _yyyy & _mm. A blank TextBox1, as after
        ' mkempty, gives an empty string here.
        If Mid(rq, 5, 6) <> _yyyy + _mm Then
            Button3.Enabled = False
        Else
            Button3.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Unlike mkempty, clears only the line-entry fields for the next product. The header, the grid
    ''' and issave are kept.
    ''' </summary>
    Sub newdj()
        myid = ""

        TextBox7.Text = ""
        TextBox8.Text = 1 '数量
        TextBox9.Text = 0 '总金额
        TextBox10.Text = 0 '折扣率
        TextBox11.Text = ""  '备注
        Labelcp.Text = ""
        Labeljldw.Text = ""
        TextBox7.Focus()
    End Sub
    ''' <summary>
    ''' Maps F2, F3, F4, F5, F6 and F8 to the button handlers, passing the key event on as their
    ''' EventArgs.
    ''' </summary>
    Private Sub sp_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F2 Then
            Call Button2_Click(sender, e)
        End If
        If e.KeyCode = Keys.F3 Then
            Call Button13_Click(sender, e)
        End If
        If e.KeyCode = Keys.F4 Then
            Call Button7_Click(sender, e)
        End If
        If e.KeyCode = Keys.F5 Then
            Call Button4_Click(sender, e)
        End If
        If e.KeyCode = Keys.F6 Then
            Call Button3_Click(sender, e)
        End If
        If e.KeyCode = Keys.F8 Then
            Call Button5_Click(sender, e)
        End If

    End Sub

    Private Sub sp_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is marked handled so it does not reach the focused control, and is turned into Tab
        ' so data entry moves to the next field.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub AskForExit(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If issave = False Then

            ' Saving runs inside FormClosing and e.Cancel is never set, so the form closes
            ' whichever button is chosen.
            If MsgBox("本张单据尚未保存，你需要保存吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
                ' Button4_Click receives the FormClosingEventArgs as its e.
                Call Button4_Click(sender, e)
            End If


        End If
    End Sub

    ''' <summary>
    ''' Order matters: the combo boxes are bound before mkempty because kind M selects values in
    ''' them, and mkempty sets fx before dj_show builds its query.
    ''' </summary>
    Private Sub sp_in_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon


        Dim wd, ck As Integer
        Dim tsql As String
        Label9.Text = _dw(1)
        Button9.Visible = _q2

        ' When _syswd is False, only the branch whose dm equals _userwd is offered.
        If _syswd = False Then
            tsql = "select mc,dm from wd where zl=0 and dm=" & _userwd
        Else
            tsql = "select mc,dm from wd where zl=0  and sx=0 order by dm"
        End If
        lstool.ComboBox_Bind_Data(Me.ComboBox0, tsql, False, "0")

        lstool.ComboBox_Bind_Data(Me.ComboBox1, "select mc,dm from wd  where zl=1 and sx=0 order by dm", False, "0")
        lstool.ComboBox_Bind_Data(Me.ComboBox4, "select mc from dm where zl=4", False, "0")
        ' Product codes fill TreeView1 and the dq.xml tree fills TreeViewdw, both read from XML
        ' files.
        lstool.TreeView_CreatFromXMLFile(Me.TreeView1, "cpdm.xml", True)
        lstool.TreeView_CreatFromXMLFile(Me.TreeViewdw, "dq.xml", True)


        ' Each pop-up panel is moved to a fixed point and brought to front, so it covers the grid
        ' when shown. Panelinfo is brought forward last, so it sits above the others where they
        ' overlap.
        Me.Paneldw.Location = New Point(97, 90)
        Me.Paneldw.BringToFront()

        Me.Panelcp.Location = New Point(27, 156)
        Me.Panelcp.BringToFront()

        Me.Panel4.Location = New Point(348, 268)
        Me.Panel4.BringToFront()

        Me.Panel6.Location = New Point(400, 226)
        Me.Panel6.BringToFront()

        Me.Panel1.Location = New Point(300, 160)
        Me.Panel1.BringToFront()

        Me.Panel3.Location = New Point(300, 160)
        Me.Panel3.BringToFront()

        Me.Panel9.Location = New Point(94, 110)
        Me.Panel9.BringToFront()

        Me.Panelinfo.Location = New Point(84, 129)
        Me.Panelinfo.BringToFront()


        mkempty()
        ' Button5 starts disabled with an empty Tag.
        Button5.Enabled = False
        Button5.Tag = ""

        wd = 0
        ck = 0
        ' The number is zl, then lstool's CHR_BH2X applied to ck, then _yyyy & _mm, then five
        ' zeros. dj_show reads its characters 5 to 8 to choose the table.
        tsql = zl & easyjxcfun.lstool.CHR_BH2X(ck, 3, "0", "L") & _yyyy & _mm & "00000"

        dj_show(wd, ck, tsql)

    End Sub
    ''' <summary>
    ''' Turns any value into a SQL string literal by doubling single quotes, so a'b becomes 'a''b'.
    ''' Nothing becomes '' through the &amp; "".
    ''' </summary>
    Private Function sqlstr(ByVal s As String) As String
        Return "'" & Replace(s & "", "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Builds the bracketed table name jxc plus rq, doubling any ] so the name cannot end early.
    ''' For example X1]2 becomes [jxcX1]]2].
    ''' </summary>
    Private Function jxcbm(ByVal rq As String) As String
        Return "[jxc" & Replace(rq & "", "]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Loads the lines of document djhm at branch wd and warehouse ck from the table named by
    ''' characters 5 to 8 of djhm, joined to cp for product details. It binds them to grid 2,
    ''' formats the columns, and ends with sphj to add the totals row.
    ''' </summary>
    Sub dj_show(ByVal wd As Integer, ByVal ck As Integer, ByVal djhm As String)
        Dim tsql, rq As String
        rq = Mid(djhm, 5, 4)
        Dim bm As String = jxcbm(rq)

        ' The fx-suffixed columns are aliased to sl, dj and jg, so the grid and sphj see the same
        ' names for every kind. wd and ck are integers and need no quoting; djhm goes through
        ' sqlstr.
        tsql = "select " & bm & ".id,dm,mc,xh,cs,jldw, sl" & fx & " as sl," & _
            "dj" & fx & " as dj,jg" & fx & " as jg," & bm & ".bz  from " & bm & ",cp where " & _
              " wd=" & wd & " and  ck=" & ck & " and bh=" & sqlstr(djhm) & " and dm=cp"
        ' myds is replaced rather than refilled, so the grid is rebound and every column must be
        ' formatted again.
        myds.Clear()
        myds = lstool.DataSet_Create(tsql, "0")
        LsDataGridView2.DataSource = myds.Tables(0)

        ' id stays in the table but is hidden from the user.
        LsDataGridView2.Columns("id").Visible = False

        LsDataGridView2.Columns("dm").Width = 120
        LsDataGridView2.Columns("dm").HeaderText = "商品编码"
        LsDataGridView2.Columns("mc").Width = 190
        LsDataGridView2.Columns("mc").HeaderText = "商品名称"
        LsDataGridView2.Columns("xh").Width = 110
        LsDataGridView2.Columns("xh").HeaderText = "规格型号"
        LsDataGridView2.Columns("cs").Width = 80
        LsDataGridView2.Columns("cs").HeaderText = "厂商"
        LsDataGridView2.Columns("jldw").Width = 55
        LsDataGridView2.Columns("jldw").HeaderText = "单位"
        With LsDataGridView2.Columns("sl")
            .Width = 80
            .HeaderText = "数量"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With LsDataGridView2.Columns("dj")
            .Width = 80
            .HeaderText = "单价"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With LsDataGridView2.Columns("jg")
            .Width = 100
            .HeaderText = "金额"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        LsDataGridView2.Columns("bz").Width = 100
        LsDataGridView2.Columns("bz").HeaderText = "备注"

        Call sphj()
    End Sub
    ''' <summary>
    ''' Reads the header of document djhm first. Fields 0 to 8 of the result follow the select list,
    ''' so rs(2) is dw, rs(4) to rs(6) are ry1 to ry3 and rs(8) is ydj. The lines are then shown
    ''' through dj_show.
    ''' </summary>
    Sub dj_show2(ByVal wd As Integer, ByVal ck As Integer, ByVal djhm As String)
        Dim rq As String
        Dim rs() As String
        rq = Mid(djhm, 5, 4)

        rs = lstool.SQL_Select_One_Record("select top 1 wd,ck,dw,rq,ry1,ry2,ry3,sx,ydj from " & jxcbm(rq) & " where wd=" & wd & " and  ck=" & ck & " and  bh=" & sqlstr(djhm), "0")
        ' An empty first field is taken to mean no header was found, and only the number box is
        ' cleared.
        If rs(0) <> "" Then
            TextBox1.Text = djhm
            ComboBox0.SelectedValue = rs(0)
            ComboBox1.SelectedValue = rs(1)
            TextBox2.Text = rs(2)
            TextBox3.Text = rs(8)
            ' The party's name is looked up from dw by the stored code, and trimmed to an empty
            ' string when absent.
            Labeldw.Text = Trim(lstool.SQL_Select_One_Values("select dwmc from dw where  dm=" & sqlstr(rs(2)) & "  ", "0", True) & "")
            ComboBox2.SelectedValue = Trim(rs(4))
            ComboBox3.SelectedValue = Trim(rs(5))
            Labellr.Text = Trim(rs(6))
        Else
            TextBox1.Text = ""
        End If

        ' Uses the combo boxes' selected branch and warehouse rather than the wd and ck arguments.
        ' After a found header they hold the stored values; otherwise whatever was already
        ' selected is used.
        Call dj_show(ComboBox0.SelectedValue, ComboBox1.SelectedValue, djhm)
    End Sub

    ''' <summary>
    ''' Loads another document's lines into mydsolddj with its sx column first, and shows them in
    ''' Panel9's grid only when there is at least one line.
    ''' </summary>
    Sub dj_show3(ByVal wd As Integer, ByVal ck As Integer, ByVal djhm As String)
        Dim rs As Integer
        Dim tsql, rq As String
        rq = Mid(djhm, 5, 4)
        ' Set before the empty check, so Esc triggers Button10 even when no lines are found.
        CancelButton = Button10
        Dim bm As String = jxcbm(rq)

        tsql = "select  " & bm & ".sx,dm,mc,xh,cs,jldw, sl" & fx & " as sl," & _
            "dj" & fx & " as dj,jg" & fx & " as jg," & bm & ".bz  from " & bm & ",cp where " & _
              " wd=" & wd & " and  ck=" & ck & " and bh=" & sqlstr(djhm) & " and dm=cp"
        mydsolddj.Clear()
        mydsolddj = lstool.DataSet_Create(tsql, "0")
        rs = mydsolddj.Tables(0).Rows.Count
        ' With no lines, Panel9 keeps its current visibility and grid 3 is not rebound.
        If rs = 0 Then
            Exit Sub
        End If
        Panel9.Visible = True

        LsDataGridView3.DataSource = mydsolddj.Tables(0)

        ' sx, captioned 选择, is the only column left editable; every other column is read-only.
        With LsDataGridView3.Columns("sx")
            .Width = 40
            .HeaderText = "选择"
        End With
        With LsDataGridView3.Columns("dm")
            .Width = 80
            .HeaderText = "商品编码"
            .ReadOnly = True
        End With
        With LsDataGridView3.Columns("mc")
            .Width = 120
            .HeaderText = "商品名称"
            .ReadOnly = True
        End With
        With LsDataGridView3.Columns("xh")
            .Width = 80
            .HeaderText = "规格型号"
            .ReadOnly = True
        End With
        With LsDataGridView3.Columns("cs")
            .Width = 60
            .HeaderText = "厂商"
            .ReadOnly = True
        End With
        With LsDataGridView3.Columns("jldw")
            .Width = 55
            .HeaderText = "单位"
            .ReadOnly = True
        End With
        With LsDataGridView3.Columns("sl")
            .Width = 70
            .HeaderText = "数量"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
        End With

        With LsDataGridView3.Columns("dj")
            .Width = 70
            .HeaderText = "单价"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
        End With
        With LsDataGridView3.Columns("jg")
            .Width = 80
            .HeaderText = "金额"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
        End With

        With LsDataGridView3.Columns("bz")
            .Width = 100
            .HeaderText = "备注"
            .ReadOnly = True
        End With


    End Sub


End Class

' Handles product lookup and line entry on a stock document form, plus two batch imports of lines.
' Typing a code in TextBox7, double-clicking it, or clicking a category node builds a query on cp,
' and cp_show fills a pop-up grid. Picking a row writes the code back into TextBox7, whose
' Validating handler calls seekcp to fill the labels and the price and stock boxes. The quantity,
' price and amount boxes keep TextBox10 equal to TextBox8 × TextBox9 rounded to two places, and
' check against stock and minimum price when fx is "1". Both imports append rows to
' myds.Tables(0), then set issave to False and call sphj and newdj.
Partial Public Class sp_in
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the grid's current result set; cp_show clears it and then replaces it with each new
    ''' query's DataSet.
    ''' </summary>
    Dim myds2 As New DataSet
    ''' <summary>
    ''' cp_show addresses grid columns by these aliases and by ext1 to ext6, so renaming an alias
    ''' breaks those lookups. The leading space matters because one query appends spdf directly
    ''' after "select".
    ''' </summary>
    Dim spdf As String = " dm as 商品编码,mc as 商品名称,xh as 型号,cs as 厂商,jldw as 单位,xsdj as 售价,ext1,ext2,ext3,ext4,ext5,ext6"

    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents LsDataGridView1 As LSDataGridView.LSDataGridView


    '------------------------------------------选中商品函数
    Sub seekcp(ByVal wd, ByVal ck, ByVal dm)
        ' Labelcp is cleared first because TextBox7_Validating treats an empty Labelcp after this
        ' call as "code not found" and falls back to a search.
        Labelcp.Text = ""
        Dim mycp() As String
        Dim mykc() As String

        ' With an empty myid the line is treated as new, so it starts as quantity 1, price 0 and
        ' amount 0.
        If myid = "" Then
            TextBox8.Text = 1
            TextBox9.Text = 0
            TextBox10.Text = 0
        End If

        ' Result indexes are 0 mc, 1 xh, 2 cs, 3 jldw, 4 sx2, 5 xsdj, 6 dm, 7 zk; only rows with
        ' sx1=0 match, and an empty mycp(0) is read as not found.
        mycp = easyjxcfun.lstool.SQL_Select_One_Record("select mc,xh,cs,jldw,sx2,xsdj,dm,zk from cp where dm='" & Replace(dm, "'", "''") & "' and sx1=0 ", "0")
        If mycp(0) <> "" Then
            Labeljldw.Text = mycp(3)
            Labelcp.Text = "名称：" & mycp(0) & "   型号：" & mycp(1) & "   厂商：" & mycp(2)
            ' Stock row for this warehouse: 0 id, 1 kcsl, 2 kcdj; an empty id means the product
            ' has no stock record in ck.
            mykc = easyjxcfun.lstool.SQL_Select_One_Record("select id,kcsl,kcdj from cp_my where  ck=" & ck & " and cpdm='" & Replace(dm, "'", "''") & "'", "0")
            ' For these zl values the unit price starts from the stock cost, and Val turns a
            ' missing cost into 0.
            If zl = "C" Or zl = "D" Or zl = "E" Or zl = "F" Or zl = "H" Or zl = "I" Then
                TextBox9.Text = Val(mykc(2))
            End If

            ' fx "0" only adds stock and cost info to the label; any other fx also fills list
            ' price, minimum price and stock quantity.
            If fx = "0" Then
                If mykc(0) <> "" Then

                    Dim mydj As String

                    mydj = ""
                    ' Only for zl "A": the dj0 of the newest row (highest id) for this product in
                    ' the current year's jxc table.
                    If zl = "A" Then mydj = easyjxcfun.lstool.SQL_Select_One_Values("select top 1 dj0 from jxc" & easyjxcfun._yyyy & " where cp='" & Replace(TextBox7.Text, "'", "''") & "' order by id desc", "0", True)
                    If mydj <> "" Then mydj = "   上次采购价：" & mydj

                    Labelcp.Text = Labelcp.Text & vbCrLf & "库存数量：" & mykc(1) & "    成本价：" & mykc(2) & mydj
                End If
            Else
                ' Without stock or cost the price boxes are zeroed and the method exits, so
                ' TextBox13 = 0 and TextBox7_Validating then reports no stock unless jh is set.
                If mykc(0) = "" OrElse mykc(2) = 0 Then
                    TextBox6.Text = 0
                    TextBox12.Text = 0
                    TextBox13.Text = 0
                    Exit Sub
                End If

                Dim mydj, tmpstr As String

                mydj = ""
                ' Only for zl "K": the newest dj1 for this customer (TextBox2) and product.
                If zl = "K" Then mydj = easyjxcfun.lstool.SQL_Select_One_Values("select top 1 dj1 from jxc" & easyjxcfun._yyyy & " where dw='" & Replace(TextBox2.Text, "'", "''") & "' and cp='" & Replace(TextBox7.Text, "'", "''") & "' order by id desc", "0", True)
                If mydj <> "" Then mydj = "   上次售价：" & mydj
                ' Minimum price = xsdj × (1 − zk × _users(4) / 10000); e.g. xsdj 100, zk 10,
                ' _users(4) 50 gives 1 − 0.05 = 0.95, so 95.
                tmpstr = Math.Round((1 - mycp(7) * _users(4) / 10000) * mycp(5), 2)
                Labelcp.Text = Labelcp.Text & vbCrLf & "库存数量：" & mykc(1) & "    销售价格：" & mycp(5) & mydj

                ' TextBox6 keeps the list price that TextBox9_LostFocus restores, TextBox12 the
                ' minimum it checks against, and TextBox13 the stock that TextBox8 and TextBox7
                ' validation compare with.
                TextBox6.Text = mycp(5)
                TextBox12.Text = tmpstr
                TextBox13.Text = mykc(1)
                TextBox9.Text = mycp(5)

                ' Any exception from setting the tooltip is swallowed, so the lookup still
                ' completes.
                Try
                    ToolTip1.SetToolTip(Label16, "最低销售价格：" & tmpstr)
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    Private Sub TextBox7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.DoubleClick
        Dim dm As String
        Dim dpsql As String
        dm = Trim(TextBox7.Text)
        dpsql = ""

        ' An empty box runs a query with "1=2", which returns no rows, so cp_show shows its "not
        ' found" placeholder row.
        If dm = "" Then
            dpsql = "select " & spdf & " from cp where 1=2 "
        Else
            dm = Replace(dm, "'", "''")
            dpsql = "select" & spdf & "  from cp where (dm like '%" & dm & "%'  or mc like '%" & dm & "%' or xh like '%" & dm & "%') and sx1=0 order by dm "
        End If
        cp_show(dpsql)
    End Sub

    Private Sub TextBox7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.GotFocus
        TextBox7.SelectAll()
    End Sub

    Private Sub TextBox7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox7.Validating
        Dim dm, dpsql, wd, ck As String
        dm = Trim(TextBox7.Text & "")
        wd = ComboBox0.SelectedValue
        ck = ComboBox1.SelectedValue
        seekcp(wd, ck, dm)
        ' Runs after seekcp so it uses the price just placed in TextBox9; e.g. 3 × 12.5 gives
        ' 37.5.
        TextBox10.Text = Math.Round(TextBox8.Text * TextBox9.Text, 2)
        If Labelcp.Text <> "" Then
            If fx = "1" Then
                ' Zero stock stops the entry unless jh is True, and focus returns to the code box.
                If CDec(TextBox13.Text) = 0 And Not jh Then
                    MsgBox("本商品无库存!")
                    TextBox7.Focus()
                    Exit Sub
                End If
                ' For zl "M" on a new line, a found product is saved at once through djsaveone.
                If zl = "M" And myid = "" Then Call djsaveone()
            End If

        Else
            ' A code that matches no product becomes a fuzzy search on code, name and model.
            If dm <> "" Then
                Labelcp.Text = ""
                dm = Replace(dm, "'", "''")
                dpsql = "select " & spdf & " from cp where (dm like '%" & dm & "%'  or mc like '%" & dm & "%' or xh like '%" & dm & "%') and sx1=0 order by dm "
                cp_show(dpsql)
            End If
        End If
    End Sub


    Public Sub cp_show(ByVal dpsql As String)
        Dim i As Integer
        ' ESC then triggers Button12, which hides the panel and returns focus to TextBox7.
        CancelButton = Button12    '把ESC设置为“取消”按钮
        Panelcp.Visible = True
        myds2.Clear()
        myds2 = easyjxcfun.lstool.DataSet_Create(dpsql, "0")
        LsDataGridView1.DataSource = myds2.Tables(0)

        LsDataGridView1.Columns("商品编码").Width = 80
        LsDataGridView1.Columns("商品名称").Width = 120
        LsDataGridView1.Columns("型号").Width = 80
        LsDataGridView1.Columns("厂商").Width = 80
        LsDataGridView1.Columns("单位").Width = 40
        ' The sale price column is shown only for zl K, L, M and Y.
        If zl = "K" Or zl = "L" Or zl = "M" Or zl = "Y" Then
            LsDataGridView1.Columns("售价").Width = 80
            LsDataGridView1.Columns("售价").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight   '设置为靠右对齐
        Else
            LsDataGridView1.Columns("售价").Visible = False
        End If


        ' _ext(i, 1) supplies the header for column ext(i+1); e.g. i = 0 names ext1, and an empty
        ' header hides that column.
        For i = 0 To 5
            If _ext(i, 1) = "" Then
                LsDataGridView1.Columns("ext" & i + 1).Visible = False
            Else
                LsDataGridView1.Columns("ext" & i + 1).Width = 60
                LsDataGridView1.Columns("ext" & i + 1).HeaderText = _ext(i, 1)
            End If
        Next


        ' An empty result gets one placeholder row that has only a name. Choosing it writes DBNull
        ' & "" into TextBox7, i.e. an empty code.
        If myds2.Tables(0).Rows.Count = 0 Then
            Dim mydr As DataRow
            mydr = myds2.Tables(0).NewRow
            mydr("商品名称") = "未能查到商品"
            myds2.Tables(0).Rows.Add(mydr)
        End If
        LsDataGridView1.Focus()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub


    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick

        Dim dpsql, fl As String

        dpsql = ""

        ' A leaf node filters on its own Tag. A parent filters on the list TreeView_GetValues
        ' builds from its child nodes, placed inside IN(...).
        If e.Node.GetNodeCount(True) = 0 Then
            fl = e.Node.Tag
            dpsql = "select " & spdf & "  from cp where fl=" & fl & " and sx1=0 order by dm "
        Else

            fl = easyjxcfun.lstool.TreeView_GetValues(e.Node.Nodes, True)

            dpsql = "select " & spdf & " from cp where fl In(" & fl & ") and sx1=0 order by dm "

        End If
        cp_show(dpsql)
    End Sub

    Private Sub LsDataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LsDataGridView1.CellDoubleClick
        Dim currentrow As Integer
        ' Selection moves to the code cell of the clicked row before the code is copied back. The
        ' lookup itself happens when TextBox7 is next validated.
        currentrow = LsDataGridView1.CurrentRow.Index
        LsDataGridView1.CurrentCell = LsDataGridView1.Item("商品编码", currentrow)
        TextBox7.Text = Trim(LsDataGridView1.Item("商品编码", currentrow).Value & "")
        Panelcp.Visible = False
        TextBox7.Focus()
    End Sub

    Private Sub LsDataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LsDataGridView1.KeyPress


        ' Character 9 is Tab, so Tab picks the current row the same way a double-click does.
        If Asc(e.KeyChar) = 9 Then
            Dim currentrow As Integer
            currentrow = LsDataGridView1.CurrentRow.Index
            LsDataGridView1.CurrentCell = LsDataGridView1.Item("商品编码", currentrow)
            TextBox7.Text = Trim(LsDataGridView1.Item("商品编码", currentrow).Value & "")
            Panelcp.Visible = False
            TextBox7.Focus()
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim mypz As New dm_cp
        mypz.Show()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Panelcp.Visible = False
        TextBox7.Focus()
    End Sub

    Private Sub TextBox8_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Validating
        Dim myz, dm As String
        myz = TextBox8.Text
        dm = Trim(TextBox7.Text & "")
        ' Checks run only once a product code is present; a non-numeric quantity is rejected with
        ' a message.
        If dm <> "" Then
            If IsNumeric(myz) = True Then
                TextBox10.Text = Math.Round(TextBox8.Text * TextBox9.Text, 2)
                ' Over stock, Yes sends the user back to fix the quantity, while No keeps the
                ' larger value.
                If fx = "1" And CDec(myz) > CDec(TextBox13.Text) Then
                    If MsgBox("已大于了库存数量！你需要更正数量吗？", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                        TextBox8.Focus()
                        Exit Sub
                    End If
                End If


                If (zl = "B" Or zl = "C" Or zl = "L" Or zl = "I") And myz > 0 Then
                    If MsgBox("对于退货、调拨出库、借出业务，除非是冲销单据，否则数量和金额应该输入负数？" & vbCrLf & "你需要系统帮你改成负数吗？", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                        TextBox8.Text = -myz
                        TextBox10.Text = Math.Round(TextBox8.Text * TextBox9.Text, 2)
                    End If
                End If

            Else
                MsgBox("数量应该为数字！")
                TextBox8.Focus()
            End If
        Else

        End If
    End Sub

    Private Sub TextBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus
        Dim txt As String
        txt = TextBox9.Text
        If IsNumeric(txt) = False Then
            MsgBox("单价应该为数字！")
            TextBox9.Focus()
            Exit Sub
        ElseIf fx = "1" And CDec(txt) < CDec(TextBox12.Text) Then
            MsgBox("销售单价低于了最低价！")
            ' A price below the minimum is reset to the list price kept in TextBox6.
            TextBox9.Text = TextBox6.Text
            TextBox9.Focus()
            Exit Sub
        End If
        TextBox10.Text = Math.Round(TextBox8.Text * TextBox9.Text, 2)
    End Sub

    Private Sub TextBox10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox10.Validating
        Dim myz, myz2 As String
        myz = TextBox10.Text
        If IsNumeric(myz) = False Then
            MsgBox("金额应该为数字！")
            TextBox10.Focus()
            Exit Sub
        Else
            myz2 = TextBox8.Text
            ' Quantity and amount may be zero one at a time, but not both.
            If myz2 = 0 And myz = 0 Then
                MsgBox("数量和金额不能同时为零！")
                TextBox10.Focus()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Call djsaveone()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The Enabled check also covers calls that bypass the disabled button. Deletion uses the
        ' number in TextBox1, then mkempty runs.
        If Button3.Enabled = False Then Exit Sub
        If MsgBox("确信要删除本张单据的所有记录吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
            Call deldj(TextBox1.Text)
            Call mkempty()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' For an unsaved document, Yes routes to the Button4 handler; otherwise the form is
        ' emptied and Button5's Tag, which Button5_Click passes to pntpz, is cleared.
        If issave = False Then
            If MsgBox("本张单据尚未保存，你需要保存吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
                Button4_Click(sender, e)
            Else
                Call mkempty()
                Button5.Tag = ""
                Button5.Enabled = False
            End If
        Else
            Call mkempty()
            Button5.Tag = ""
            Button5.Enabled = False
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Panel4.Visible = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim k As Integer
        Dim myz As String
        myz = TextBox16.Text
        ' The source number must start with "C" and be 15 characters long. Characters 5 to 8 must
        ' be four digits and select the table: "1234" there reads from jxc1234.
        If Mid(myz, 1, 1) <> "C" Then
            MsgBox("对方编号应为字母C开头！")
            Exit Sub
        ElseIf Len(myz) <> 15 Then
            MsgBox("编号错误，长度应为15位！")
            Exit Sub
        End If
        Dim mystr1 As String, dj, jg, sl As Decimal, bm As String
        Dim maxi As Integer, bz As String
        Dim mydr As DataRow
        Dim myjh(,) As String, my2() As String
        Dim mylr As String
        '------看看有没有单据
        mystr1 = Mid(myz, 5, 4)
        If Not (mystr1 Like "####") Then
            MsgBox("编号错误！")
            Exit Sub
        End If
        ' If any row in that table already carries this number in ydj, the import was done before,
        ' and its document number bh is shown.
        mylr = easyjxcfun.lstool.SQL_Select_One_Values("select top 1 bh from  jxc" & mystr1 & " where ydj='" & Replace(myz, "'", "''") & "'", "0", True)

        If mylr <> "" Then
            MsgBox(myz & "已经办理过调拔入库，单据号码是：" & mylr)
        Else
            ' TextBox3 receives the source number even if the user then declines the import.
            TextBox3.Text = myz
            ' Columns are 0 ck, 1 cp, 2 sl0, 3 dj0, 4 jg0, and each source line becomes one new
            ' row.
            myjh = easyjxcfun.lstool.SQL_Select_Some_Records("select ck,cp,sl0,dj0,jg0 from  jxc" & mystr1 & " where bh='" & Replace(myz, "'", "''") & "'", "0")
            If MsgBox("确信要办理批量调拔入库吗?", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                maxi = myjh.GetUpperBound(0)
                For k = 0 To maxi
                    bm = myjh(k, 1)
                    ' Quantity and amount change sign while the price is kept; e.g. sl0 −5, jg0
                    ' −50 gives 5 and 50.
                    sl = -myjh(k, 2)
                    dj = myjh(k, 3)
                    jg = -myjh(k, 4)
                    bz = ""

                    my2 = easyjxcfun.lstool.SQL_Select_One_Record("select mc,xh,cs,jldw from cp where dm='" & Replace(bm, "'", "''") & "'", "0")
                    mydr = myds.Tables(0).NewRow
                    mydr("dm") = bm
                    mydr("mc") = my2(0)
                    mydr("xh") = my2(1)
                    mydr("cs") = my2(2)
                    mydr("jldw") = my2(3)
                    mydr("sl") = sl
                    mydr("dj") = dj
                    mydr("jg") = jg
                    mydr("bz") = bz
                    myds.Tables(0).Rows.Add(mydr)
                Next k
            End If
            ' Whether or not lines were added, the panel closes, issave turns False, and sphj and
            ' newdj run.
            Panel4.Visible = False
            issave = False
            Call sphj()
            Call newdj()
        End If
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' ESC is bound to Button16 while Panel4 is open.
        CancelButton = Button16    '把ESC设置为“取消”按钮
        Panel4.Visible = True
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' ESC is bound to Button19, and each click toggles Panel6.
        CancelButton = Button19    '把ESC设置为“取消”按钮

        Panel6.Visible = Not (Panel6.Visible)

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Panel6.Visible = False
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim k, myzs As Integer

        Dim sljcmx As String
        Dim sl As Decimal
        Dim jsl, zgl As Integer
        Dim myck, sql2 As String
        Dim mydate2 As Date
        Dim mynow As Date, dj, jg As Decimal, cp As String

        Dim mydr As DataRow
        Dim my2() As String
        Dim myjh(,) As String
        myck = ComboBox1.SelectedValue
        ' zgl is the look-back window in days and jsl the number of days of stock to cover;
        ' mydate2 is today minus zgl days.
        zgl = NumericUpDown1.Value
        jsl = NumericUpDown2.Value
        mynow = Now.Date
        mydate2 = DateAdd(DateInterval.Day, -zgl, mynow)
        sql2 = ""
        sljcmx = "满足未来" & jsl & "天的库存"

        '--------------------------
        sql2 = sql2 & " select cpdm,kcdj,int(sl2/" & zgl & "*" & jsl & "-kcsl) as sl3  from "
        ' The bracketed subqueries with ". as" aliases and the #date# literal follow the dialect
        ' the database helper accepts.
        sql2 = sql2 & " [select cpdm,kcsl,kcdj from cp_my where ck=" & myck & "]. as k, "
        sql2 = sql2 & " [select cp,sum(sl1) as sl2  from jxc" & easyjxcfun._yyyy & " where jh=false and ck=" & myck & " and rq1>=#" & mydate2 & "#  group by jxc" & easyjxcfun._yyyy & ".cp]. as x"

        sql2 = sql2 & " where k.cpdm=x.cp "

        '-----------计算出每个产品的缺货数量，缺货数量大于0的记录到配货单
        myjh = easyjxcfun.lstool.SQL_Select_Some_Records(sql2, "0")

        myzs = myjh.GetUpperBound(0)
        For k = 0 To myzs
            ' Only positive shortages become rows, priced at stock cost kcdj with amount kcdj ×
            ' quantity; e.g. 6 at 2.5 gives 15.
            If myjh(k, 2) > 0 Then
                cp = myjh(k, 0)
                sl = myjh(k, 2)
                dj = myjh(k, 1)
                jg = myjh(k, 1) * myjh(k, 2)

                my2 = easyjxcfun.lstool.SQL_Select_One_Record("select mc,xh,cs,jldw from cp where dm='" & Replace(cp, "'", "''") & "'", "0")
                mydr = myds.Tables(0).NewRow
                mydr("dm") = cp
                mydr("mc") = my2(0)
                mydr("xh") = my2(1)
                mydr("cs") = my2(2)
                mydr("jldw") = my2(3)
                mydr("sl") = sl
                mydr("dj") = dj
                mydr("jg") = jg
                mydr("bz") = sljcmx
                myds.Tables(0).Rows.Add(mydr)
            End If
        Next
        ' The finish matches the document import: close the panel, mark unsaved, then call sphj
        ' and newdj.
        Panel6.Visible = False
        issave = False
        Call sphj()
        Call newdj()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Button5's Tag is passed to pntpz only while the button is enabled, so it does nothing
        ' after Button2 clears and disables it.
        If Button5.Enabled = True Then
            Call easyjxcfun.pntpz(Button5.Tag)
        End If
    End Sub


End Class

Imports Microsoft.Office.Interop
Imports LSDataGridView
Imports LS_CS

Partial Public Class sp_in
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LsDataGridViewdw As LSDataGridView.LSDataGridView
    Friend WithEvents Buttondw2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Holds the partner rows for the LsDataGridViewdw lookup panel. dw_show replaces it on each
    ''' search, and the grid binds to its first table.
    ''' </summary>
    Dim mydsdw As New DataSet
    '删除单据编号为bh的单据中的记录
    Public Sub deldj(ByVal bh As String)

        bh = Replace(bh, "'", "''")
        If Not jh Then
            '只有当不是未保存的草稿时才执行
            If InStr("ABKLM", zl) > 0 Then

                Dim mydr1() As String
                ' Only the first matching wlz row is read. Its columns come back in the order id,
                ' wd, dw, yg, which the indexes below rely on.
                mydr1 = lstool.SQL_Select_One_Record("select id,wd,dw,yg from wlz" & _yyyy & " where bh='" & bh & "'", "0")
                If mydr1(0) <> "" Then
                    lstool.SQL_Update("delete from wlz" & _yyyy & " where id=" & mydr1(0), "0")
                    ' A zero balance never reached dw when the document was saved, so there is
                    ' nothing to reverse.
                    If mydr1(3) <> 0 Then
                        wlzadd(CInt(mydr1(1)), mydr1(2), -mydr1(3))
                    End If
                End If
                lstool.SQL_Update("delete from szz" & _yyyy & " where  bh='" & bh & "'", "0")
            End If
            Dim zj As String
            ' These columns mirror what SaveAll writes. For fx "0" the quantity and amount are
            ' negated, so a line of 10 units for 50 goes back to cbjs_rk as -10 and -50. For fx
            ' "1" the stored sl1, cbdj and cbjg are passed unchanged.
            zj = "select ck,cp,-sl0,dj0,-jg0 from  jxc" & _yyyy & " where bh='" & bh & "'"
            If fx = "1" Then
                zj = "select ck,cp,sl1,cbdj,cbjg from  jxc" & _yyyy & " where bh='" & bh & "'"
            End If
            Dim cks As Integer
            Dim show1(,) As String
            show1 = lstool.SQL_Select_Some_Records(zj, "0")
            cks = show1.GetUpperBound(0)
            Dim i As Integer
            For i = 0 To cks
                cbjs_rk(CInt(show1(i, 0)), show1(i, 1), CDec(show1(i, 2)), CDec(show1(i, 3)), CDec(show1(i, 4)))
            Next
        End If
        lstool.SQL_Update("delete from  jxc" & _yyyy & " where  bh='" & bh & "'", "0")

    End Sub
    ''' <summary>
    ''' Moves the edit boxes into the line grid. CDec throws if quantity, price or amount is not
    ''' numeric.
    ''' </summary>
    Public Sub djsaveone()
        Dim mywlid As String
        Dim mysl, mydj, myjg As Decimal
        Dim mybz As String
        mywlid = Me.TextBox7.Text
        mysl = CDec(Me.TextBox8.Text)
        mydj = CDec(Me.TextBox9.Text)
        myjg = CDec(Me.TextBox10.Text)
        mybz = Me.TextBox11.Text
        '商品信息
        Dim show1() As String
        show1 = lstool.SQL_Select_One_Record("select mc,xh,cs,jldw from cp where dm='" & Replace(mywlid, "'", "''") & "'", "0")
        Dim mydr, mydr2 As DataRow
        ' An unknown code leaves the grid untouched. Type M suppresses the message but still
        ' returns focus to the code box.
        If show1(0) = "" Then
            If zl <> "M" Then MsgBox("商品编码或条码有误！")
            Me.TextBox7.Focus()
        Else
            ' An empty myid adds a new line. Otherwise myid holds the row index that the grid
            ' double-click or Tab handler stored, and that row is overwritten.
            If myid = "" Then
                mydr = myds.Tables(0).NewRow
                mydr("dm") = mywlid
                mydr("mc") = show1(0)
                mydr("xh") = show1(1)
                mydr("cs") = show1(2)
                mydr("jldw") = show1(3)
                mydr("sl") = mysl
                mydr("dj") = mydj
                mydr("jg") = myjg
                mydr("bz") = mybz
                myds.Tables(0).Rows.Add(mydr)
            Else
                mydr2 = myds.Tables(0).Rows(CInt(myid))
                mydr2("dm") = mywlid
                mydr2("mc") = show1(0)
                mydr2("xh") = show1(1)
                mydr2("cs") = show1(2)
                mydr2("jldw") = show1(3)
                mydr2("sl") = mysl
                mydr2("dj") = mydj
                mydr2("jg") = myjg
                mydr2("bz") = mybz
                ' Only the edited row is accepted. A row added in the branch above stays in the
                ' Added state.
                myds.Tables(0).Rows(CInt(myid)).AcceptChanges()
            End If
            ' Marks the form as changed, recomputes totals with sphj, and resets the edit boxes
            ' with newdj.
            issave = False
            sphj()
            newdj()
        End If

    End Sub
    '保存
    Public Function SaveAll() As String
        Dim bh, ck As String
        Dim wd As String
        wd = Me.ComboBox0.SelectedValue
        ck = Me.ComboBox1.SelectedValue
        Dim lxr, lxdh, dz, bz As String
        lxr = Replace(Me.TextBox2.Text, "'", "''")
        lxdh = Replace(TextBox3.Text, "'", "''")
        Dim rq As String
        rq = Me.DateTimePicker1.Value.Date
        Dim ry1 As String
        ry1 = Replace(Me.ComboBox2.Text, "'", "''")
        Dim ry2 As String
        ry2 = Replace(Me.ComboBox3.Text, "'", "''")
        Dim ry3 As String
        ry3 = _users(1)
        ' G and M ignore the two staff combos and record the current user, matching the checks in
        ' Button4_Click.
        If zl = "G" Or zl = "M" Then
            ry1 = _users(1)
            ry2 = _users(1)
        End If
        bh = Me.TextBox1.Text
        ' Numbers are 15 characters: zl, a 3-character warehouse part, _yyyy, _mm, then a 5-digit
        ' sequence. left(bh,10) selects this type, warehouse and month, so the highest existing
        ' number for that prefix is found.
        If bh = "" Then
            '说明是新增的记录
            Dim bh1 As String
            bh1 = lstool.CHR_BH2X(ck, 3, "0", "L")
            bh = lstool.SQL_Select_One_Values("select top 1 bh  from jxc" & _yyyy & " where wd=" & wd & " and ck=" & ck & " and left(bh,10)='" & zl & bh1 & _yyyy & _mm & "' order by bh desc", "0", True)

            ' With no earlier document in the month, a sequence of 00000 is assumed, so the first
            ' number ends in 00001.
            If bh = "" Then
                bh = zl & bh1 & _yyyy & _mm & "00000"
            End If
            ' Characters 11 to 15 are the sequence. It is incremented and padded back to 5 digits,
            ' so a last number ending 00042 gives one ending 00043.
            bh = zl & bh1 & _yyyy & _mm & lstool.CHR_BH2X(CStr(CDbl(Mid(bh, 11, 5)) + 1), 5, "0", "L")
        Else
            Call deldj(bh)
        End If
        Dim myList(,) As String
        Dim i As Integer
        Dim e As Integer
        ' In the array, column 1 is dm, columns 6 to 8 are sl, dj and jg, and column 9 is bz.
        myList = lstool.DataSet2ArrayList(myds)
        Dim bhsql As String
        bhsql = Replace(bh, "'", "''")
        e = myList.GetUpperBound(0)
        For i = 0 To e
            Dim wlid As String
            wlid = myList(i, 1)
            ' Rows with an empty code are skipped, so blank grid rows write nothing.
            If wlid <> "" Then
                Dim wlidsql As String
                wlidsql = Replace(wlid, "'", "''")
                Dim sl, dj, jg As String
                sl = myList(i, 6)
                dj = myList(i, 7)
                jg = myList(i, 8)
                Dim bz1, xl1 As String
                bz1 = Replace(myList(i, 9), "'", "''")
                xl1 = ""
                Select Case fx
                    Case "0"
                        ' When jh is set, the row is still inserted with jh=1, but cbjs_rk is not
                        ' called. deldj also skips its reversal in that case.
                        If Not jh Then
                            cbjs_rk(ck, wlid, sl, dj, jg)
                        End If
                        xl1 = "insert into jxc" & _yyyy & "(m,wd,ck,bh,rq,cp,dw,ydj,sl0,dj0,jg0,bz,ry1,ry2,ry3,sx,rq1,jh) values("
                        xl1 &= _mm & "," & wd & "," & ck & ",'" & bhsql & "','" & rq & "','" & wlidsql & "','" & lxr & "','" & lxdh & _
                            "'," & sl & "," & dj & "," & jg & ",'" & bz1 & "','" & ry1 & "','" & ry2 & "','" & ry3 & "',0,'" & Now() & "'," & IIf(jh, 1, 0) & ")"

                    Case "1"
                        If Not jh Then
                            cbjs_ck(ck, wlid, sl)
                        End If
                        Dim cbjs_rtn(1) As Decimal
                        ' cbjs_djANDjg returns two values. They are stored as cbdj and cbjg, which
                        ' deldj later reads back for fx "1".
                        cbjs_rtn = cbjs_djANDjg(ck, wlid, sl)
                        xl1 = "insert into jxc" & _yyyy & "(m,wd,ck,bh,rq,cp,dw,ydj,sl1,dj1,jg1,cbdj,cbjg,bz,ry1,ry2,ry3,sx,rq1,jh) values("
                        xl1 &= _mm & "," & wd & "," & ck & ",'" & bhsql & "','" & rq & "','" & wlidsql & "','" & lxr & "','" & lxdh & _
                            "'," & sl & "," & dj & "," & jg & "," & cbjs_rtn(0) & "," & cbjs_rtn(1) & ",'" & bz1 & "','" & ry1 & "','" & ry2 & "','" & ry3 & "',0,'" & Now() & "'," & IIf(jh, 1, 0) & ")"

                End Select
                lstool.SQL_Update(xl1, "0")
            End If
        Next
        Return bh
    End Function


    ''' <summary>
    ''' Accepts a full number or a short sequence number and opens that document through dj_show2.
    ''' An empty box means a new document and shows the entry buttons.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox1.LostFocus
        Dim ck As String
        Dim wd As String
        wd = Me.ComboBox0.SelectedValue
        ck = Me.ComboBox1.SelectedValue
        Dim bh As String
        bh = Trim(Me.TextBox1.Text & "")
        If bh = "" Then
            '说明是新增的记录
            Me.Button3.Visible = True
            Me.Button14.Visible = True
        Else
            Dim len1 As Integer
            len1 = Len(bh)
            Dim bh1 As String
            ' A short entry is expanded with the current zl, warehouse, year and month. For
            ' example, 42 becomes zl, the 3-character warehouse part, _yyyy, _mm and 00042.
            If len1 <= 5 Then
                If Not IsNumeric(bh) Then
                    MsgBox("若是短编号，则应该输入5位以内的数字！")
                    Me.TextBox1.Focus()
                    Exit Sub
                End If
                bh1 = lstool.CHR_BH2X(ck, 3, "0", "L")
                bh = zl & bh1 & _yyyy & _mm & lstool.CHR_BH2X(bh, 5, "0", "L")
                Me.TextBox1.Text = bh

            Else
                If Mid(bh, 1, 1) <> zl Then
                    MsgBox("单据应该以：" & zl & "开头！")
                    Me.TextBox1.Focus()
                    Exit Sub
                End If
                ' Anything longer than 5 characters must be the full 15-character form with the
                ' right leading type letter.
                If len1 <> 15 Then
                    MsgBox("单据正确长度应该是15位！")
                    Me.TextBox1.Focus()
                    Exit Sub
                End If
            End If
            Me.Button5.Tag = bh
            Me.Button5.Enabled = True
            ' CInt throws if either combo value is not numeric.
            dj_show2(CInt(wd), CInt(ck), bh)
        End If
    End Sub

    ''' <summary>
    ''' Loads a grid line into the edit boxes for editing. Rows with an empty dm are ignored.
    ''' </summary>
    Private Sub LsDataGridView2_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LsDataGridView2.CellDoubleClick
        Dim currentrow As Integer
        currentrow = LsDataGridView2.CurrentRow.Index
        Dim wlid As String
        wlid = Trim(LsDataGridView2.Item("dm", currentrow).Value & "")
        If wlid <> "" Then
            ' djsaveone reads this index to overwrite the row instead of adding one.
            myid = CStr(currentrow)
            Me.TextBox8.Text = LsDataGridView2.Item("sl", currentrow).Value & ""
            Me.TextBox9.Text = LsDataGridView2.Item("dj", currentrow).Value & ""
            Me.TextBox10.Text = LsDataGridView2.Item("jg", currentrow).Value & ""
            Me.TextBox11.Text = LsDataGridView2.Item("bz", currentrow).Value & ""
            Me.TextBox7.Text = wlid
            Me.TextBox7.Focus()
            Me.Button14.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Resolves the typed partner code. An exact match shows its name; otherwise the lookup panel
    ''' opens with a search on code or name.
    ''' </summary>
    Private Sub TextBox2_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox2.LostFocus
        Me.Labeldw.Text = ""
        Dim lxr As String
        lxr = Replace(Trim(Me.TextBox2.Text & ""), "'", "''")
        If lxr <> "" Then
            Dim wtjz As String
            wtjz = " and zl=" & IIf(fx = "0", 1, 0)
            If zl = "H" Or zl = "I" Then wtjz = ""
            Dim lxr1 As String
            ' The exact lookup does not exclude codes starting with sys_, although the panel
            ' searches below do.
            lxr1 = lstool.SQL_Select_One_Values("select dwmc from dw where dm='" & lxr & "' and sx=0 " & wtjz, "0", True)
            If lxr1 <> "" Then
                Me.Labeldw.Text = lxr1
                Me.TextBox3.Focus()
            Else

                ' Setting CancelButton lets Esc reach Buttondw2, which hides the panel.
                Me.CancelButton = Me.Buttondw2
                Me.Paneldw.Visible = True
                Dim sql9 As String
                sql9 = "select dm,dwmc,dz,dh,lxr,yg  from dw where  (dm like '%" & lxr & _
                "%'  or dwmc like '%" & lxr & "%') and sx=0  and left(dm,4)<>'sys_' " & wtjz & " order by dm "

                dw_show(sql9)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Binds any query result to the partner grid. The column setup below requires the result to
    ''' contain dm, dwmc, dz, dh, lxr and yg, as every caller's query does.
    ''' </summary>
    Public Sub dw_show(ByVal dpsql As String)
        mydsdw.Clear()
        mydsdw = lstool.DataSet_Create(dpsql, "0")
        Me.LsDataGridViewdw.DataSource = mydsdw.Tables(0)

        Me.LsDataGridViewdw.Columns("dm").Width = 60
        Me.LsDataGridViewdw.Columns("dm").HeaderText = "编码"
        Me.LsDataGridViewdw.Columns("dwmc").Width = 120
        Me.LsDataGridViewdw.Columns("dwmc").HeaderText = "名称"
        Me.LsDataGridViewdw.Columns("dz").Width = 100
        Me.LsDataGridViewdw.Columns("dz").HeaderText = "地址"
        Me.LsDataGridViewdw.Columns("dh").Width = 120
        Me.LsDataGridViewdw.Columns("dh").HeaderText = "联系方式"
        Me.LsDataGridViewdw.Columns("lxr").Width = 80
        Me.LsDataGridViewdw.Columns("lxr").HeaderText = "联系人"
        Me.LsDataGridViewdw.Columns("yg").Width = 70
        Me.LsDataGridViewdw.Columns("yg").HeaderText = "欠款"
        Me.LsDataGridViewdw.Columns("yg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' An empty result gets a single placeholder row whose dm is empty. Picking it puts an
        ' empty code into TextBox2.
        If mydsdw.Tables(0).Rows.Count = 0 Then
            Dim mydr As DataRow
            mydr = mydsdw.Tables(0).NewRow
            mydr("dwmc") = "未查到"
            mydsdw.Tables(0).Rows.Add(mydr)
        End If
        Me.LsDataGridViewdw.Focus()

    End Sub
    '查找单位
    Private Sub TextBox2_DoubleClick(sender As Object, e As System.EventArgs) Handles TextBox2.DoubleClick
        ' A read-only box does not open the lookup.
        If Not Me.TextBox2.ReadOnly Then
            Dim ss As String
            ss = Replace(Trim(Me.TextBox2.Text), "'", "''")
            Me.CancelButton = Me.Buttondw2
            Me.Paneldw.Visible = True

            Dim sql9 As String

            Dim wtjz As String
            wtjz = " and zl=" & IIf(fx = "0", 1, 0)
            If zl = "H" Or zl = "I" Then wtjz = ""

            ' An empty box gives like '%%', which lists every partner that passes the other
            ' filters.
            sql9 = "select dm,dwmc,dz,dh,lxr,yg  from dw where (dm like '%" & ss & _
            "%'  or dwmc like '%" & ss & "%') and sx=0 and left(dm,4)<>'sys_' " & wtjz & "  order by dm "

            dw_show(sql9)

        End If

    End Sub
    Private Sub TreeViewdw_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewdw.AfterSelect


    End Sub


    Private Sub TreeViewdw_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeViewdw.NodeMouseClick

        Dim sql1, hh As String
        sql1 = ""
        Dim wtjz As String
        wtjz = " and zl=" & IIf(fx = "0", 1, 0)
        If zl = "H" Or zl = "I" Then wtjz = ""
        ' A leaf node filters on its own Tag. A branch collects the values of its child nodes
        ' through TreeView_GetValues for an IN list. Both are put into the SQL unquoted.
        If e.Node.GetNodeCount(True) = 0 Then
            hh = e.Node.Tag
            sql1 = "select dm,dwmc,dz,dh,lxr,yg from dw where dq=" & hh & "     and sx=0 and left(dm,4)<>'sys_'  " & wtjz & " order by dm "
        Else
            hh = lstool.TreeView_GetValues(e.Node.Nodes, True)
            sql1 = "select dm,dwmc,dz,dh,lxr,yg from dw where dq In(" & hh & ") and sx=0 and left(dm,4)<>'sys_'  " & wtjz & " order by dm "
        End If

        dw_show(sql1)

    End Sub
    ''' <summary>
    ''' Copies the chosen partner code to TextBox2 and closes the panel. Focus returns to TextBox2,
    ''' and its LostFocus handler resolves the code when the user moves on.
    ''' </summary>
    Private Sub LsDataGridViewdw_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LsDataGridViewdw.CellDoubleClick
        Dim currentrow As Integer
        currentrow = Me.LsDataGridViewdw.CurrentRow.Index
        Me.LsDataGridViewdw.CurrentCell = Me.LsDataGridViewdw.Item("dm", currentrow)
        Me.TextBox2.Text = Trim(Me.LsDataGridViewdw.Item("dm", currentrow).Value & "")
        Me.Paneldw.Visible = False
        Me.TextBox2.Focus()

    End Sub
    Private Sub LsDataGridViewdw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LsDataGridViewdw.KeyPress

        ' Tab selects the same way as a double-click.
        If Asc(e.KeyChar) = Keys.Tab Then
            Dim currentrow As Integer
            currentrow = Me.LsDataGridViewdw.CurrentRow.Index
            Me.LsDataGridViewdw.CurrentCell = Me.LsDataGridViewdw.Item("dm", currentrow)

            Me.TextBox2.Text = Trim(Me.LsDataGridViewdw.Item("dm", currentrow).Value & "")
            Me.Paneldw.Visible = False
            Me.TextBox2.Focus()
        End If

    End Sub

    Private Sub Buttondw1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondw1.Click

        ' Opens the partner maintenance form with the same zl split used by the searches: 1 for fx
        ' "0", otherwise 0.
        Dim frm As New dm_wldw
        If fx = "0" Then
            frm.thiszl(1)
        Else
            frm.thiszl(0)
        End If
        frm.Show()
    End Sub
    Private Sub Buttondw2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondw2.Click
        ' Closes the lookup without changing TextBox2.
        Me.Paneldw.Visible = False
        Me.TextBox2.Focus()
    End Sub

End Class

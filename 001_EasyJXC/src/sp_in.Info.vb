Partial Public Class sp_in
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the ten-row history shown in LsDataGridView4; Labeldw_Click and Labelcp_Click each
    ''' clear it and replace it with a fresh query result before binding.
    ''' </summary>
    Dim mydsinfo As New DataSet

    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LsDataGridView4 As LSDataGridView.LSDataGridView

    ''' <summary>
    ''' Copies each ticked row of mydsolddj's first table into the document lines as a reversing
    ''' line. Code, name, model, maker, unit and unit price are kept, quantity and amount change
    ''' sign, and bz stays unset. For example a ticked row with sl 5, dj 12 and jg 60 becomes a line
    ''' of −5 at 12 for −60.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim i As Integer
        Dim mydr As DataRow
        For i = 0 To mydsolddj.Tables(0).Rows.Count - 1
            ' The sx column is read as a Boolean, so only rows whose sx is true are copied and the
            ' rest are skipped.
            If mydsolddj.Tables(0).Rows(i).Item("sx") Then
                mydr = myds.Tables(0).NewRow()
                mydr.Item("dm") = mydsolddj.Tables(0).Rows(i).Item("dm")
                mydr.Item("mc") = mydsolddj.Tables(0).Rows(i).Item("mc")
                mydr.Item("xh") = mydsolddj.Tables(0).Rows(i).Item("xh")
                mydr.Item("cs") = mydsolddj.Tables(0).Rows(i).Item("cs")
                mydr.Item("jldw") = mydsolddj.Tables(0).Rows(i).Item("jldw")
                mydr.Item("sl") = -mydsolddj.Tables(0).Rows(i).Item("sl")
                mydr.Item("dj") = mydsolddj.Tables(0).Rows(i).Item("dj")
                mydr.Item("jg") = -mydsolddj.Tables(0).Rows(i).Item("jg")

                myds.Tables(0).Rows.Add(mydr)
            End If


        Next
        ' After the copy the panel closes, the document is marked unsaved and sphj runs over the
        ' enlarged line table.
        Panel9.Visible = False
        issave = False
        Call sphj()
    End Sub

    ''' <summary>
    ''' Closes the panel without adding any rows.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Panel9.Visible = False
    End Sub

    ''' <summary>
    ''' Double-clicking reruns the same lookup as leaving the box, so the number can be reloaded
    ''' without moving focus.
    ''' </summary>
    Private Sub TextBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.DoubleClick
        TextBox3_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a document through dj_show3 only when the uppercased text is exactly 15 characters and
    ''' starts with one of A to I, K, L or M. Other text, including numbers starting with X or Y, is
    ''' left alone. Store and warehouse come from ComboBox0 and ComboBox1.
    ''' </summary>
    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        Dim ms As String
        Dim xx As String
        Dim mck As String
        Dim mwd As String
        ms = UCase(TextBox3.Text)
        If Len(ms) = 15 Then '系列号
            xx = Mid(ms, 1, 1)
            If InStr("ABCDEFGHIKLM", xx) <> 0 Then
                mwd = ComboBox0.SelectedValue
                mck = ComboBox1.SelectedValue
                Call dj_show3(mwd, mck, ms)
            End If
        End If
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Panelinfo.Visible = False
    End Sub

    ''' <summary>
    ''' Toggles the info panel, and a click while it is open only hides it. When opening with a
    ''' party code in TextBox2, it shows that party's details and balance, then its ten newest wlz
    ''' rows for the selected store. With an empty code, or when no party name comes back, the panel
    ''' opens still showing its earlier content.
    ''' </summary>
    Private Sub Labeldw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Labeldw.Click
        Dim mydm As String
        Dim rs() As String
        Dim sqlstr As String
        Dim mystr As String
        Dim mywd As String
        Panelinfo.Visible = Not Panelinfo.Visible
        If Panelinfo.Visible = True Then
            GroupBox1.Text = "单位信息"
            ' Esc now closes the info panel through Button24.
            Me.CancelButton = Button24
            ' Quotes are doubled because the code is spliced into the SQL text.
            mydm = TextBox2.Text.Replace("'", "''")
            If mydm <> "" Then
                rs = lstool.SQL_Select_One_Record("select dwmc,dz,dh,lxr,yg,dq,fl from dw where dm='" & mydm & "' and sx=0 ", "0")
                If rs(0) <> "" Then '有用户
                    mystr = "单位名称：" & rs(0) & vbCrLf & _
                    "单位地址：" & rs(1) & vbCrLf & _
                    "联系方式：" & rs(2) & vbCrLf & _
                    "  联系人：" & rs(3)

                    '地区信息
                    mystr = mystr & vbCrLf & _
                      "    地区：" & lstool.SQL_Select_One_Values("select mc from dm_tree where id=" & rs(5), "0", True)
                    '类别信息
                    mystr = mystr & vbCrLf & _
                     "    种类：" & rs(6)

                    ' fx "0" labels the yg balance as payable and any other value labels it as
                    ' receivable; the same switch names the jf and df columns below.
                    mystr = mystr & vbCrLf + vbCrLf & IIf(fx = "0", "应付金额：", "应收金额：") & rs(4)
                    Label38.Text = mystr

                    mywd = ComboBox0.SelectedValue

                    sqlstr = ""
                    ' _net picks the date formatting. Value 3 takes the first ten characters of
                    ' cstr(rq). Other values use convert style 120, whose first ten characters are
                    ' yyyy-mm-dd.
                    Select Case _net '数据库类型
                        Case 3
                            sqlstr = "select top 10 left(cstr(rq),10) as myrq,bh,jf,df,yg from wlz" & _yyyy & " where  wd=" & mywd & " and dw='" & mydm & "' order by id desc"
                        Case Else
                            sqlstr = "select top 10 convert(varchar(10),rq,120) as myrq,bh,jf,df,yg from wlz" & _yyyy & " where  wd=" & mywd & " and dw='" & mydm & "' order by id desc"
                    End Select
                    mydsinfo.Clear()
                    mydsinfo = lstool.DataSet_Create(sqlstr, "0")
                    LsDataGridView4.DataSource = mydsinfo.Tables(0)

                    ' These column names must match the aliases in sqlstr (myrq, bh, jf, df, yg).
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
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as Labeldw_Click, but for the product code in TextBox7. It shows name, model and
    ''' maker, the captioned extension fields, the unit and the stock held in the selected
    ''' warehouse. It then lists the product's ten newest incoming (fx "0") or outgoing lines in the
    ''' selected store.
    ''' </summary>
    Private Sub Labelcp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Labelcp.Click
        Dim mydm As String
        Dim rs() As String
        Dim sqlstr As String
        Dim mystr As String
        Dim myck, mywd As String
        Panelinfo.Visible = Not Panelinfo.Visible
        If Panelinfo.Visible = True Then
            Me.CancelButton = Button24
            GroupBox1.Text = "商品信息"
            mydm = TextBox7.Text.Replace("'", "''")
            If mydm <> "" Then
                rs = lstool.SQL_Select_One_Record("select mc,xh,cs,jldw,xsdj,fl,ext1,ext2,ext3,ext4,ext5,ext6 from cp where dm='" & mydm & "'", "0")
                If rs(0) <> "" Then '有用户
                    mystr = "商品编码：" & TextBox7.Text & vbCrLf & _
                    "商品名称：" & rs(0) & vbCrLf & _
                    "    型号：" & rs(1) & vbCrLf & _
                    "    厂商：" & rs(2) & vbCrLf

                    ' Caption row i of _ext pairs with rs(6 + i), the ext(i+1) value. For example
                    ' a caption in _ext(2, 1) prints rs(8), the ext3 value. Empty captions skip
                    ' their field.
                    If _ext(0, 1) <> "" Then mystr = mystr + vbCrLf & _ext(0, 1) & "：" & rs(6)
                    If _ext(1, 1) <> "" Then mystr = mystr + vbCrLf & _ext(1, 1) & "：" & rs(7)
                    If _ext(2, 1) <> "" Then mystr = mystr + vbCrLf & _ext(2, 1) & "：" & rs(8)
                    If _ext(3, 1) <> "" Then mystr = mystr + vbCrLf & _ext(3, 1) & "：" & rs(9)
                    If _ext(4, 1) <> "" Then mystr = mystr + vbCrLf & _ext(4, 1) & "：" & rs(10)
                    If _ext(5, 1) <> "" Then mystr = mystr + vbCrLf & _ext(5, 1) & "：" & rs(11)

                    myck = ComboBox1.SelectedValue
                    mywd = ComboBox0.SelectedValue

                    ' Stock is kcsl from the cp_my row for warehouse myck (ComboBox1) and this
                    ' product code.
                    mystr = mystr & vbCrLf & _
                    "计量单位：" & rs(3) & vbCrLf + vbCrLf & "库存数量：" & _
                    lstool.SQL_Select_One_Values("select kcsl from cp_my where  ck=" & myck & " and cpdm='" & mydm & "'", "0", True)

                    Label38.Text = mystr

                    sqlstr = ""
                    ' Incoming lines use the 0 columns and outgoing lines use the 1 columns. Each
                    ' is aliased to sl, dj and jg, so the grid setup below serves both. Rows whose
                    ' quantity plus amount on that side is zero are left out. The join with dw on
                    ' dw=dm supplies dwmc and drops lines whose party has no dw row.
                    If fx = "0" Then
                        GroupBox3.Text = "最近入库"
                        Select Case _net '数据库类型
                            Case 3
                                sqlstr = "select top 10 left(cstr(rq1),10) as myrq,bh, dwmc,sl0 as sl,dj0 as dj,jg0 as jg from jxc" & _yyyy & ",dw where  jxc" & _yyyy & ".wd=" & mywd & " and cp='" & mydm & "' and dw=dm and sl0+jg0<>0 order by  jxc" & _yyyy & ".id desc"
                            Case Else
                                sqlstr = "select top 10 convert(varchar(10),rq1,120) as myrq,bh, dwmc,sl0 as sl,dj0 as dj,jg0 as jg from jxc" & _yyyy & ",dw where  jxc" & _yyyy & ".wd=" & mywd & " and cp='" & mydm & "' and dw=dm and sl0+jg0<>0 order by  jxc" & _yyyy & ".id desc"
                        End Select
                    Else
                        GroupBox3.Text = "最近出库"
                        Select Case _net '数据库类型
                            Case 3
                                sqlstr = "select top 10 left(cstr(rq1),10) as myrq,bh, dwmc,sl1 as sl,dj1 as dj,jg1 as jg from jxc" & _yyyy & ",dw where  jxc" & _yyyy & ".wd=" & mywd & " and cp='" & mydm & "' and dw=dm and sl1+jg1<>0 order by  jxc" & _yyyy & ".id desc"
                            Case Else
                                sqlstr = "select top 10 convert(varchar(10),rq1,120) as myrq,bh, dwmc,sl1 as sl,dj1 as dj,jg1 as jg from jxc" & _yyyy & ",dw where  jxc" & _yyyy & ".wd=" & mywd & " and cp='" & mydm & "' and dw=dm and sl1+jg1<>0 order by  jxc" & _yyyy & ".id desc"
                        End Select
                    End If
                    ' The history set is cleared and then replaced by the new query result before
                    ' the grid is rebound, as in Labeldw_Click.
                    mydsinfo.Clear()
                    mydsinfo = lstool.DataSet_Create(sqlstr, "0")
                    LsDataGridView4.DataSource = mydsinfo.Tables(0)
                    With LsDataGridView4.Columns("myrq")
                        .Width = 80
                        .HeaderText = "日期"
                    End With
                    With LsDataGridView4.Columns("bh")
                        .Width = 120
                        .HeaderText = "编号"
                    End With
                    With LsDataGridView4.Columns("dwmc")
                        .Width = 100
                        .HeaderText = "单位名称"
                    End With
                    With LsDataGridView4.Columns("sl")
                        .Width = 70
                        .HeaderText = "数量"
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    With LsDataGridView4.Columns("dj")
                        .Width = 70
                        .HeaderText = "单价"
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                    With LsDataGridView4.Columns("jg")
                        .Width = 70
                        .HeaderText = "金额"
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub LsDataGridViewdw_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LsDataGridViewdw.CellContentClick

    End Sub
End Class

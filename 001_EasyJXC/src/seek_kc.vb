' Shows current stock in a grid, either as one row per warehouse and product or as totals grouped
' by product, category or warehouse. Filters come from a warehouse combo, a category tree and a
' product-code box, which mytj turns into extra SQL conditions. bt1 and Button3_Click build the
' query and hand it to dj_show or tj_show, which bind it and append a total row. Both record in
' cxfs which layout is showing, and the print (Button4) and export (Button5) handlers read cxfs
' and myds, so a query must run before either.
Imports LS_CS
Public Class seek_kc
    ''' <summary>
    ''' Holds the last query result. It is shared by the display, print and export handlers, which
    ''' all read table 0.
    ''' </summary>
    Dim myds As New DataSet
    ''' <summary>
    ''' Tracks which layout is in myds. 0 means the detail layout from bt1 and 1 means the grouped
    ''' layout from Button3_Click. Print and export choose their column lists and file names from
    ''' this value.
    ''' </summary>
    Dim cxfs As Integer = 0

    Sub dj_show(ByVal sqls As String)
        myds.Clear()
        ' The dataset is replaced here, not refilled, so anything still holding the old table
        ' keeps its cleared rows.
        myds = lstool.DataSet_Create(sqls, "0")

        ' For these three _usersf values, unit price and amount are blanked to 0 before binding,
        ' so the grid, the total row, printing and export never show them.
        If _usersf = 3 Or _usersf = 5 Or _usersf = 8 Then

            For i As Integer = 0 To myds.Tables(0).Rows.Count - 1
                myds.Tables(0).Rows(i).Item("kcdj") = 0
                myds.Tables(0).Rows(i).Item("kcjg") = 0
            Next
        End If
        DataGridView1.DataSource = myds.Tables(0)

        DataGridView1.Columns("ckmc").Width = 90
        DataGridView1.Columns("ckmc").HeaderText = "仓库名称"
        DataGridView1.Columns("cpdm").Width = 90
        DataGridView1.Columns("cpdm").HeaderText = "商品编码"
        DataGridView1.Columns("cpmc").Width = 140
        DataGridView1.Columns("cpmc").HeaderText = "商品名称"
        DataGridView1.Columns("xh").Width = 90
        DataGridView1.Columns("xh").HeaderText = "规格型号"
        DataGridView1.Columns("cs").Width = 100
        DataGridView1.Columns("cs").HeaderText = "厂商"
        For i As Integer = 0 To 5
            ' ext1..ext6 are shown only when their label in _ext(i,1) is set. For example, an
            ' empty _ext(2,1) hides column ext3.
            If _ext(i, 1) = "" Then
                DataGridView1.Columns("ext" & CStr(i + 1)).Visible = False
            Else
                DataGridView1.Columns("ext" & CStr(i + 1)).Width = 60
                DataGridView1.Columns("ext" & CStr(i + 1)).HeaderText = _ext(i, 1)
            End If
        Next

        DataGridView1.Columns("jldw").Width = 30
        DataGridView1.Columns("jldw").HeaderText = " "

        With DataGridView1.Columns("kcsl")
            .Width = 90
            .HeaderText = "库存数量"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        With DataGridView1.Columns("kcdj")
            .Width = 80
            .HeaderText = "库存单价"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        With DataGridView1.Columns("kcjg")
            .Width = 100
            .HeaderText = "库存金额"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With


        ' The total row is added after binding, so it shows as the last grid row and is also
        ' printed and exported. Compute sums over all existing rows. Unit price is left empty
        ' because a sum of prices means nothing. The total row is added only when there is data,
        ' and print and export are enabled at the same time.
        If myds.Tables(0).Rows.Count > 0 Then
            Dim myrs As DataRow = myds.Tables(0).NewRow

            myrs("cpmc") = "===  合 计  ==="
            myrs("kcsl") = myds.Tables(0).Compute("sum(kcsl)", True)
            myrs("kcjg") = myds.Tables(0).Compute("sum(kcjg)", True)


            myds.Tables(0).Rows.Add(myrs)

            Button4.Enabled = True
            Button5.Enabled = True
        Else
            Button4.Enabled = False
            Button5.Enabled = False
        End If

    End Sub

    Sub tj_show(ByVal sqls As String)
        myds.Clear()
        myds = lstool.DataSet_Create(sqls, "0")

        ' Same blanking as in dj_show, applied to the grouped columns dj and jg.
        If _usersf = 3 Or _usersf = 5 Or _usersf = 8 Then
            For i As Integer = 0 To myds.Tables(0).Rows.Count - 1
                myds.Tables(0).Rows(i).Item("dj") = 0
                myds.Tables(0).Rows(i).Item("jg") = 0
            Next
        End If
        DataGridView1.DataSource = myds.Tables(0)

        DataGridView1.Columns("hm").Width = 180
        DataGridView1.Columns("hm").HeaderText = "项目"

        With DataGridView1.Columns("sl")
            .Width = 100
            .HeaderText = "库存数量"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        With DataGridView1.Columns("dj")
            .Width = 100
            .HeaderText = "单价"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        With DataGridView1.Columns("jg")
            .Width = 120
            .HeaderText = "库存金额"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        ' The total of sl and jg is appended the same way as in dj_show. The dj column in that row
        ' stays empty.
        If myds.Tables(0).Rows.Count > 0 Then
            Dim myrs As DataRow = myds.Tables(0).NewRow

            myrs("hm") = "===  合 计  ==="
            myrs("sl") = myds.Tables(0).Compute("sum(sl)", True)
            myrs("jg") = myds.Tables(0).Compute("sum(jg)", True)


            myds.Tables(0).Rows.Add(myrs)

            Button4.Enabled = True
            Button5.Enabled = True
        Else
            Button4.Enabled = False
            Button5.Enabled = False
        End If

    End Sub

    Private Sub seek_kc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Me.CancelButton = Button16
        ' Fills the warehouse filter from wd rows with zl=1 and sx=0. Both trees are built from
        ' the same XML file: one picks a category filter, the other browses products to pick a
        ' code.
        lstool.ComboBox_Bind_Data(ComboBox2, "select mc,dm from wd  where zl=1 and sx=0 order by dm", True, "0")
        lstool.TreeView_CreatFromXMLFile(TreeView2, "cpdm.xml", True)
        lstool.TreeView_CreatFromXMLFile(TreeViewcpdh, "cpdm.xml", True)

        Button4.Enabled = False
        Button5.Enabled = False

        ' The popup panel and tree are placed and brought to the front so they float over the
        ' other controls when made visible.
        Panelcpdh.Location = New Point(3, 107)
        Panelcpdh.BringToFront()

        TreeView2.Location = New Point(103, 76)
        TreeView2.BringToFront()
        '高级查询默认查询
        bt1()

    End Sub


    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If cxfs = 0 Then
            Dim nRow As Integer
            nRow = DataGridView1.CurrentRow.Index

        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        TreeView2.Visible = Not TreeView2.Visible
    End Sub

    Private Sub TreeView2_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect

        ' A leaf puts its Tag in the hidden TextBox7. A branch puts there the values lstool
        ' gathers from all its child nodes. TextBox8 is cleared so a category and a single product
        ' code are not entered together from this path.
        If e.Node.GetNodeCount(True) = 0 Then
            TextBox7.Text = e.Node.Tag
        Else
            TextBox7.Text = lstool.TreeView_GetValues(e.Node.Nodes, True)
        End If
        TextBox10.Text = e.Node.Text
        TextBox8.Text = ""
        TreeView2.Visible = False
    End Sub

    Private Sub TextBox10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.LostFocus
        ' Clearing the visible category name also clears its hidden ids. Any other text means a
        ' category is chosen, so the product code is dropped.
        If TextBox10.Text = "" Then
            TextBox7.Text = ""
        Else
            TextBox8.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns conditions that each start with " and ", so callers can append them after their own
    ''' WHERE clause. An empty string means no filter.
    ''' </summary>
    Function mytj() As String
        Dim mytj1, mytj10, mytj8 As String
        mytj1 = Trim(ComboBox2.SelectedValue & "")
        mytj10 = TextBox7.Text
        mytj8 = TextBox8.Text
        mytj = ""
        If mytj1 <> "" Then
            ' The warehouse value is inserted unquoted, so ck is compared as a number.
            mytj = mytj & " and ck=" & mytj1
        End If
        If mytj8 <> "" Then
            mytj = mytj & " and cpdm='" & Replace(mytj8, "'", "''") & "'"
        End If

        Dim myrecords(,) As String
        Dim uprow, i As Integer

        ' The category filter is turned into a list of product codes. idList keeps only the
        ' integer ids, cp is queried for products in those categories, and each code is quoted
        ' with embedded quotes doubled.
        If mytj10 <> "" Then
            mytj8 = ""
            mytj10 = idList(mytj10)
            If mytj10 <> "" Then
                myrecords = lstool.SQL_Select_Some_Records("select dm from cp where fl in(" & mytj10 & ")", "0")
                uprow = myrecords.GetUpperBound(0)
                For i = 0 To uprow
                    mytj8 = mytj8 & "'" & Replace(myrecords(i, 0), "'", "''") & "'"
                    If i < uprow Then
                        mytj8 = mytj8 & ","
                    End If
                Next
            End If
            ' When no product matches, or no usable id is left, a placeholder literal keeps the IN
            ' list from being empty. Without it the SQL would read "in()".
            If mytj8 = "" Then mytj8 = "'www.nomatch.example'"
            mytj = mytj & " and cpdm in(" & mytj8 & ")"
        End If

    End Function

    ''' <summary>
    ''' Splits on commas, trims spaces and single quotes, and keeps only parts that parse as Long.
    ''' For example, "3, '7',abc" gives "3,7". Empty input gives "".
    ''' </summary>
    Private Function idList(ByVal s As String) As String
        Dim parts As New System.Collections.Generic.List(Of String)
        For Each item As String In s.Split(","c)
            Dim n As Long
            If Long.TryParse(item.Trim().Trim("'"c), n) Then parts.Add(CStr(n))
        Next
        Return String.Join(",", parts)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        bt1()
    End Sub

    Sub bt1()
        cxfs = 0
        Dim sqlstr, tjstr As String
        tjstr = mytj()
        ' The detail column order (ckmc, cpdm, cpmc, xh, cs, ext1..ext6, jldw, kcsl, kcdj, kcjg)
        ' must match the index list Button4 prints for cxfs 0. The outer filter drops rows whose
        ' kcsl+kcjg is 0. For example, kcsl 0 with kcjg 0 is dropped, while kcsl 3 with kcjg 0 is
        ' kept.
        sqlstr = "select * from (select wd.mc as ckmc,cpdm,cp.mc as cpmc,xh,cs,ext1,ext2,ext3,ext4,ext5,ext6,jldw,kcsl,kcdj,kcjg  from cp_my,cp,wd where cpdm=cp.dm and wd.dm=cp_my.ck and wd.zl=1 " & tjstr & ") as a where kcsl+kcjg<>0"
        Panel1.Visible = False
        dj_show(sqlstr)

    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

    End Sub

    Private Sub TextBox8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.LostFocus
        ' Typing a product code clears any category filter, so mytj sees only one of the two.
        If TextBox8.Text <> "" Then
            TextBox7.Text = ""
            TextBox10.Text = ""
        End If
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel1.Visible = Not Panel1.Visible
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        cxfs = 1
        Dim sqlstr, tjstr As String
        tjstr = mytj()
        ' Each radio button picks a grouping: product code plus name, category (dm_tree rows with
        ' zl=0), or warehouse number plus name. Groups whose summed quantity is 0 are dropped by
        ' sl<>0, which keeps jg/sl off a zero divisor. _net = 3 rounds the unit price with
        ' round(). Other values use convert to decimal(18,2).
        sqlstr = ""
        If RadioButton1.Checked Then


            Select Case _net
                Case 3

                    sqlstr = "select hm,sl,round(jg/sl,2) as dj,jg from (select dm + '  ' + cp.mc as hm,sum(kcsl) as sl,sum(kcjg) as jg   from cp_my,cp  where cpdm=cp.dm " & tjstr & " group by dm,mc) as a where sl<>0"
                Case Else

                    sqlstr = "select hm,sl, convert(decimal(18,2),jg/sl) as dj,jg from (select dm + '  ' + cp.mc as hm,sum(kcsl) as sl,sum(kcjg) as jg   from cp_my,cp  where cpdm=cp.dm " & tjstr & " group by dm,mc) as a where sl<>0"
            End Select
        End If

        If RadioButton3.Checked Then

            Select Case _net
                Case 3

                    sqlstr = "select hm,sl,round(jg/sl,2) as dj,jg from (select dm_tree.mc as hm ,sum(kcsl) as sl,sum(kcjg) as jg from cp_my,cp,dm_tree  where cp_my.cpdm=cp.dm and cp.fl=dm_tree.id and dm_tree.zl=0 " & tjstr & " group by dm_tree.mc) as a where sl<>0 "
                Case Else

                    sqlstr = "select hm,sl,convert(decimal(18,2),jg/sl) as dj,jg from (select dm_tree.mc as hm ,sum(kcsl) as sl,sum(kcjg) as jg from cp_my,cp,dm_tree  where cp_my.cpdm=cp.dm and cp.fl=dm_tree.id and dm_tree.zl=0 " & tjstr & " group by dm_tree.mc) as a where sl<>0 "
            End Select
        End If

        If RadioButton6.Checked Then

            Select Case _net
                Case 3

                    sqlstr = "select hm,sl,round(jg/sl,2) as dj,jg from (select str(ck) + ' ' + wd.mc as hm ,sum(kcsl) as sl,sum(kcjg) as jg  from cp_my,wd  where ck=wd.dm and wd.zl=1 " & tjstr & " group by  ck,mc) as a where sl<>0  "
                Case Else

                    sqlstr = "select hm,sl,convert(decimal(18,2),jg/sl) as dj,jg from (select str(ck) + ' ' + wd.mc as hm ,sum(kcsl) as sl,sum(kcjg) as jg  from cp_my,wd  where ck=wd.dm and wd.zl=1 " & tjstr & " group by  ck,mc) as a where sl<>0  "
            End Select
        End If
        Panel1.Visible = False
        tj_show(sqlstr)

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Panelcpdh.Visible = Not Panelcpdh.Visible
    End Sub

    Private Sub TreeViewcpdh_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewcpdh.AfterSelect
        Dim str, sqlstr As String
        sqlstr = ""
        If e.Node.GetNodeCount(True) = 0 Then
            ' A leaf lists the products of its own category. A branch lists those of every id
            ' gathered from its children. Only products with sx1=0 are listed.
            str = e.Node.Tag
            sqlstr = "select  dm + ' '+ mc as mc ,dm  from cp where fl=" & str & " and sx1=0 order by dm "
        Else
            str = lstool.TreeView_GetValues(e.Node.Nodes, True)
            sqlstr = "select   dm + ' '+ mc as mc,dm  from cp where fl In(" & str & ") and sx1=0 order by dm "
        End If
        lstool.ListBox_Bind_Data(ListBoxcpdh, sqlstr, False, "0")

        ListBoxcpdh.Focus()
    End Sub

    Private Sub Buttoncpfh1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttoncpfh1.Click
        Panelcpdh.Visible = False
        ' The chosen product's value goes into the code box. Focus moves there, so leaving the box
        ' later runs TextBox8_LostFocus, which clears any category filter.
        TextBox8.Text = ListBoxcpdh.SelectedValue
        TextBox8.Focus()
    End Sub

    Private Sub ListBoxcpdh_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxcpdh.DoubleClick
        Panelcpdh.Visible = False
        TextBox8.Text = ListBoxcpdh.SelectedValue
        TextBox8.Focus()
    End Sub

    Private Sub Buttoncpdh2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttoncpdh2.Click
        Panelcpdh.Visible = False
    End Sub

    Private Sub Panel1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseClick
        Panelcpdh.Visible = False
        TreeView2.Visible = False
    End Sub


    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Panel1.Visible = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Resets every filter. Index 0 selects the first warehouse item.
        ComboBox2.SelectedIndex = 0
        TextBox7.Text = ""
        TextBox10.Text = ""
        TextBox8.Text = ""
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Select Case cxfs
            Case 0

                ' s(0) lists the grid column indexes to print and s(1) lists their headers in the
                ' same order. ext columns sit at indexes 5..10, and only labelled ones are added.
                ' For example, with only ext1 and ext3 labelled, s(0) becomes
                ' "0,1,2,3,4,5,7,11,12,13,14". Each entry added keeps the trailing comma until the
                ' last four are appended.
                Dim s(2) As String
                s(0) = "0,1,2,3,4,"
                s(1) = "仓库名称,商品编码,商品名称,规格型号,厂商,"
                For i As Integer = 0 To 5
                    If _ext(i, 1) <> "" Then
                        s(0) = s(0) & (5 + i) & ","
                        s(1) = s(1) & _ext(i, 1) & ","
                    End If
                Next
                s(0) = s(0) & "11,12,13,14"
                s(1) = s(1) & "单位,库存数量,库存单价,库存金额"

                lstool.DataSet_Pnt(myds, _
                            "0", _
                            _dw(1), _
                            "当前库存（" & Now.Date & ")", _
                            s, _
                            14.25D, _
                            10D, _
                            _PrintPreview, True)
            Case 1

                Dim s(2) As String
                ' The grouped layout prints all four columns hm, sl, dj and jg in select order.
                s(0) = "0,1,2,3"
                s(1) = "项目,库存数量,成本价,结存金额 "
                lstool.DataSet_Pnt(myds, _
                            "0", _
                            _dw(1), _
                            "当前库存统计（" & Now.Date & ")", _
                            s, _
                            14.25D, _
                            10D, _
                            _PrintPreview, True)

        End Select
        ' After printing, lstool is asked to end processes named EXCEL.
        lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The export file name follows the current layout in cxfs.
        Select Case cxfs
            Case 0
                Call lstool.out2xls(myds, "0", "导出_库存查询结果.xls", _tmpps, True, True)
            Case 1
                Call lstool.out2xls(myds, "0", "导出_库存查询结果统计.xls", _tmpps, True, True)
        End Select
        lstool.PC_KillProcess("EXCEL")
    End Sub
End Class

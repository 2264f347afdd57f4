''' <summary>
''' Shows balances for the parties in the dw table whose zl equals the value passed to thiszl, and
''' the ledger lines of one party for the chosen year. showall fills the summary grid from myds.
''' Double-clicking a party puts its code in TextBox1 and its name in GroupBox2. showone then fills
''' the detail grid from myds2. Each grid can be printed or exported. thiszl must run before the
''' form loads, because Load calls showall, which reads zl. The counter c keeps CheckBox2 from
''' filtering myds before Load has filled it.
''' </summary>
Public Class seek_wlz
    ''' <summary>
    ''' Defaults to 0 if thiszl is never called. 0 also picks the 收 wording for headers and titles,
    ''' and any other value picks 付.
    ''' </summary>
    Dim zl As Integer
    Dim myds As New DataSet
    Dim myds2 As New DataSet
    ''' <summary>
    ''' Until Load runs, myds holds no table, so the CheckBox2 handler acts only once c has become
    ''' exactly 1.
    ''' </summary>
    Dim c As Integer = 0

    Public Sub thiszl(ByVal myfs As Integer)
        zl = myfs
    End Sub
    Public Sub showall()
        Dim mysql As String
        Dim myrows As DataRow
        myds.Clear()
        ' zl is an Integer, so it is concatenated without quotes.
        mysql = "select dm,dwmc,yg from dw where zl=" & zl & " order by dm"
        myds = lstool.DataSet_Create(mysql, "0")
        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("dm").Width = 70
        DataGridView1.Columns("dm").HeaderText = "编码"
        DataGridView1.Columns("dwmc").Width = 140
        DataGridView1.Columns("dwmc").HeaderText = "单位名称"
        DataGridView1.Columns("yg").Width = 80
        DataGridView1.Columns("yg").HeaderText = "金额"
        DataGridView1.Columns("yg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The total row is added only when there are data rows. Compute runs before the row is
        ' added, so the total never includes itself: balances 100 and -30 give a total of 70.
        If myds.Tables(0).Rows.Count > 0 Then
            myrows = myds.Tables(0).NewRow
            myrows("dwmc") = "===  合 计  ==="
            myrows("yg") = myds.Tables(0).Compute("sum(yg)", True)
            myds.Tables(0).Rows.Add(myrows)
            Button4.Enabled = True
            Button5.Enabled = True
        End If
        ' The filter also applies to the total row, so a total of exactly 0 is hidden while
        ' "yg<>0" is active.
        If CheckBox2.Checked Then
            myds.Tables(0).DefaultView.RowFilter = "yg<>0" '加此语可以同时进行查询和排除
        Else
            ' A filter of "true" matches every row, which clears the exclusion.
            myds.Tables(0).DefaultView.RowFilter = "true"
        End If
    End Sub
    Public Sub showone()
        Dim mysql, wdID, dw, nf As String
        Dim mywhere As String
        Dim myrows As DataRow
        ' Appending "" turns a Nothing SelectedValue into an empty string, which means no store
        ' condition below.
        wdID = ComboBox1.SelectedValue & ""
        nf = ComboBox4.Text
        dw = TextBox1.Text
        If dw = "" Then
            MsgBox("请首先双击左边选择你要查询的单位!")
            Exit Sub
        End If
        ' Single quotes in the code are doubled so the value stays inside its SQL string literal.
        mywhere = " dw='" & Replace(dw, "'", "''") & "' "
        If wdID = "" Then
        Else
            mywhere = mywhere & " and  wd=" & wdID
        End If
        mysql = ""
        ' Both branches produce the first ten characters of the date as rqx. Only the date-to-text
        ' syntax differs, depending on _net.
        Select Case easyjxcfun._net
            Case 3
                ' The table name is wlz followed by the year text in ComboBox4, so each year reads
                ' its own table. Only stores whose wd.zl is 0 are joined.
                mysql = "select  left(cstr(rq),10) as rqx, mc,bh,zffs,jf,df,wlz" & nf & ".yg,lr,bz  from wlz" & nf & ",wd " & _
                   "where  (wlz" & nf & ".wd=wd.dm and wd.zl=0) and " & mywhere & " order by rq"
            Case Else
                mysql = "select  convert(varchar(10),rq,120) as rqx, mc,bh,zffs,jf,df,wlz" & nf & ".yg,lr,bz  from wlz" & nf & ",wd " & _
                   "where  (wlz" & nf & ".wd=wd.dm and wd.zl=0) and " & mywhere & " order by rq"
        End Select
        myds2.Clear()
        myds2 = lstool.DataSet_Create(mysql, "0")
        DataGridView2.DataSource = myds2.Tables(0)
        DataGridView2.Columns("rqx").Width = 80
        DataGridView2.Columns("rqx").HeaderText = "日期"
        DataGridView2.Columns("mc").Width = 80
        DataGridView2.Columns("mc").HeaderText = "门店"
        DataGridView2.Columns("bh").Width = 100
        DataGridView2.Columns("bh").HeaderText = "票据编号"
        DataGridView2.Columns("zffs").Width = 80
        DataGridView2.Columns("zffs").HeaderText = "方式"
        DataGridView2.Columns("jf").Width = 80
        DataGridView2.Columns("jf").HeaderText = "应" & IIf(zl = 0, "收", "付") & "金额"
        DataGridView2.Columns("jf").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView2.Columns("df").Width = 80
        DataGridView2.Columns("df").HeaderText = "实" & IIf(zl = 0, "收", "付") & "金额"
        DataGridView2.Columns("df").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView2.Columns("yg").Width = 80
        DataGridView2.Columns("yg").HeaderText = "差额"
        DataGridView2.Columns("yg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView2.Columns("lr").Width = 70
        DataGridView2.Columns("lr").HeaderText = "经办人"
        DataGridView2.Columns("bz").Width = 180
        DataGridView2.Columns("bz").HeaderText = "备注"
        ' The total row carries its label in bh and sums jf, df and yg over the fetched rows
        ' before it is added.
        If myds2.Tables(0).Rows.Count > 0 Then
            myrows = myds2.Tables(0).NewRow
            myrows("bh") = "===合 计==="
            myrows("jf") = myds2.Tables(0).Compute("sum(jf)", True)
            myrows("df") = myds2.Tables(0).Compute("sum(df)", True)
            myrows("yg") = myds2.Tables(0).Compute("sum(yg)", True)
            myds2.Tables(0).Rows.Add(myrows)
            Button2.Enabled = True
            Button3.Enabled = True
        End If
    End Sub

    Private Sub seek_wlz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = easyjxcfun._icon
        Dim i As Integer
        ' Lists every year from _yyyy0 to _yyyy inclusive, then selects _yyyy.
        For i = _yyyy0 To _yyyy
            ComboBox4.Items.Add(i)
        Next
        ComboBox4.Text = _yyyy
        ' Without _syswd, the store list holds only the user's own store, with no option to choose
        ' all stores.
        If _syswd = True Then
            lstool.ComboBox_Bind_Data(ComboBox1, "select mc,dm from wd where zl=0 order by dm", True, "0")
        Else
            lstool.ComboBox_Bind_Data(ComboBox1, "select mc,dm from wd where zl=0 and dm=" & _userwd, False, "0")
        End If
        ' This assumes the binding produced at least one entry; an empty list would make index 0
        ' invalid.
        ComboBox1.SelectedIndex = 0
        ' c becomes 1 before showall, so later checkbox changes are applied to the loaded table.
        c = c + 1
        showall()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If c <> 1 Then Exit Sub
        If CheckBox2.Checked Then
            myds.Tables(0).DefaultView.RowFilter = "yg<>0"

        Else

            myds.Tables(0).DefaultView.RowFilter = "true"
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim index As Integer
        Dim mbh As String
        index = DataGridView1.CurrentRow.Index
        ' The total row has no dm, so double-clicking it does nothing.
        mbh = DataGridView1.Item("dm", index).Value & ""
        If mbh = "" Then Exit Sub
        TextBox1.Text = mbh
        GroupBox2.Text = DataGridView1.Item("dwmc", index).Value & ""
        Button1_Click(sender, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        showone()
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Dim index As Integer
        Dim mbh As String
        index = DataGridView2.CurrentRow.Index
        ' Trim plus the appended "" turn a null or blank bh into "", which exits early.
        mbh = Trim(DataGridView2.Item("bh", index).Value & "")
        If mbh = "" Then Exit Sub
        ' Only numbers whose first character is one of A, B, K, L or M open show_dj. The total row
        ' starts with "=", so it is skipped.
        If InStr("ABKLM", Mid(mbh, 1, 1)) > 0 Then
            Dim f As New show_dj
            f.mydj(mbh)
            f.Show()
        End If
    End Sub

    ''' <summary>
    ''' The table is queried again with address, phone and contact columns. Here the yg&lt;&gt;0
    ''' exclusion is applied in SQL, so a zero total row can still appear. The local myds hides the
    ''' form's field.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim mysql As String
        Dim myds As New DataSet
        Dim nrows As DataRow
        Dim myzb As String()
        mysql = "select dm,dwmc,dz,dh,lxr,yg from dw where zl=" & zl & IIf(CheckBox2.Checked, " and yg<>0 ", "") & " order by dm"
        myds = lstool.DataSet_Create(mysql, "0")
        If myds.Tables(0).Rows.Count > 0 Then
            nrows = myds.Tables(0).NewRow
            nrows("dwmc") = "===  合 计  ==="
            nrows("yg") = myds.Tables(0).Compute("sum(yg)", True)
            myds.Tables(0).Rows.Add(nrows)
        End If
        ' Three parallel comma lists, each with six entries, one per column of the query: column
        ' positions, headers and numeric settings passed to DataSet_Pnt.
        ReDim myzb(2)
        myzb(0) = "0,1,2,3,4,5"
        myzb(1) = "编码,单位名称,地址,电话,联系人,欠款金额"
        myzb(2) = "6,15,20,20,6,8"
        lstool.DataSet_Pnt(myds, "0", _dw(1), IIf(zl = 0, "应收帐款余额表", "应付帐款余额表"), myzb, 14.25, 10, _PrintPreview, True)
        ' After printing, processes named EXCEL are ended.
        lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim mysql As String
        Dim myds As New DataSet
        Dim nrows As DataRow
        ' Builds the same query and total row as Button4, so the export matches the printout.
        mysql = "select dm,dwmc,dz,dh,lxr,yg from dw where zl=" & zl & IIf(CheckBox2.Checked, " and yg<>0 ", "") & " order by dm"
        myds = lstool.DataSet_Create(mysql, "0")
        If myds.Tables(0).Rows.Count > 0 Then
            nrows = myds.Tables(0).NewRow
            nrows("dwmc") = "===  合 计  ==="
            nrows("yg") = myds.Tables(0).Compute("sum(yg)", True)
            myds.Tables(0).Rows.Add(nrows)
        End If
        ' The file name depends on zl, so receivable and payable exports get different names.
        lstool.out2xls(myds, "0", "导出_" & IIf(zl = 0, "应收帐款余额表", "应付帐款余额表") & ".xls", _tmpps, True, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim mystr(2) As String
        ' Nine entries per list, matching the nine columns of myds2 in query order, including the
        ' total row added by showone.
        mystr(0) = "0,1,2,3,4,5,6,7,8"
        mystr(1) = "日期,门店,票据编号,方式,应" & IIf(zl = 0, "收", "付") & "金额,实" & IIf(zl = 0, "收", "付") & "金额,差额,经办,备注"
        mystr(2) = "6,8,10,8,8,8,6,6,20"
        lstool.DataSet_Pnt(Me.myds2, "0", _dw(1), Me.GroupBox2.Text, mystr, 14.25, 10, _PrintPreview, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The party name shown in GroupBox2 goes into the file name. It stays empty until a party
        ' has been double-clicked.
        lstool.out2xls(Me.myds2, "0", "导出_" & IIf(zl = 0, "应收帐款余额表(", "应付帐款余额表(") & Me.GroupBox2.Text & ").xls", _tmpps, True, True)
        lstool.PC_KillProcess("EXCEL")
    End Sub

End Class

' A Windows Forms form, in part, that saves a stock document and settles its payment, choosing the
' path by the document kind held in zl. Button4 checks the header fields, then does one of three
' things: it opens the settlement panel (Panel3, kinds A, B, K, L), opens the cash panel (Panel1,
' kind M), or saves straight away. Button22 and Button15 confirm those panels. Each calls SaveAll,
' replaces the document's row in the yearly wlz table and clears the form. Button22 also adjusts
' the party's yg balance through wlzadd. Button15 can print a receipt, using streamToPrint to pass
' the text to the PrintPage handler.
Partial Public Class sp_in
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reader over the receipt text, created in Button15_Click and read by
    ''' PrintDocument1_PrintPage. It is kept at form level so that each page event continues from
    ''' where the previous page stopped.
    ''' </summary>
    Dim streamToPrint As System.IO.StringReader

    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents TextBoxpnt As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Save button. It needs a party code in TextBox2, plus a salesperson and a handler. For kinds
    ''' G and M both of these are forced to the current user (_users(1)), so those two combo boxes
    ''' are never checked for them.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ywy, khbh, jsr As String
        khbh = TextBox2.Text
        ywy = ComboBox2.Text
        jsr = ComboBox3.Text
        If khbh = "" Then
            MsgBox("请输入" & Label3.Text & "编码！")
            Exit Sub
        End If
        If zl = "G" Or zl = "M" Then
            ywy = _users(1)
            jsr = _users(1)
        End If
        If ywy = "" Then
            MsgBox("请定义" & Label6.Text)
            Exit Sub
        End If
        If jsr = "" Then
            MsgBox("请定义" & Label7.Text)
            Exit Sub
        End If
        ' The guard comes after validation, so a disabled button still shows the validation
        ' messages but saves nothing.
        If Not Button4.Enabled Then Exit Sub
        Select Case zl
            Case "A", "B", "K", "L"
                Dim i As Integer
                Dim allrkj As String
                sphj()
                i = LsDataGridView2.Rows.Count()
                ' Reads the jg cell of the last grid row after sphj() has refreshed the rows, and
                ' uses it rounded to 2 places as the document amount. For example, 1234.567
                ' becomes 1234.57.
                allrkj = Math.Round(LsDataGridView2.Item("jg", i - 1).Value, 2)
                ' For kinds B and L the amount is shown with its sign flipped. Button22 flips it
                ' back before anything is stored.
                If zl = "B" Or zl = "L" Then
                    allrkj = -allrkj
                End If
                ' Esc now hides the settlement panel through Button21 instead of closing the form.
                CancelButton = Button21
                Panel3.Visible = True
                TextBox20.Text = allrkj
                TextBox19.Text = allrkj
                TextBox21.Text = 0
                Dim bh As String
                bh = TextBox1.Text
                ' When an existing document number is loaded, the discount (zk) and paid amount
                ' (df) already stored for it in the ledger replace the defaults. They are
                ' sign-flipped for B and L in the same way as the amount.
                If bh <> "" Then
                    Dim mymd() As String
                    mymd = lstool.SQL_Select_One_Record("select zk,df from wlz" & _yyyy & " where bh='" & Replace(bh, "'", "''") & "'", "0")
                    TextBox21.Text = mymd(0)
                    TextBox19.Text = mymd(1)
                    If zl = "B" Or zl = "L" Then
                        TextBox21.Text = -mymd(0)
                        TextBox19.Text = -mymd(1)
                    End If
                End If
                ' Net amount due is total minus discount. For example, 1000 - 50 = 950.
                TextBox22.Text = TextBox20.Text - TextBox21.Text
                TextBox21.Focus()
            Case "M"
                Dim j As Integer
                Dim allrkj As String
                sphj()
                j = LsDataGridView2.Rows.Count()
                allrkj = Math.Round(LsDataGridView2.Item("jg", j - 1).Value, 2)
                ' For cash sales, Esc maps to Button1, which only hides Panel1. The received
                ' amount starts equal to the total, so the change is zero until it is edited.
                CancelButton = Button1
                Panel1.Visible = True
                TextBox4.Text = allrkj
                TextBox5.Text = allrkj
                TextBox5.Focus()
            Case Else
                If zl = "F" Then '商品拆分 重组
                    Dim jezh As Decimal
                    ' Split or regroup documents must balance. The jg column of myds must sum to 0
                    ' before saving is allowed.
                    jezh = myds.Tables(0).Compute("sum(jg)", True)
                    If jezh <> 0 Then MsgBox("商品分拆或重组后总金额应该为 0 ") : Exit Sub
                End If
                Dim xinzhangdanbh As String
                Dim rkndj As String
                ' Kinds with no payment step are saved at once. The new number is only reported
                ' when TextBox1 was blank, meaning a new document rather than an edit.
                xinzhangdanbh = SaveAll()
                rkndj = "单据保存成功！"
                If Trim(TextBox1.Text) = "" Then rkndj = rkndj + "新单据的编号为：" + xinzhangdanbh
                MsgBox(rkndj)
                mkempty()
                ' Button5 keeps the saved document number in its Tag, so it can act on that
                ' document after the form is cleared.
                Button5.Tag = xinzhangdanbh
                Button5.Enabled = True
        End Select
    End Sub

    Private Sub LsDataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LsDataGridView2.CellContentClick

    End Sub

    ''' <summary>
    ''' Tab on a grid row moves to its dm cell. If dm is not blank, the row's quantity, price,
    ''' amount and note are copied into the edit boxes, and the row index is kept in myid.
    ''' </summary>
    Private Sub LsDataGridView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles LsDataGridView2.KeyPress
        Dim sdm As String
        Dim id As Integer
        If Asc(e.KeyChar) = 9 Then 'tab
            id = LsDataGridView2.CurrentRow.Index

            LsDataGridView2.CurrentCell = LsDataGridView2.Item("dm", id)
            sdm = Trim(LsDataGridView2.Item("dm", id).Value & "")
            If sdm <> "" Then
                myid = id
                TextBox8.Text = LsDataGridView2.Item("sl", id).Value & ""
                TextBox9.Text = LsDataGridView2.Item("dj", id).Value & ""
                TextBox10.Text = LsDataGridView2.Item("jg", id).Value & ""
                TextBox11.Text = LsDataGridView2.Item("bz", id).Value & ""
                TextBox7.Text = sdm
                TextBox7.Focus()
                Button14.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deleting a row marks the document unsaved and refreshes the totals.
    ''' </summary>
    Private Sub LsDataGridView2_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles LsDataGridView2.UserDeletedRow
        issave = False
        sphj()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        LsDataGridView2.Focus()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        newdj()
    End Sub

    ''' <summary>
    ''' One printed page of the text in streamToPrint. Lines per page is the margin height divided
    ''' by the font's line height. For example, 1000 / 20 = 50 lines.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim linesPerPage As Single = 0
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim line As String = Nothing
        ' Calculate the number of lines per page.
        linesPerPage = CSng(e.MarginBounds.Height) / TextBoxpnt.Font.GetHeight(e.Graphics)

        ' Print each line of the file.
        line = streamToPrint.ReadLine()
        ' Each line is drawn one font-height below the previous one, starting at the top margin.
        While count < linesPerPage And line IsNot Nothing
            yPos = topMargin + (count * TextBoxpnt.Font.GetHeight(e.Graphics))
            e.Graphics.DrawString(line, TextBoxpnt.Font, Brushes.Black, _
               leftMargin, yPos, New StringFormat())
            count += 1
            ' No new line is read once the page is full. The line left in line at that point
            ' decides whether another page is requested.
            If count < linesPerPage Then
                line = streamToPrint.ReadLine()
            End If
        End While

        ' If more lines exist, print another page.
        If line <> Nothing Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub
    ''' <summary>
    ''' Confirms a cash sale. The document is saved first, so its number exists before the ledger
    ''' row is written.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim xinzhangdanbh As String
        xinzhangdanbh = SaveAll()
        Dim dw As String
        Dim wd As Integer
        Dim shdhje As Decimal
        wd = ComboBox0.SelectedValue
        dw = TextBox2.Text
        ' TextBox4 holds the rounded total, which is set from Button4 for kind M.
        shdhje = TextBox4.Text
        ' When editing, the old ledger row with the same number is deleted before the new one is
        ' inserted, so there is one row per number.
        If TextBox1.Text <> "" Then
            lstool.SQL_Update("delete from wlz" & _yyyy & " where bh='" & Replace(TextBox1.Text, "'", "''") & "'", "0")
        End If
        Dim sql As String
        ' Cash rows record the total as hk, jf and df, with zero discount and zero yg. A full cash
        ' payment leaves nothing owing, and the party balance is not touched.
        sql = "insert into wlz" & _yyyy & "(m,wd,bh,zffs,dw,fx,hk,zk,jf,df,yg,bz,lr) values(" & _mm & "," & wd & ",'" & _
        Replace(xinzhangdanbh, "'", "''") & "','现金','" & Replace(dw, "'", "''") & "',0," & shdhje & ",0," & shdhje & "," & shdhje & ",0,' ','" & Replace(_users(1), "'", "''") & "')"
        lstool.SQL_Update(sql, "0")
        ' The receipt is printed only when _dq1 is set.
        If _dq1 Then
            Dim yjdy(,) As String
            Dim printstr As String
            Dim jdd As Integer
            ' Each receipt line uses columns 2, 6, 7 and 8 of the array built from myds. They are
            ' padded by CHR_BH2X to widths of 10, 8, 8 and 8 under the header labels.
            yjdy = lstool.DataSet2ArrayList(myds)
            printstr = _dw(1) & "(" & ComboBox0.Text & ")" & vbNewLine & Now & vbNewLine
            printstr += "编号：" & xinzhangdanbh & "  日期：" & Now & vbNewLine
            printstr += vbNewLine & lstool.CHR_BH2X("品名", 10, "　", "L") & " 数量    单价    金额"
            printstr += vbNewLine & "============================================"

            For jdd = 0 To yjdy.GetUpperBound(0)
                printstr += vbNewLine & lstool.CHR_BH2X(yjdy(jdd, 2), 10, "　", "L")
                printstr += lstool.CHR_BH2X(yjdy(jdd, 6), 8, " ", "L")
                printstr += lstool.CHR_BH2X(yjdy(jdd, 7), 8, " ", "L")
                printstr += lstool.CHR_BH2X(yjdy(jdd, 8), 8, " ", "L")
            Next

            printstr += vbNewLine & "============================================"


            ' The received amount and the change come from TextBox5 and TextBox15, which
            ' TextBox5_Validating has already set.
            printstr += vbNewLine & "收现：" & TextBox5.Text & "元，      找零：" & TextBox15.Text & "元"
            printstr += vbNewLine & _wdlxfs
            TextBoxpnt.Text = printstr
            ' The reader must be built before Print(), because Print() raises PrintPage events
            ' that read from it.
            streamToPrint = New System.IO.StringReader(TextBoxpnt.Text)
            PrintDocument1.Print()
        End If
        Panel1.Visible = False
        mkempty()
        Button5.Tag = xinzhangdanbh
        Button5.Enabled = True
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    ''' <summary>
    ''' Checks the cash received. It must be numeric and not less than the total, otherwise focus
    ''' goes back to the box.
    ''' </summary>
    Private Sub TextBox5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextBox5.Validating
        Dim SD As String = TextBox5.Text
        Dim sdVal As Decimal
        If Not IsNumeric(SD) Then
            MsgBox("请正确输入收现金额")
            TextBox5.Focus()
            Exit Sub
        End If
        Dim shdhje As Decimal = TextBox4.Text
        sdVal = SD
        If sdVal < shdhje Then
            MsgBox("收现金额不足！")
            TextBox5.Focus()
            Exit Sub
        End If
        TextBox5.Text = Math.Round(sdVal, 2)
        ' Change is received minus total, rounded to 2 places. For example, 50 - 37.5 = 12.5.
        TextBox15.Text = Math.Round(CDec(sdVal - TextBox4.Text), 2)
        Button15.Focus()

    End Sub

    ''' <summary>
    ''' Hides the cash panel without saving.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Confirms settlement for kinds A, B, K and L. Discount and paid amounts must be numeric.
    ''' TextBox22 is not checked here; it is filled in Button4 and TextBox21_LostFocus.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim dw, hk, bz, xinzhangdanbh As String
        Dim zk, zhdf, zddh As Decimal
        Dim wd As Integer
        wd = ComboBox0.SelectedValue
        dw = TextBox2.Text
        hk = TextBox20.Text
        If Not IsNumeric(TextBox21.Text) Then
            MsgBox("请正确输入折扣金额！")
            TextBox21.Focus()
            Exit Sub
        End If
        If Not IsNumeric(TextBox19.Text) Then
            MsgBox("请正确输入金额数字！")
            TextBox19.Focus()
            Exit Sub
        End If
        zk = TextBox21.Text
        zddh = TextBox22.Text
        zhdf = TextBox19.Text
        Dim zffs As String
        zffs = ComboBox4.Text
        ' The note always ends with a space, so an empty note is stored as a single space.
        bz = Trim(TextBox18.Text & " ") & " "

        ' Restores the stored sign for B and L, which Button4 flipped for display. For example, a
        ' shown total of 1000 is stored as -1000.
        If zl = "B" Or zl = "L" Then
            hk = -hk
            zk = -zk
            zddh = -zddh
            zhdf = -zhdf
        End If
        xinzhangdanbh = SaveAll()

        ' When editing, the old row's yg is first reversed out of the party balance using the old
        ' row's wd and dw. Then that row is deleted by id, so the balance is not counted twice.
        If TextBox1.Text <> "" Then
            Dim mymd() As String
            mymd = lstool.SQL_Select_One_Record("select id,wd,dw,yg from wlz" & _yyyy & " where bh='" & Replace(TextBox1.Text, "'", "''") & "'", "0")
            If mymd(0) <> "" Then
                If mymd(3) <> 0 Then
                    wlzadd(mymd(1), mymd(2), -mymd(3))

                End If
                lstool.SQL_Update("delete from wlz" & _yyyy & " where id=" & mymd(0), "0")
            End If
        End If
        Dim sql, pdsh As String
        pdsh = "0"
        ' fx is 1 only for kinds A and B, and 0 for K and L.
        If zl = "A" Or zl = "B" Then pdsh = "1"
        ' Stores the net due as jf, the paid amount as df, and their difference as yg. For
        ' example, due 950 and paid 900 gives yg = 50.
        sql = "insert into wlz" & _yyyy & "(m,wd,bh,zffs,dw,fx,hk,zk,jf,df,yg,bz,lr,rq) values(" & _mm & "," & wd & ",'" & _
        Replace(xinzhangdanbh, "'", "''") & "','" & Replace(zffs, "'", "''") & "','" & Replace(dw, "'", "''") & "'," & pdsh & "," & hk & "," & zk & "," & _
        zddh & "," & zhdf & "," & zddh - zhdf & ",'" & Replace(bz, "'", "''") & "','" & Replace(_users(1), "'", "''") & "','" & Now & "')"
        lstool.SQL_Update(sql, "0")
        ' Any unpaid difference is added to the party's running balance. A full payment leaves
        ' that balance as it was.
        If zddh <> zhdf Then
            wlzadd(wd, dw, zddh - zhdf)
        End If
        Panel3.Visible = False
        mkempty()
        Button5.Tag = xinzhangdanbh
        Button5.Enabled = True
    End Sub
    ''' <summary>
    ''' Adds yg to the yg column of the dw row whose dm matches. A negative value reduces the
    ''' balance.
    ''' </summary>
    Sub wlzadd(ByVal wd As Integer, ByVal dm As String, ByVal yg As Decimal)
        Dim sql As String
        sql = "update dw set yg=yg+" & yg & " where  dm='" & Replace(dm, "'", "''") & "'"
        lstool.SQL_Update(sql, "0")
    End Sub
    ''' <summary>
    ''' Hides the settlement panel without saving.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Panel3.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the handler list (ComboBox3) with users that depend on the kind in zl.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim sdm, ldm As String
        sdm = ComboBox0.SelectedValue.ToString()
        ' While a combo box is still being bound, SelectedValue can be the row object itself,
        ' whose string form is the type name. In that case the dm of the first item is used.
        If sdm = "System.Data.DataRowView" Then
            Dim row As DataRowView = ComboBox0.Items.Item(0)
            sdm = row("dm")
        End If
        ldm = ComboBox1.SelectedValue.ToString()
        If ldm = "System.Data.DataRowView" Then
            Dim row As DataRowView = ComboBox1.Items.Item(0)
            ldm = row("dm")
        End If
        Dim sql As String
        sql = ""
        Select Case zl
            Case "X"
                sql = "select name from users where wd=" & sdm & " and (q2<>0 OR q3<>0)"
                lstool.ComboBox_Bind_Data(ComboBox3, sql, True, "0")
            Case "Y"
                sql = "select name from users where wd=" & sdm & " and (q4<>0 OR q6<>0)"
                lstool.ComboBox_Bind_Data(ComboBox3, sql, True, "0")
            Case Else
                ' For kinds other than X and Y, the handler list is filtered by the code selected
                ' in ComboBox1 (ck) instead of by wd.
                sql = "select name from users where ck=" & ldm & " and q7<>0"
                lstool.ComboBox_Bind_Data(ComboBox3, sql, True, "0")
        End Select
    End Sub
    ''' <summary>
    ''' Fills the salesperson list (ComboBox2) from the code selected in ComboBox0. It uses the same
    ''' row-object fallback as ComboBox1_SelectedIndexChanged.
    ''' </summary>
    Private Sub ComboBox0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox0.SelectedIndexChanged
        Dim ldm As String
        ldm = ComboBox0.SelectedValue.ToString()
        If ldm = "System.Data.DataRowView" Then
            Dim row As DataRowView = ComboBox0.Items.Item(0)
            ldm = row("dm")
        End If
        Dim sql As String
        sql = ""
        ' Kinds not listed in any Case leave ComboBox2 as it was.
        Select Case zl
            Case "A", "B", "G", "X"
                sql = "select name from users where wd=" & ldm & " and (q2<>0 OR q3<>0)"
                lstool.ComboBox_Bind_Data(ComboBox2, sql, True, "0")
            Case "C", "D", "E", "F", "H", "I"
                sql = "select name from users where  q7<>0"
                lstool.ComboBox_Bind_Data(ComboBox2, sql, True, "0")
            Case "K", "L", "M", "Y"
                sql = "select name from users where wd=" & ldm & " and (q4<>0  OR q6<>0)"
                lstool.ComboBox_Bind_Data(ComboBox2, sql, True, "0")
        End Select
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Leaving the discount box recalculates the net due. It also resets the paid amount to that
    ''' net, so any paid amount typed before the discount is overwritten.
    ''' </summary>
    Private Sub TextBox21_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.LostFocus
        If Not IsNumeric(TextBox21.Text) Then
            MsgBox("折扣应该为数字！")
            TextBox21.Focus()
            Exit Sub
        End If
        ' For example, a total of 1000 and a discount of 50 sets both the due and the paid amount
        ' to 950.
        TextBox22.Text = TextBox20.Text - TextBox21.Text
        TextBox19.Text = TextBox22.Text

    End Sub
End Class

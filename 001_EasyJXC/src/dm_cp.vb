' Manages the rows of the cp table with a filterable grid, an edit panel (Panel1) for adding,
' changing and deleting rows, a print-column panel (Panel3) and an export. Control runs as
' follows: a grid double-click or a code lookup sets myid and calls showdb, which fills the
' editor. Button5 writes the row, and then mkempty and showgd reset the editor and refresh the
' grid. Three fields carry state between handlers: myid (0 means a new record), catid (the
' category filter used by showgd) and myds (the grid's data, which print and export reuse). Six
' configurable ext slots, driven by _ext, decide which extra fields, grid columns and print
' options appear.
Imports LS_CS.LSFun
Public Class dm_cp
    ''' <summary>
    ''' Appending "" turns Nothing into an empty string, and doubling single quotes lets the value
    ''' sit inside a quoted SQL literal, e.g. O'Neil becomes O''Neil. Only the quoted text fields go
    ''' through this; numeric values are concatenated as they are.
    ''' </summary>
    Private Function SqlStr(ByVal s As String) As String
        Return Replace(s & "", "'", "''")
    End Function

    ''' <summary>
    ''' Resetting myid to 0 is what makes the next showdb open a blank editor and the next Button5
    ''' save insert instead of update. Every combo box must already hold at least one item, because
    ''' setting SelectedIndex to 0 on an empty list throws.
    ''' </summary>
    Public Sub mkempty()

        myid = 0
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox10.Text = ""
        TextBox12.Text = ""
        NumericUpDown1.Value = 0
        ComboBox1.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0
        ComboBox6.SelectedIndex = 0
        ComboBox7.SelectedIndex = 0
        ComboBox8.SelectedIndex = 0
        ComboBox9.SelectedIndex = 0
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox17.Text = ""
        TextBox18.Text = ""

        TextBox5.Text = ""
        CheckBox1.Checked = False

    End Sub
    ''' <summary>
    ''' 0 means no stored row is loaded; any other value is the cp.id being edited. It is set by a
    ''' grid double-click and by TextBox1_LostFocus, and cleared by mkempty.
    ''' </summary>
    Private myid As Integer = 0
    ''' <summary>
    ''' Always shows Panel1 with an editable code field and the delete button hidden. Only when myid
    ''' is nonzero does it load that row and lock the code.
    ''' </summary>
    Public Sub showdb()
        Panel1.Visible = True
        Me.CancelButton = Button4
        TextBox1.ReadOnly = False
        Button6.Visible = False
        If myid <> 0 Then
            Dim sr As String()
            ' Fields are read by position in this select list: 1 dm, 2 mc, 3 xh, 4 fl, 5 jldw, 6
            ' xsdj, 8 sx1, 12 cs, 13 zk, 14 to 19 ext1 to ext6. Reordering the columns means
            ' renumbering every sr index below. The code treats an empty first element as no
            ' matching row.
            sr = easyjxcfun.lstool.SQL_Select_One_Record("select id,dm,mc,xh,fl,jldw,xsdj,sx3,sx1,sx2,lr,rq,cs,zk,ext1,ext2,ext3,ext4,ext5,ext6 from  cp where id=" & myid, "0")
            If sr(0) <> "" Then
                TextBox1.Text = sr(1)
                ' The code is frozen once a stored row is loaded; the update statement in Button5
                ' never writes dm either.
                TextBox1.ReadOnly = True
                TextBox2.Text = sr(2)
                TextBox3.Text = sr(3)
                TextBox4.Text = sr(4)
                ' TextBox4 keeps the fl id that is saved, and TextBox10 only shows its dm_tree
                ' name. The TreeView2 picker fills the same pair.
                TextBox10.Text = easyjxcfun.lstool.SQL_Select_One_Values("select mc from dm_tree where id=" & sr(4), "0", True)
                ' ComboBox1 is bound with mc as both value and text, so the stored jldw text
                ' selects the matching item directly.
                ComboBox1.SelectedValue = sr(5)
                TextBox5.Text = sr(6)
                ' Relies on VB's implicit string-to-Boolean conversion, which accepts
                ' "True"/"False" or numeric text such as "0" or "1".
                CheckBox1.Checked = sr(8)
                TextBox12.Text = sr(12)
                NumericUpDown1.Value = sr(13)
                ' Each ext value goes into both the combo box and the text box, because which one
                ' is visible depends on _ext(i, 2). Button5 reads back from the same choice.
                ComboBox4.Text = sr(14)
                TextBox13.Text = sr(14)
                ComboBox5.Text = sr(15)
                TextBox14.Text = sr(15)
                ComboBox6.Text = sr(16)
                TextBox15.Text = sr(16)
                ComboBox7.Text = sr(17)
                TextBox16.Text = sr(17)
                ComboBox8.Text = sr(18)
                TextBox17.Text = sr(18)

                ComboBox9.Text = sr(19)
                TextBox18.Text = sr(19)

                ' Delete is offered only when no cp_my row has this code in cpdm.
                Dim okdm As String = easyjxcfun.lstool.SQL_Select_One_Values("select id from cp_my where cpdm='" & SqlStr(TextBox1.Text) & "'", "0", True)
                If okdm = "" Then
                    Button6.Visible = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty string or "0" means no category filter. Any other value is an id list dropped
    ''' straight into an IN (...) clause, set by TreeView1 clicks and cleared by Button3 and Load.
    ''' </summary>
    Private catid As String = ""
    ''' <summary>
    ''' Bound to DataGridView1 by showgd and reused as-is by print and export, so both output
    ''' exactly the currently filtered list.
    ''' </summary>
    Private myds As New DataSet
    ''' <summary>
    ''' Rebuilds the grid from cp joined to dm_tree on fl, optionally filtered by catid and the sx1
    ''' flag, then styles the columns and enables print and export only when rows exist.
    ''' </summary>
    Public Sub showgd()
        Dim wh As String = ""
        Dim sx1 As String = ""
        ' When CheckBox3 is checked, rows with sx1 set are left out. The literal depends on _net,
        ' the same switch that picks now() or getdate() in Button5.
        If CheckBox3.Checked Then
            If easyjxcfun._net = 3 Then
                sx1 = " and sx1=false"
            Else
                sx1 = " and sx1=0"
            End If

        End If

        ' The column order here fixes the positions Button8 prints by: zl 1, dm 2, mc 3, xh 4,
        ' jldw 5, cs 6, ext1 to ext6 7 to 12, xsdj 13, zk 14, sx1 15. cp.mc is kept as mc, and
        ' dm_tree.mc is aliased zl so the two names do not clash.
        Dim nr As String = "cp.id,dm_tree.mc as zl,dm,cp.mc,xh,jldw,cs,ext1,ext2,ext3,ext4,ext5,ext6,xsdj,zk,sx1"
        ' The empty and "0" cases build the same unfiltered query.
        If catid = "" Then
            wh = "select " & nr & " from cp,dm_tree WHERE fl=dm_tree.id" & sx1
        ElseIf catid = "0" Then
            wh = "select  " & nr & "  from cp,dm_tree WHERE fl=dm_tree.id" & sx1
        Else
            wh = "select  " & nr & "  from cp,dm_tree where fl=dm_tree.id and fl in(" & catid & ")" & sx1
        End If
        myds.Clear()
        myds = easyjxcfun.lstool.DataSet_Create(wh, "0")
        DataGridView1.DataSource = myds.Tables(0)
        ' These names must match the aliases in nr, or the Columns lookup fails.
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("zl").Width = 60
        DataGridView1.Columns("zl").HeaderText = "分类"
        DataGridView1.Columns("dm").Width = 80
        DataGridView1.Columns("dm").HeaderText = "编码"

        DataGridView1.Columns("mc").Width = 180
        DataGridView1.Columns("mc").HeaderText = "名称"
        DataGridView1.Columns("xh").Width = 100
        DataGridView1.Columns("xh").HeaderText = "规格型号"
        DataGridView1.Columns("cs").Width = 80
        DataGridView1.Columns("cs").HeaderText = "厂商"
        DataGridView1.Columns("jldw").Width = 40
        DataGridView1.Columns("jldw").HeaderText = "单位"
        DataGridView1.Columns("xsdj").Width = 60
        DataGridView1.Columns("xsdj").HeaderText = "售价"
        DataGridView1.Columns("xsdj").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("zk").Width = 40
        DataGridView1.Columns("zk").HeaderText = "降幅"
        DataGridView1.Columns("zk").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("sx1").Width = 40
        DataGridView1.Columns("sx1").HeaderText = "禁用"
        Dim i As Integer
        ' Slot i maps to column ext(i+1). For example, i = 2 styles ext3, or hides it when _ext(2,
        ' 1) is empty.
        For i = 0 To 5
            If _ext(i, 1) = "" Then
                DataGridView1.Columns("ext" & (i + 1).ToString).Visible = False
            Else
                DataGridView1.Columns("ext" & (i + 1).ToString).Width = 60
                DataGridView1.Columns("ext" & (i + 1).ToString).HeaderText = _ext(i, 1)
            End If
        Next
        ' Print and export stay disabled when the query returns no rows.
        Button7.Enabled = False
        Button9.Enabled = False
        If myds.Tables(0).Rows.Count > 0 Then
            Button7.Enabled = True
            Button9.Enabled = True
        End If
    End Sub
    Private Sub cpbm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = easyjxcfun._icon

        ' In this state the table may hold at most 15 rows before adding is blocked: 16 rows
        ' disable Button1, while 15 leave it enabled.
        If _reged = False Or _reg = "" Then
            Dim cpcount As Integer = easyjxcfun.lstool.SQL_Select_One_Values("select count(*) from cp", "0", True)
            If cpcount > 15 Then
                Button1.Enabled = False
            End If
        End If


        ' Both trees are built from the same file. TreeView2 is a hidden popup that picks the
        ' category for the editor.
        TreeView_CreatFromXMLFile(TreeView1, "cpdm.xml", True)
        TreeView_CreatFromXMLFile(TreeView2, "cpdm.xml", True)
        TreeView2.Visible = False
        Panel1.Visible = False
        ' Each ext combo lists only the dm rows of its own slot (dm = 'ext1' to 'ext6').
        ComboBox_Bind_Data(ComboBox1, "select mc as dm,mc from dm where zl=1", True, "0")
        ComboBox_Bind_Data(ComboBox4, "select mc from dm where zl=99 and dm='ext1' and sx=0", True, "0")
        ComboBox_Bind_Data(ComboBox5, "select mc from dm where zl=99 and dm='ext2' and sx=0", True, "0")
        ComboBox_Bind_Data(ComboBox6, "select mc from dm where zl=99 and dm='ext3' and sx=0", True, "0")
        ComboBox_Bind_Data(ComboBox7, "select mc from dm where zl=99 and dm='ext4' and sx=0", True, "0")
        ComboBox_Bind_Data(ComboBox8, "select mc from dm where zl=99 and dm='ext5' and sx=0", True, "0")
        ComboBox_Bind_Data(ComboBox9, "select mc from dm where zl=99 and dm='ext6' and sx=0", True, "0")

        ' The slot names in _ext(i, 1) label the editor fields and the print checkboxes.
        Label25.Text = _ext(0, 1) & "："
        Label26.Text = _ext(1, 1) & "："
        Label27.Text = _ext(2, 1) & "："
        Label28.Text = _ext(3, 1) & "："
        Label29.Text = _ext(4, 1) & "："
        Label30.Text = _ext(5, 1) & "："

        CheckBox12.Text = _ext(0, 1)
        CheckBox13.Text = _ext(1, 1)
        CheckBox14.Text = _ext(2, 1)
        CheckBox15.Text = _ext(3, 1)
        CheckBox16.Text = _ext(4, 1)
        CheckBox17.Text = _ext(5, 1)

        ' For each slot, an empty name hides every control of that slot, including its print
        ' checkbox. Otherwise CBool(_ext(i, 2)) chooses a combo box with its list-edit picture
        ' box, or a plain text box.
        If _ext(0, 1) = "" Then
            Label25.Visible = False
            TextBox13.Visible = False
            ComboBox4.Visible = False
            CheckBox12.Visible = False
            PictureBox4.Visible = False
        Else
            Label25.Visible = True
            TextBox13.Visible = Not CBool(_ext(0, 2))
            ComboBox4.Visible = CBool(_ext(0, 2))
            PictureBox4.Visible = CBool(_ext(0, 2))
        End If

        If _ext(1, 1) = "" Then
            Label26.Visible = False
            TextBox14.Visible = False
            ComboBox5.Visible = False
            CheckBox13.Visible = False
            PictureBox5.Visible = False
        Else
            Label26.Visible = True
            TextBox14.Visible = Not CBool(_ext(1, 2))
            ComboBox5.Visible = CBool(_ext(1, 2))
            PictureBox5.Visible = CBool(_ext(1, 2))
        End If
        If _ext(2, 1) = "" Then
            Label27.Visible = False
            TextBox15.Visible = False
            ComboBox6.Visible = False
            CheckBox14.Visible = False
            PictureBox6.Visible = False
        Else
            Label27.Visible = True
            TextBox15.Visible = Not CBool(_ext(2, 2))
            ComboBox6.Visible = CBool(_ext(2, 2))
            PictureBox6.Visible = CBool(_ext(2, 2))
        End If
        If _ext(3, 1) = "" Then
            Label28.Visible = False
            TextBox16.Visible = False
            ComboBox7.Visible = False
            CheckBox15.Visible = False
            PictureBox7.Visible = False
        Else
            Label28.Visible = True
            TextBox16.Visible = Not CBool(_ext(3, 2))
            ComboBox7.Visible = CBool(_ext(3, 2))
            PictureBox7.Visible = CBool(_ext(3, 2))
        End If
        If _ext(4, 1) = "" Then
            Label29.Visible = False
            TextBox17.Visible = False
            ComboBox8.Visible = False
            CheckBox16.Visible = False
            PictureBox8.Visible = False
        Else
            Label29.Visible = True
            TextBox17.Visible = Not CBool(_ext(4, 2))
            ComboBox8.Visible = CBool(_ext(4, 2))
            PictureBox8.Visible = CBool(_ext(4, 2))
        End If
        If _ext(5, 1) = "" Then
            Label30.Visible = False
            TextBox18.Visible = False
            ComboBox9.Visible = False
            CheckBox17.Visible = False
            PictureBox9.Visible = False
        Else
            Label30.Visible = True
            TextBox18.Visible = Not CBool(_ext(5, 2))
            ComboBox9.Visible = CBool(_ext(5, 2))
            PictureBox9.Visible = CBool(_ext(5, 2))
        End If
        ' The combo boxes must be bound before mkempty, because it sets SelectedIndex 0 on each of
        ' them.
        catid = ""
        Call mkempty()
        Call showgd()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' The id comes from the hidden "id" column of the current row.
        Dim r As Integer = DataGridView1.CurrentRow.Index
        myid = DataGridView1.Item("id", r).Value
        Call showdb()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Clears the category filter and reloads all rows.
        catid = ""
        Call showgd()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Button4 is also the form's CancelButton while the editor is open, so Esc takes this path
        ' too.
        Call mkempty()
        Panel1.Visible = False

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim newdm As Boolean
        Dim N_Cmd As String
        ' The code is trimmed and lowercased before it is stored. Checks run in order (category,
        ' name, price), and the first failure stops the save.
        Dim xml_dm As String = LCase(Trim(TextBox1.Text & ""))
        Dim xml_mc As String = TextBox2.Text
        Dim xml_xh As String = TextBox3.Text
        Dim xml_fl As String = TextBox4.Text
        Dim xml_jldw As String = ComboBox1.Text
        Dim xml_xsdj As String = TextBox5.Text
        Dim xml_cs As String = TextBox12.Text
        Dim xml_sx1 As String = IIf(CheckBox1.Checked, "1", "0")
        Dim xml_zk As String = NumericUpDown1.Value
        Dim xml_ext1 As String = TextBox13.Text : If _ext(0, 2) = True Then xml_ext1 = ComboBox4.Text
        Dim xml_ext2 As String = TextBox14.Text : If _ext(1, 2) = True Then xml_ext2 = ComboBox5.Text
        Dim xml_ext3 As String = TextBox15.Text : If _ext(2, 2) = True Then xml_ext3 = ComboBox6.Text
        Dim xml_ext4 As String = TextBox16.Text : If _ext(3, 2) = True Then xml_ext4 = ComboBox7.Text
        Dim xml_ext5 As String = TextBox17.Text : If _ext(4, 2) = True Then xml_ext5 = ComboBox8.Text
        Dim xml_ext6 As String = TextBox18.Text : If _ext(5, 2) = True Then xml_ext6 = ComboBox9.Text


        If xml_fl = "" Then MsgBox("请选择产品分类!") : Exit Sub
        If xml_mc = "" Then MsgBox("产品名称不能为空!") : TextBox2.Focus() : Exit Sub
        If IsNumeric(xml_xsdj) = False Then MsgBox("单价应为数字!") : TextBox5.Focus() : Exit Sub
        ' Normalises the price so the SQL literal uses a dot. For example, "12,5" under a
        ' comma-decimal culture passes IsNumeric, becomes 12.5 through CDec and is written as
        ' "12.5".
        xml_xsdj = CDec(xml_xsdj).ToString(Globalization.CultureInfo.InvariantCulture)

        newdm = False
        ' With no code entered, one is built from fl and the category's sn + 1 through CHR_BH2X
        ' with widths 3 and 4. sn is raised only after the row is written.
        If xml_dm = "" Then
            Dim zh_sz As Integer = easyjxcfun.lstool.SQL_Select_One_Values("select sn from dm_tree where id=" & xml_fl, "0", True)
            xml_dm = easyjxcfun.lstool.CHR_BH2X(xml_fl, 3, "0", "L") & easyjxcfun.lstool.CHR_BH2X(CStr(zh_sz + 1), 4, "0", "L")
            newdm = True
        End If

        N_Cmd = ""
        ' myid decides between insert and update: 0 inserts, any other value updates that id.
        If myid = 0 Then
            'new zl
            N_Cmd = "insert into cp(dm,mc,xh,cs,fl,jldw,xsdj,sx1,zk,lr,ext1,ext2,ext3,ext4,ext5,ext6) values("
            ' fl, xsdj, sx1 and zk are inlined unquoted as numbers; the other values are quoted
            ' text, and lr takes _users(1).
            N_Cmd = N_Cmd & "'" & SqlStr(xml_dm) & "','" & SqlStr(xml_mc) & "','" & SqlStr(xml_xh) & "','" & SqlStr(xml_cs) & "'," & xml_fl & ",'" & SqlStr(xml_jldw) & "'," & xml_xsdj & "," & xml_sx1 & "," & xml_zk & ",'" & SqlStr(_users(1)) & "','" & SqlStr(xml_ext1) & "','" & SqlStr(xml_ext2) & "','" & SqlStr(xml_ext3) & "','" & SqlStr(xml_ext4) & "','" & SqlStr(xml_ext5) & "','" & SqlStr(xml_ext6) & "')"
        Else
            'modify
            N_Cmd = "update cp set "
            N_Cmd = N_Cmd & "mc='" & SqlStr(xml_mc) & "',"
            N_Cmd = N_Cmd & "cs='" & SqlStr(xml_cs) & "',"
            N_Cmd = N_Cmd & "xh='" & SqlStr(xml_xh) & "',"
            N_Cmd = N_Cmd & "fl=" & xml_fl & ","
            N_Cmd = N_Cmd & "jldw='" & SqlStr(xml_jldw) & "',"
            N_Cmd = N_Cmd & "xsdj=" & xml_xsdj & ","
            N_Cmd = N_Cmd & "sx1=" & xml_sx1 & ","
            N_Cmd = N_Cmd & "zk=" & xml_zk & ","
            N_Cmd = N_Cmd & "ext1='" & SqlStr(xml_ext1) & "',"
            N_Cmd = N_Cmd & "ext2='" & SqlStr(xml_ext2) & "',"
            N_Cmd = N_Cmd & "ext3='" & SqlStr(xml_ext3) & "',"
            N_Cmd = N_Cmd & "ext4='" & SqlStr(xml_ext4) & "',"
            N_Cmd = N_Cmd & "ext5='" & SqlStr(xml_ext5) & "',"
            N_Cmd = N_Cmd & "ext6='" & SqlStr(xml_ext6) & "',"

            N_Cmd = N_Cmd & "lr='" & SqlStr(easyjxcfun._users(1)) & "',"
            ' _net = 3 selects now(); any other value uses getdate().
            If _net = 3 Then
                N_Cmd = N_Cmd & "rq=now()"
            Else
                N_Cmd = N_Cmd & "rq=getdate()"
            End If
            N_Cmd = N_Cmd & " where id=" & myid
        End If
        ' Order matters here: write the row, bump the counter, report the generated code, then
        ' close, reset myid through mkempty and refresh the grid.
        easyjxcfun.lstool.SQL_Update(N_Cmd, "0")
        If newdm = True Then
            easyjxcfun.lstool.SQL_Update("update dm_tree set sn=sn+1 where id=" & xml_fl, "0")
            MsgBox("你新建的商品编码为" & xml_dm)
        End If
        Panel1.Visible = False
        Call mkempty()
        showgd()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens a blank editor because every close path (Button4, Button5, Button6) calls mkempty,
        ' which leaves myid at 0.
        Call showdb()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        TreeView2.Visible = Not TreeView2.Visible
    End Sub


    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Each editor control sends its KeyPress to PC_Enter2Tab from LSFun.
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.DoubleClick
        TreeView2.Visible = Not TreeView2.Visible

    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox17.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub TextBox18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox18.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub NumericUpDown1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumericUpDown1.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub ComboBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox5.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub ComboBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox6.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub ComboBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox7.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub ComboBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox8.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub ComboBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox9.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub CheckBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CheckBox1.KeyPress
        PC_Enter2Tab(e)
    End Sub

    Private Sub Button5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button5.KeyPress
        PC_Enter2Tab(e)
    End Sub

    ''' <summary>
    ''' Typing an existing code jumps to that row: the editor is cleared, myid takes the found id
    ''' and showdb loads it. Comparing with CStr(myid) skips reloading the row already open.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Dim newdm As String
        newdm = TextBox1.Text
        If newdm <> "" Then
            Dim okdm As String = easyjxcfun.lstool.SQL_Select_One_Values("select id from cp where dm='" & SqlStr(newdm) & "'", "0", True)
            If okdm <> "" AndAlso okdm <> CStr(myid) Then
                Me.mkempty()
                myid = okdm
                Call showdb()
            End If


        End If


    End Sub

    Private Sub Panel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.Click
        ' Clicking the panel background closes the category picker.
        TreeView2.Visible = False
    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Deletes the row held in myid after a Yes/No confirmation, then resets in the same way as
        ' a save.
        If MsgBox("确信要删除本商品吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
            easyjxcfun.lstool.SQL_Update("delete from cp where id=" & myid, "0")

            Panel1.Visible = False

            Call mkempty()
            showgd()
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then   '回车
            e.Handled = True
            SendKeys.Send("{Enter}")
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Toggles the print panel. Esc now maps to Button2, until showdb sets Button4 again.
        Panel3.Visible = Not Panel3.Visible
        Me.CancelButton = Button2
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Builds two parallel comma lists: hbzf(0) holds column positions in myds, following the
        ' order of nr in showgd, and hbzf(1) holds the printed headers. For example, ticking only
        ' CheckBox4 and CheckBox5 gives "2,3" and "编码,商品名称".
        Dim hbzf(2) As String, ln As Integer
        hbzf(0) = ""
        hbzf(1) = ""

        If CheckBox18.Checked Then
            hbzf(0) = hbzf(0) & "1,"
            hbzf(1) = hbzf(1) & "分类,"
        End If


        If CheckBox4.Checked Then
            hbzf(0) = hbzf(0) & "2,"
            hbzf(1) = hbzf(1) & "编码,"
        End If

        If CheckBox5.Checked Then
            hbzf(0) = hbzf(0) & "3,"
            hbzf(1) = hbzf(1) & "商品名称,"
        End If

        If CheckBox6.Checked Then
            hbzf(0) = hbzf(0) & "4,"
            hbzf(1) = hbzf(1) & "规格型号,"
        End If

        If CheckBox8.Checked Then
            hbzf(0) = hbzf(0) & "5,"
            hbzf(1) = hbzf(1) & "单位,"
        End If
        If CheckBox7.Checked Then
            hbzf(0) = hbzf(0) & "6,"
            hbzf(1) = hbzf(1) & "厂商,"
        End If

        ' The ext checkboxes use the slot names as headers, so they appear only for configured
        ' slots.
        If CheckBox12.Checked Then
            hbzf(0) = hbzf(0) & "7,"
            hbzf(1) = hbzf(1) & _ext(0, 1) & ","
        End If

        If CheckBox13.Checked Then
            hbzf(0) = hbzf(0) & "8,"
            hbzf(1) = hbzf(1) & _ext(1, 1) & ","
        End If

        If CheckBox14.Checked Then
            hbzf(0) = hbzf(0) & "9,"
            hbzf(1) = hbzf(1) & _ext(2, 1) & ","
        End If

        If CheckBox15.Checked Then
            hbzf(0) = hbzf(0) & "10,"
            hbzf(1) = hbzf(1) & _ext(3, 1) & ","
        End If

        If CheckBox16.Checked Then
            hbzf(0) = hbzf(0) & "11,"
            hbzf(1) = hbzf(1) & _ext(4, 1) & ","
        End If
        If CheckBox17.Checked Then
            hbzf(0) = hbzf(0) & "12,"
            hbzf(1) = hbzf(1) & _ext(5, 1) & ","
        End If

        If CheckBox9.Checked Then
            hbzf(0) = hbzf(0) & "13,"
            hbzf(1) = hbzf(1) & "售价,"
        End If
        If CheckBox10.Checked Then
            hbzf(0) = hbzf(0) & "14,"
            hbzf(1) = hbzf(1) & "低幅,"
        End If
        If CheckBox11.Checked Then
            hbzf(0) = hbzf(0) & "15,"
            hbzf(1) = hbzf(1) & "禁用,"
        End If

        ln = Len(hbzf(0))
        ' Nothing was ticked. Exiting here also keeps Mid from being called with a length of -1.
        If ln = 0 Then
            MsgBox("打印项目未选择！") : Exit Sub
        End If
        ' Drops the trailing comma from each list.
        hbzf(0) = Mid(hbzf(0), 1, ln - 1)
        ln = Len(hbzf(1))
        hbzf(1) = Mid(hbzf(1), 1, ln - 1)

        Panel3.Visible = False
        ' Prints myds as it stands, so the grid's current filter applies.
        easyjxcfun.lstool.DataSet_Pnt(myds, "0", _dw(1), "商品一览表", hbzf, 14.25D, 10D, _PrintPreview, True)
        easyjxcfun.lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel3.Visible = False
    End Sub


    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        ' Select-all ticks an ext slot only when its checkbox is visible, so slots with no name
        ' never enter the print list.
        CheckBox4.Checked = CheckBox2.Checked
        CheckBox5.Checked = CheckBox2.Checked
        CheckBox6.Checked = CheckBox2.Checked
        CheckBox7.Checked = CheckBox2.Checked
        CheckBox8.Checked = CheckBox2.Checked
        CheckBox9.Checked = CheckBox2.Checked
        CheckBox10.Checked = CheckBox2.Checked
        CheckBox11.Checked = CheckBox2.Checked
        CheckBox12.Checked = CheckBox2.Checked And CheckBox12.Visible
        CheckBox13.Checked = CheckBox2.Checked And CheckBox13.Visible
        CheckBox14.Checked = CheckBox2.Checked And CheckBox14.Visible
        CheckBox15.Checked = CheckBox2.Checked And CheckBox15.Visible
        CheckBox16.Checked = CheckBox2.Checked And CheckBox16.Visible
        CheckBox17.Checked = CheckBox2.Checked And CheckBox17.Visible
        CheckBox18.Checked = CheckBox2.Checked

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Exports the same filtered myds that the grid shows.
        easyjxcfun.lstool.out2xls(myds, "0", "导出_商品一览表.xls", CStr(easyjxcfun._tmpps), True, True)
        easyjxcfun.lstool.PC_KillProcess("EXCEL")
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' GetNodeCount(True) counts all descendants, so 0 means a leaf. A leaf filters by its Tag;
        ' a parent filters by the value list TreeView_GetValues builds from its children.
        If e.Node.GetNodeCount(True) = 0 Then
            catid = e.Node.Tag
        Else
            catid = TreeView_GetValues(e.Node.Nodes, True)
        End If
        Call showgd()
    End Sub

    Private Sub TreeView2_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView2.NodeMouseClick
        ' Only a leaf can be chosen as the category; clicking a parent leaves the picker open.
        If e.Node.GetNodeCount(True) = 0 Then
            TextBox4.Text = e.Node.Tag
            TextBox10.Text = e.Node.Text
            TreeView2.Visible = False
        End If

    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' After the tree editor closes, both trees are rebuilt from cpdm.xml so that they show its
        ' changes.
        Dim tpz As New dm_tree_edit
        tpz.thiszl(0)
        tpz.ShowDialog()
        easyjxcfun.lstool.TreeView_CreatFromXMLFile(TreeView1, "cpdm.xml", True)
        easyjxcfun.lstool.TreeView_CreatFromXMLFile(TreeView2, "cpdm.xml", True)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim tpz As New dm_edit
        tpz.thiszl(0, 1)
        tpz.ShowDialog()
        ' Rebinds ComboBox1 so that units added in the dialog can be chosen.
        ComboBox_Bind_Data(ComboBox1, "select mc as dm,mc from dm where zl=1", True, "0")
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' Each ext picture box opens the same dialog but rebinds only its own slot's combo box.
        Dim tpz As New dm_ext
        tpz.thiszl(0, 99)
        tpz.ShowDialog()
        ComboBox_Bind_Data(ComboBox4, "select mc from dm where zl=99 and dm='ext1' and sx=0", True, "0")
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Dim tpz As New dm_ext
        tpz.thiszl(0, 99)
        tpz.ShowDialog()
        ComboBox_Bind_Data(ComboBox5, "select mc from dm where zl=99 and dm='ext2' and sx=0", True, "0")

    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Dim tpz As New dm_ext
        tpz.thiszl(0, 99)
        tpz.ShowDialog()
        ComboBox_Bind_Data(ComboBox6, "select mc from dm where zl=99 and dm='ext3' and sx=0", True, "0")

    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Dim tpz As New dm_ext
        tpz.thiszl(0, 99)
        tpz.ShowDialog()
        ComboBox_Bind_Data(ComboBox7, "select mc from dm where zl=99 and dm='ext4' and sx=0", True, "0")

    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Dim tpz As New dm_ext
        tpz.thiszl(0, 99)
        tpz.ShowDialog()
        ComboBox_Bind_Data(ComboBox8, "select mc from dm where zl=99 and dm='ext5' and sx=0", True, "0")

    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        Dim tpz As New dm_ext
        tpz.thiszl(0, 99)
        tpz.ShowDialog()
        ComboBox_Bind_Data(ComboBox9, "select mc from dm where zl=99 and dm='ext6' and sx=0", True, "0")

    End Sub

    Private Sub TreeView2_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect

    End Sub
End Class

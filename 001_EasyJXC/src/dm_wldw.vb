''' <summary>
''' Maintains customers (zl 0) or suppliers (zl 1) in table dw: code, name, address, phone, contact,
''' region id dq, grade fl, balance yg and disable flag. The region is picked from a tree built from
''' dq.xml and its name looked up in dm_tree; the grades are the dm rows with zl 3. A grid click
''' loads a row into the fields and myid, save inserts or updates by myid, and each write reloads
''' the grid before mkempty clears the form for a new unit.
''' </summary>
Public Class dm_wldw
    Dim zl As Integer
    Dim myid As Integer = 0
    ''' <summary>
    ''' The region id of the unit being edited, kept as text; "0" stands for none so that CInt gets
    ''' a number when no region is set.
    ''' </summary>
    Dim mydq As String = "0"
    Dim myds As New DataSet
    ''' <summary>
    ''' Call before the form loads: 0 customers, 1 suppliers (table dw, column zl). Codes that
    ''' start with sys_ are the system's own and are neither listed nor taken.
    ''' </summary>
    Public Sub thiszl(ByVal myfs As Integer)
        zl = myfs
    End Sub

    Private Sub dm_wldw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        lstool.PC_Enter2Tab(e)                                  ' Enter moves focus to the next control.
    End Sub

    Sub mkempty()
        myid = 0 : mydq = "0"
        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = "" : TextBox5.Text = "" : TextBox7.Text = ""
        TextBox1.ReadOnly = False
        ' -1 clears the grade, so a new unit is saved with an empty fl unless one is chosen.
        ComboBox1.SelectedIndex = -1
        CheckBox1.Checked = False
        TreeView2.Visible = False
        Button3.Enabled = False
        TextBox1.Focus()
    End Sub

    Sub showgd()
        ' dz and dq are fetched but hidden, so CellClick can still read them from the row.
        myds = lstool.DataSet_Create("select id,dm,dwmc,dz,dh,lxr,dq,fl,yg,sx from dw where zl=@p0 and left(dm,4)<>'sys_' order by dm", "0", {zl})
        DataGridView1.DataSource = myds.Tables(0)
        DataGridView1.Columns("id").Visible = False
        DataGridView1.Columns("dz").Visible = False
        DataGridView1.Columns("dq").Visible = False
        DataGridView1.Columns("dm").HeaderText = "编码"
        DataGridView1.Columns("dm").Width = 60
        DataGridView1.Columns("dwmc").HeaderText = "名称"
        DataGridView1.Columns("dwmc").Width = 120
        DataGridView1.Columns("dh").HeaderText = "电话"
        DataGridView1.Columns("dh").Width = 70
        DataGridView1.Columns("lxr").HeaderText = "联系人"
        DataGridView1.Columns("lxr").Width = 50
        DataGridView1.Columns("fl").HeaderText = "等级"
        DataGridView1.Columns("fl").Width = 40
        DataGridView1.Columns("yg").HeaderText = IIf(zl = 0, "应收金额", "应付金额")
        DataGridView1.Columns("yg").Width = 60
        DataGridView1.Columns("yg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns("sx").HeaderText = "禁用"
        DataGridView1.Columns("sx").Width = 36
    End Sub

    Private Sub dm_wldw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Me.Text = IIf(zl = 0, "客户管理", "供应商管理")
        ' Without dq.xml the tree stays empty and a new unit keeps region 0.
        If IO.File.Exists("dq.xml") Then lstool.TreeView_CreatFromXMLFile(TreeView2, "dq.xml", True)
        ' mc serves as both value and text, so fl stores the grade's name, not its code.
        lstool.ComboBox_Bind_Data(ComboBox1, "select mc as dm,mc from dm where zl=3", True, "0")
        showgd() : mkempty()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        myid = r.Cells("id").Value
        TextBox1.Text = r.Cells("dm").Value & ""
        ' Documents and balances refer to the code, so it stays once created.
        TextBox1.ReadOnly = True
        TextBox2.Text = r.Cells("dwmc").Value & ""
        TextBox3.Text = r.Cells("dz").Value & ""
        TextBox4.Text = r.Cells("dh").Value & ""
        TextBox5.Text = r.Cells("lxr").Value & ""
        mydq = r.Cells("dq").Value & ""
        ' A null or empty region becomes "0" before CInt, which would fail on an empty string.
        If mydq = "" Then mydq = "0"
        TextBox7.Text = lstool.SQL_Select_One_Values("select mc from dm_tree where id=@p0", "0", True, {CInt(mydq)})
        ComboBox1.Text = r.Cells("fl").Value & ""
        CheckBox1.Checked = CBool(r.Cells("sx").Value)
        ' Delete is offered only while the balance is 0 and no document of this year names the unit.
        Button3.Enabled = Val(r.Cells("yg").Value & "") = 0 _
            AndAlso lstool.SQL_Select_One_Values("select top 1 id from jxc" & _yyyy & " where dw=@p0", "0", True, {TextBox1.Text}) = "" _
            AndAlso lstool.SQL_Select_One_Values("select top 1 id from wlz" & _yyyy & " where dw=@p0", "0", True, {TextBox1.Text}) = ""
    End Sub

    ''' <summary>
    ''' Saves the edit fields; returns the refusal text, or "" when the row was written. Documents
    ''' look a unit up by its code alone, so a code is taken once across customers and suppliers.
    ''' </summary>
    Friend Function save() As String
        Dim mydm As String = Trim(TextBox1.Text), mymc As String = Trim(TextBox2.Text)
        If mydm = "" Then TextBox1.Focus() : Return "编码不能为空!"
        If mymc = "" Then TextBox2.Focus() : Return "名称不能为空!"
        ' LCase makes the sys_ test case-blind, so SYS_01 is refused as taken; the lookup has no
        ' zl filter, so a supplier cannot reuse a customer's code.
        If LCase(Microsoft.VisualBasic.Left(mydm, 4)) = "sys_" OrElse lstool.SQL_Select_One_Values("select top 1 id from dw where dm=@p0 and id<>@p1", "0", True, {mydm, myid}) <> "" Then
            TextBox1.Focus() : Return "编码已存在!"
        End If
        Dim mysx As Integer = IIf(CheckBox1.Checked, 1, 0)
        If myid = 0 Then
            ' zl is written only here, and yg starts at 0; the update below leaves code, zl and
            ' balance unchanged.
            lstool.SQL_Update("insert into dw(dm,dwmc,dz,dh,lxr,dq,fl,zl,sx,yg) values(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,0)", "0", {mydm, mymc, TextBox3.Text, TextBox4.Text, TextBox5.Text, CInt(mydq), ComboBox1.Text, zl, mysx})
        Else
            lstool.SQL_Update("update dw set dwmc=@p0,dz=@p1,dh=@p2,lxr=@p3,dq=@p4,fl=@p5,sx=@p6 where id=@p7", "0", {mymc, TextBox3.Text, TextBox4.Text, TextBox5.Text, CInt(mydq), ComboBox1.Text, mysx, myid})
        End If
        showgd() : mkempty()
        Return ""
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim r As String = save()
        If r <> "" Then MsgBox(r)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mkempty()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MsgBox("确信要删除本条数据吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
            ' Deletes by id alone; the button is enabled only after CellClick found no balance and
            ' no document for this unit.
            lstool.SQL_Update("delete from dw where id=@p0", "0", {myid})
            showgd() : mkempty()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The region tree opens and closes from this picture; picking a node also closes it.
        TreeView2.Visible = Not TreeView2.Visible
    End Sub

    Private Sub TreeView2_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView2.NodeMouseClick
        ' The node Tag carries the region id and its text is the name shown.
        mydq = e.Node.Tag & ""
        TextBox7.Text = e.Node.Text
        TreeView2.Visible = False
    End Sub
End Class

''' <summary>
''' A form for editing a category tree stored in the dm_tree table, where zl picks which tree is
''' edited (the title reads 0 as product categories and 1 as regions). Clicking a node in TreeView1
''' loads that record into the inputs, and TreeView2 is a pop-up picker that fills in the parent id
''' and name. Saving or deleting writes to dm_tree and stamps valdalor.ext1. Then tvc rebuilds the
''' XML file from the table, upv reloads both trees from that file, and mkempty clears the inputs.
''' thiszl must run before Load, because the title, file and queries all read zl.
''' </summary>
Public Class dm_tree_edit
    ''' <summary>
    ''' Holds the id of the record being edited as text; "0" means a new entry.
    ''' </summary>
    Dim myid As String
    Dim zl As Integer
    Dim myds As New DataSet
    Public Sub thiszl(ByVal myfs As Integer)
        zl = myfs
    End Sub

    Private Sub dm_tree_edit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If

    End Sub
    ''' <summary>
    ''' Switches the form back to new-entry mode: myid becomes "0" and delete is disabled.
    ''' </summary>
    Sub mkempty()
        myid = 0
        TextBox1.Text = ""
        TextBox4.Text = ""
        TextBox10.Text = ""
        CheckBox1.Checked = False
        Button2.Enabled = False
        TextBox1.Focus()
    End Sub
    Sub upv()
        Dim xmlfile As String
        '更新到treeview1
        TreeView1.Nodes.Clear()
        TreeView2.Nodes.Clear()
        ' zl 0 uses cpdm.xml and any other value uses dq.xml; if the file is missing, both trees
        ' stay empty.
        xmlfile = IIf(zl = 0, "cpdm.xml", "dq.xml")
        If IO.File.Exists(xmlfile) Then
            lstool.TreeView_CreatFromXMLFile(TreeView1, xmlfile, True)
            lstool.TreeView_CreatFromXMLFile(TreeView2, xmlfile, True)
        End If
        TreeView1.Refresh()
        TreeView2.Refresh()
    End Sub
    Sub tvc()
        Dim mysql As String
        Dim xmlfile As String
        Dim tmpTreeView As TreeView
        ' Builds the tree for this kind from dm_tree, nesting rows by fatherid from root 0, in a
        ' throwaway TreeView, then saves it as the XML file that upv reads.
        mysql = "select id,mc from dm_tree where zl=" & CStr(zl)
        tmpTreeView = New TreeView
        lstool.TreeView_CreatFromTable(tmpTreeView.Nodes, mysql, "fatherid", 0)
        xmlfile = IIf(zl = 0, "cpdm.xml", "dq.xml")
        lstool.TreeView2XMLFile(tmpTreeView, xmlfile)
    End Sub
    Sub mydate(ByVal sql As String)
        Dim mydata() As String
        ' Fields are expected in the order id, fatherid, mc, sx; an empty first field means no row
        ' was found, so the form is cleared.
        mydata = lstool.SQL_Select_One_Record(sql, "0")
        If mydata(0) <> "" Then
            myid = mydata(0)
            TextBox1.Text = mydata(2)
            TextBox4.Text = mydata(1)
            ' The parent's name is looked up separately from fatherid to fill the display box.
            TextBox10.Text = lstool.SQL_Select_One_Values("select mc from dm_tree where id=" & mydata(1), "0", True)
            CheckBox1.Checked = mydata(3)
            Button2.Enabled = True
        Else
            mkempty()
        End If
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim myname As String
        Dim mysuper As String
        Dim mysx As String
        Dim mysql As String
        Dim myresult() As String
        myname = lstool.CHR_XMLCHAR(TextBox1.Text) : mysuper = Trim(TextBox4.Text & "") : mysx = IIf(CheckBox1.Checked, "1", "0")
        If myname = "" Then
            MsgBox("名称不能为空!") : TextBox1.Focus() : Exit Sub
        End If
        If mysuper = "" Then
            If MsgBox("你是建立的根分类吗?", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then
                MsgBox("请选择所属分类") : Exit Sub
            End If
            ' An empty parent, once confirmed, saves the entry as a root with fatherid 0.
            mysuper = 0
        End If
        Dim mysuperid As Long
        ' Non-numeric parent text is rejected, and the parsed value is restored as text, so "012"
        ' becomes "12".
        If Not Long.TryParse(mysuper, mysuperid) Then
            MsgBox("请选择所属分类") : Exit Sub
        End If
        mysuper = CStr(mysuperid)
        ' A parent inside the entry's own branch would make a cycle: walk up from it to the root.
        Dim up As String = mysuper
        ' Applies only to existing entries. For example, editing id 5 with chosen parent 9 whose
        ' father is 5 reaches 5 and refuses. The walk stops at "0" or at an empty lookup.
        Do While myid <> 0 And up <> "0" And up <> ""
            If up = myid Then MsgBox("请选择所属分类") : Exit Sub
            up = lstool.SQL_Select_One_Values("select fatherid from dm_tree where id=" & up, "0", True)
        Loop
        mysql = ""
        If myid = 0 Then
            ' Single quotes in the name are doubled before being concatenated into the SQL.
            myresult = {"insert into dm_tree(zl,fatherid,mc,sx) values(", CStr(zl), ",", mysuper, ",'", Replace(myname, "'", "''"), "',", mysx, ")"}
            mysql = String.Concat(myresult)
        Else
            myresult = {"update dm_tree set mc='", Replace(myname, "'", "''"), "',fatherid=", mysuper, ",sx=", mysx, " where id=", myid}
            mysql = String.Concat(myresult)
        End If
        lstool.SQL_Update(mysql, "0")
        lstool.SQL_Update("update valdalor set ext1='" & Now() & "'", "0")
        ' tvc must rewrite the XML file before upv reads it, or the trees would show the old data.
        Call tvc() : Call upv() : Call mkempty()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox("确信要删除本条数据吗?", MsgBoxStyle.YesNo, "警告") = MsgBoxResult.Yes Then
            Dim mysql As String
            mysql = "delete from dm_tree where id=" & myid
            lstool.SQL_Update(mysql, "0")
            lstool.SQL_Update("update valdalor set ext1='" & Now() & "'", "0")
            tvc() : upv() : mkempty()

        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call mkempty()
    End Sub

    Private Sub GroupBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Click
        TreeView2.Visible = False
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        TreeView2.Visible = Not TreeView2.Visible
    End Sub

    Private Sub dm_tree_edit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Select Case zl
            Case 0
                Me.Text = "商品分类"
            Case 1
                Me.Text = "地区分类"
        End Select
        ' The picker starts hidden; PictureBox1 toggles it and clicking GroupBox2 hides it.
        TreeView2.Visible = False
        Call upv()
        myid = 0 : mkempty()
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Dim myps As String
        ' Delete is offered only for a leaf node with no rows referencing it, in cp.fl for
        ' products or dw.dq for regions.
        Button2.Visible = False
        myid = e.Node.Tag
        mydate("select id,fatherid,mc,sx from dm_tree where id=" & myid)
        If e.Node.GetNodeCount(True) = 0 Then
            myps = ""
            If zl = 0 Then
                myps = lstool.SQL_Select_One_Values("select top 1 id from cp where fl=" & myid, "0", True)
            Else
                myps = lstool.SQL_Select_One_Values("select top 1 id from dw where dq=" & myid, "0", True)
            End If
            If myps = "" Then Button2.Visible = True
        End If

    End Sub

    Private Sub TreeView2_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView2.NodeMouseClick
        ' The node Tag carries the parent's id and Text carries its name.
        Me.TextBox4.Text = e.Node.Tag
        Me.TextBox10.Text = e.Node.Text
        TreeView2.Visible = False
    End Sub
End Class

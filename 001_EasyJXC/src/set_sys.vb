Public Class set_sys
    Dim myds As New DataSet
    ''' <summary>
    ''' The grid edits cp_ext through this query: login reads the same rows into _ext, column 1
    ''' the caption, column 2 the switch for a fixed choice list.
    ''' </summary>
    Dim extsq As String = "select * from cp_ext"

    Private Sub set_sys_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter moves focus to the next control.
        If e.KeyChar = vbCr AndAlso Not TypeOf ActiveControl Is DataGridView Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub set_sys_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        lstool.ComboBox_Bind_Data(ComboBox1, "select dwmc,dm from dw where zl=0 and sx=0 order by dm", True, "0")
        lstool.ComboBox_Bind_Data(ComboBox2, "select dwmc,dm from dw where zl=1 and sx=0 order by dm", True, "0")
        Dim r() As String = lstool.SQL_Select_One_Record("select mc,dz,dh,lx,defkf,defghs,defset from valdalor", "0")
        TextBox1.Text = r(0) : TextBox2.Text = r(1) : TextBox3.Text = r(2) : TextBox4.Text = r(3)
        ComboBox1.SelectedValue = r(4)
        ComboBox2.SelectedValue = r(5)
        ' defset holds one 0/1 character per flag; login turns character i+1 into _dq<i>.
        For i As Integer = 0 To 9
            CheckedListBox1.SetItemChecked(i, Mid(r(6), i + 1, 1) = "1")
        Next
        myds = lstool.DataSet_Create(extsq, "0")
        DataGridView1.DataSource = myds.Tables(0)
        For Each c As DataGridViewColumn In DataGridView1.Columns
            c.Visible = (c.Index = 1 Or c.Index = 2)
        Next
        DataGridView1.Columns(1).HeaderText = "名称"
        DataGridView1.Columns(1).Width = 200
        DataGridView1.Columns(2).HeaderText = "固定选项"
    End Sub

    ''' <summary>
    ''' Saves the company row and the product detail fields; returns the refusal text, or "" when
    ''' saved. Login reads them at the next sign-in.
    ''' </summary>
    Friend Function save() As String
        If Trim(TextBox1.Text) = "" Then TextBox1.Focus() : Return "单位名称不能为空!"
        Dim mydefset As String = ""
        For i As Integer = 0 To 9
            mydefset = mydefset & IIf(CheckedListBox1.GetItemChecked(i), "1", "0")
        Next
        lstool.SQL_Update("update valdalor set mc=@p0,dz=@p1,dh=@p2,lx=@p3,defkf=@p4,defghs=@p5,defset=@p6", "0", {Trim(TextBox1.Text), TextBox2.Text, TextBox3.Text, TextBox4.Text, ComboBox1.SelectedValue & "", ComboBox2.SelectedValue & "", mydefset})
        DataGridView1.EndEdit()
        lstool.MyGrid_Update(myds, DataGridView1, extsq, "0")
        Return ""
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim r As String = save()
        MsgBox(IIf(r = "", "保存成功！重新登录后生效。", r))
    End Sub
End Class

''' <summary>
''' Lists the stores (wd rows with zl=0, sorted by dm) in a grid where only the balance column yg
''' can be edited, and saves the edited grid back through lstool.
''' </summary>
Public Class qczj
    Dim myds As New DataSet
    Dim wdsq As String = "select id,mc,yg from wd where zl=0 order by dm"
    Public Sub showgd()
        myds.Clear()
        myds = lstool.DataSet_Create(wdsq, "0")
        DataGridView2.DataSource = myds.Tables(0)
        DataGridView2.Columns("id").Visible = False
        ' Only mc is made read-only, so the yg balance stays editable.
        DataGridView2.Columns("mc").ReadOnly = True
        DataGridView2.Columns("mc").Width = 180
        DataGridView2.Columns("mc").HeaderText = "门店"
        DataGridView2.Columns("yg").Width = 100
        DataGridView2.Columns("yg").HeaderText = "当前余额"
        DataGridView2.Columns("yg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    Private Sub qczj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        showgd()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Reuses the same query and "0" argument that showgd loaded with.
        lstool.MyGrid_Update(myds, DataGridView2, wdsq, "0")
        MsgBox("保存成功！")
    End Sub
End Class

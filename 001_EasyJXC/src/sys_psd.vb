''' <summary>
''' Lets the logged-in user change their password. The old entry's MD5 hash must match the cached
''' hash in _users(3), and the two new entries must agree and be long enough. The new hash is then
''' written to the users row whose id is _users(0) and copied back into _users(3). Enter acts as Tab
''' between fields.
''' </summary>
Public Class sys_psd

    Private Sub sys_psd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True '禁止产生击键声音
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rs As String
        Dim sqlstr As String
        rs = lstool.Encrypt_HashPassword(TextBox1.Text, "MD5")

        If rs <> _users(3) Then
            MsgBox("旧口令错误！")
            Exit Sub
        End If

        If TextBox2.Text <> TextBox3.Text Then
            MsgBox("错误，新口令两次输入没有一致！")
            Exit Sub
        End If

        ' Eight or more characters pass, so "abcdefgh" is accepted and "abcdefg" is rejected.
        If Len(TextBox2.Text) < 8 Then
            MsgBox("口令必须大于8位！")
            Exit Sub
        End If

        sqlstr = "update users set pwd='" & lstool.Encrypt_HashPassword(TextBox2.Text, "MD5") & "' where id=" & _users(0)

        lstool.SQL_Update(sqlstr, "0")
        ' Refreshing the cache means a second change in the same session checks against the new
        ' password.
        _users(3) = lstool.Encrypt_HashPassword(TextBox2.Text, "MD5")
        MsgBox("口令更改成功！")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub sys_psd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
    End Sub
End Class

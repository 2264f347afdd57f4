' 会员设置: the platform member id, user name and password. They are kept, joined by commas and
' encrypted, in valdalor.ext2, which login decrypts into _hy at sign-in; publishing and
' registration read _hy.
Public Class syvevo_hy

    Private Sub syvevo_hy_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        lstool.PC_Enter2Tab(e)                                  ' Enter moves focus to the next control.
    End Sub

    Private Sub syvevo_hy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        TextBox1.Text = _hy(0)
        TextBox2.Text = _hy(1)
        TextBox3.Text = _hy(2)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim s As String
        s = lstool.Encrypt(Trim(TextBox1.Text) & "," & Trim(TextBox2.Text) & "," & TextBox3.Text, "&%!@?,:*")
        lstool.SQL_Update("update valdalor set ext2=@p0", "0", {s})
        _dw(13) = s
        _hy = New String() {Trim(TextBox1.Text), Trim(TextBox2.Text), TextBox3.Text}
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class

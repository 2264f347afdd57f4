' The welcome screen, shown after sign-in and from 关于本软件: the welcome picture with the company
' name and the contact of the user's store.
Public Class welcome

    Private Sub welcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = _icon
        Label1.Text = _dw(1) & vbCrLf & _wdlxfs
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class

' Stand-in for the maker's LS_CS "please wait" window (qt_status), written from its callers: a
' small window with one line of text, shown while a long job runs and closed by Close().
Public Class qt_status
    Inherits Form

    Private ReadOnly lbl As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private WithEvents tm As New Timer

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        Size = New Size(260, 90)
        Controls.Add(lbl)
    End Sub

    ' Shows text without waiting: onTop keeps the window above the others, canClose gives it a
    ' close box, and seconds > 0 closes it by itself after that many seconds.
    Public Overloads Sub Show(ByVal text As String, ByVal onTop As Boolean, ByVal canClose As Boolean, ByVal seconds As Integer)
        lbl.Text = text
        TopMost = onTop
        ControlBox = canClose
        If seconds > 0 Then tm.Interval = seconds * 1000 : tm.Start()
        MyBase.Show()
        Refresh()
        Application.DoEvents()
    End Sub

    Private Sub tm_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tm.Tick
        tm.Stop()
        Close()
    End Sub
End Class

''' <summary>
''' A registration form that shows the machine code and either the stored registration code or trial
''' hints, and checks a typed code against one computed from the machine code. Button5_Click derives
''' the expected code from _jqm and a key built from _easysoftrun(0, 5), saves it encrypted in the
''' valdalor table, then calls setreg. setreg reads the company fields back from valdalor and posts
''' them to a web service. _seldalia chooses the service: the software's own host or the member
''' portal.
''' </summary>
Public Class sys_reg

    Private Sub sys_reg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox7.Text = _jqm
        ' The mask gives six hyphen-separated groups of five characters.
        MaskedTextBox1.Mask = "aaaaa-aaaaa-aaaaa-aaaaa-aaaaa-aaaaa"
        Dim strtmp As String
        If _reged = True Then
            ' This decrypts with the same key Button5_Click uses when it saves the code.
            Label13.Text = "非常感谢您注册使用本软件。您的注册码为：" + vbCrLf + vbCrLf + lstool.Decrypt(_dw(7), "&%!@?,:*")
            Me.GroupBox5.Visible = False
        Else
            Label13.Visible = False

            strtmp = "提示："
            strtmp = strtmp + vbCr + "1：试用版本只能添加15条商品编码，注册后则不受限制；"
            strtmp = strtmp + vbCr + "2：每个注册码只能用于一台电脑；"
            If _seldalia = True Then
                strtmp = strtmp + vbCr + "3：请将您的机器码告诉我们，我们将为您提供注册码。"
            Else
                strtmp = strtmp + vbCr + "3：请将您的会员ID告诉我们，我们将为您提供注册码。"

                Label10.Visible = False
                TextBox7.Visible = False
            End If
            Label11.Text = strtmp
            ' Outside the _seldalia mode, registering needs tstybcincom() to return 2 and a
            ' non-empty member id in _hy(0). Otherwise Button5 is disabled.
            If _seldalia = False Then
                If tstybcincom() = 2 And _hy(0) <> "" Then
                    '正常
                Else
                    MsgBox("必须能连接上互联网，且是示例平台的会员才允许注册！" + vbCrLf + "如果您已是示例平台的会员，请在会员设置功能里设置好会员帐号！")
                    Button5.Enabled = False
                End If
            End If
        End If
        Me.GroupBox5.Text = "软件注册  http://" + Trim(_easysoftrun(0, 1))

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim RegM As String
        ' The key comes from CHR_BH2X over at most the first eight characters of _easysoftrun(0,
        ' 5). CHR_RegFormat then lays the encrypted machine code out with the argument 6.
        RegM = lstool.CHR_RegFormat(lstool.Encrypt(_jqm, lstool.CHR_BH2X(Mid(_easysoftrun(0, 5), 1, 8), 8, "0", "L")), 6)
        ' Only the typed text is upper-cased, so RegM must already be in upper case to match.
        If UCase(Me.MaskedTextBox1.Text) <> RegM Then
            MsgBox("注册码错误")
            Exit Sub
        End If
        Dim sqlstr As String
        sqlstr = "update valdalor set reg='" + lstool.Encrypt(RegM, "&%!@?,:*") + "'"
        lstool.SQL_Update(sqlstr, "0")
        ' setreg runs after the database update, so it reads the newly saved reg column.
        setreg()
        MsgBox("注册成功，感谢您注册！退出系统重新进生效。")
        _reged = True
    End Sub
    Public Sub setreg()
        Dim ADLS() As String
        ADLS = lstool.SQL_Select_One_Record("select mc,dz,dh,lx,yyyy,mm,reg,yyyy0,defkf,defghs,defset from valdalor", "0")
        Dim mc As String
        Dim dz As String
        Dim dh As String
        Dim lx As String
        mc = ADLS(0)
        dz = ADLS(1)
        dh = ADLS(2)
        lx = ADLS(3)
        If _seldalia = True Then
            Dim html As String
            If My.Computer.Network.IsAvailable Then
                ' Any ping or request failure is swallowed here, and the page result is never
                ' used.
                Try
                    If My.Computer.Network.Ping(_easysoftrun(0, 1)) Then
                        html = "http://" + Trim(_easysoftrun(0, 1)) + "/services/setreg.aspx?softid=" + _easysoftrun(0, 5) + "&pc=" + _jqm
                        html = html + "&dw=" + mc
                        html = html + "&dz=" + dz
                        html = html + "&dh=" + dh
                        html = html + "&lx=" + lx
                        Dim webpageresult As String
                        webpageresult = lstool.GetHTMLPage(html)
                    End If
                Catch ex As Exception
                End Try
            End If
        Else
            If tstybcincom() = 2 And _hy(0) <> "" Then
                Dim html As String
                html = "http://www.member-portal.example/services/user_set_reg_dw.php?uid=" + _hy(0)
                html = html + "&un=" + lstool.CHR_UrlEncode(_hy(1), 1)
                html = html + "&pwd=" + lstool.CHR_UrlEncode(_hy(2), 1)
                html = html + "&mc=" + lstool.CHR_UrlEncode(mc, 1)
                html = html + "&dz=" + lstool.CHR_UrlEncode(dz, 1)
                html = html + "&dh=" + lstool.CHR_UrlEncode(dh, 1)
                html = html + "&lx=" + lstool.CHR_UrlEncode(lx, 1)
                Dim retstr As String
                retstr = lstool.GetHTMLPage(html)
                ' Appending an empty string turns a Nothing reply into an empty string before
                ' trimming.
                retstr = Trim(retstr + "")
                Dim outinfo As String
                outinfo = ""
                ' A reply of "0", or any non-numeric reply such as an empty string, shows the
                ' failure message. Any other number counts as success.
                If IsNumeric(retstr) = True Then
                    If retstr = 0 Then
                        outinfo = "网上更新会员单位信息失败！"
                    End If
                Else
                    outinfo = "网上更新会员单位信息失败！"
                End If
                If outinfo <> "" Then
                    MsgBox(outinfo)
                End If
            End If
        End If
    End Sub
End Class

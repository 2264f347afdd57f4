Imports LS_CS.LSDataArray
Imports LS_CS.LSFun

''' <summary>
''' Login form. Load reads the two XML config files, picks the branding, checks the server and fills
''' the shared settings in easyjxcfun. Button1 then checks the user name and password, works out the
''' permission and registration flags, and opens the main form.
''' </summary>
Public Class login
    ''' <summary>
    ''' Enter is turned into a Tab keystroke so that Enter moves focus to the next field. Setting
    ''' e.Handled keeps the carriage return itself from reaching the focused control.
    ''' </summary>
    Private Sub login_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim pp As String

        ' c:\temp\ must exist before easy.html and easy.gif are written to it further down. The
        ' thumb folder sits under the startup path. Each folder is created only when it is
        ' missing.
        pp = "c:\temp\"
        If Not IO.Directory.Exists(pp) Then
            MkDir(pp)
        End If
        pp = Application.StartupPath & "\thumb\"
        If Not IO.Directory.Exists(pp) Then
            MkDir(pp)
        End If

        ' Both XML files are checked before either is parsed. Application.Exit is followed by Exit
        ' Sub because Exit alone does not stop the rest of this handler from running.
        If Not IO.File.Exists("valdalorrun.xml") Then
            MsgBox("valdalorrun.xml文件丢失！")
            Application.Exit()
            Exit Sub
        End If

        If Not IO.File.Exists("valdalorcfgs.xml") Then
            MsgBox("valdalorcfgs.xml文件丢失！")
            Application.Exit()
            Exit Sub
        End If

        ' Entry (0,1) of the run array is read later as the host name and entry (0,5) as the
        ' software id. The key string passed here is the same one used by the Encrypt and Decrypt
        ' calls in Button1.
        easyjxcfun._easysoftrun = lstool.Xml2Array("valdalorrun.xml", True, "&%!@?,:*")
        easyjxcfun._cfg = lstool.Xml2Array("valdalorcfgs.xml", True, "&%!@?,:*")

        ' The page is rebuilt on every load: deleted, recreated empty, then filled by appending.
        ' It shows easy.gif, and both branches below write that image to the same path.
        IO.File.Delete("c:\temp\easy.html")
        Dim stm As IO.FileStream
        stm = IO.File.Create("c:\temp\easy.html")
        stm.Close()
        My.Computer.FileSystem.WriteAllText("c:\temp\easy.html", "<html><head></head><body topmargin=0 leftmargin=0><img border=0 src=file:///C:/temp/easy.gif width=600 height=50></body></html>", True)

        ' Branding is chosen by comparing the trimmed, lower-cased host entry of the run file with
        ' a fixed host name. This choice sets _seldalia, which later decides which registration
        ' path Button1 takes.
        If LCase(Trim(easyjxcfun._easysoftrun(0, 1))) = "www.seldalia.com" Then
            easyjxcfun._seldalia = True
            easyjxcfun._icon = My.Resources.www_seldalia_com

            'ResourceManager对象     

            Dim objResourceManager As System.Resources.ResourceManager = My.Resources.ResourceManager

            'Bitmap对象

            Dim objBitmap As Bitmap = CType(objResourceManager.GetObject("banner_easy"), System.Drawing.Bitmap)

            '写入到硬盘

            Dim objStream As IO.Stream = IO.File.Create("c:\temp\easy.gif")

            ' The banner resource is saved as a GIF so that easy.html can display it from c:\temp.
            objBitmap.Save(objStream, System.Drawing.Imaging.ImageFormat.Gif)

            objStream.Close()


        Else
            ' This branch uses the other icon and background image and moves the login panel to
            ' (130,110). It also resets _hy to three empty strings. Button1 later fills _hy from
            ' the decrypted ext2 column and uses it as the member uid, user name and password.
            easyjxcfun._icon = My.Resources.www_syvevo_com
            easyjxcfun._seldalia = False

            Me.BackgroundImage = My.Resources.登陆2
            Panel1.Location = New Point(130, 110)

            ReDim easyjxcfun._hy(2)
            easyjxcfun._hy(0) = ""
            easyjxcfun._hy(1) = ""
            easyjxcfun._hy(2) = ""

            'ResourceManager对象     

            Dim objResourceManager As System.Resources.ResourceManager = My.Resources.ResourceManager

            'Bitmap对象

            Dim objBitmap As Bitmap = CType(objResourceManager.GetObject("banner_yb"), System.Drawing.Bitmap)

            '写入到硬盘

            Dim objStream As IO.Stream = IO.File.Create("c:\temp\easy.gif")

            objBitmap.Save(objStream, System.Drawing.Imaging.ImageFormat.Gif)

            objStream.Close()

        End If

        Me.Icon = easyjxcfun._icon

        ' A LanStat result of 0 ends the program. Otherwise the single valdalor row is read into
        ' _dw, whose indexes follow the column order of the select: 5 yyyy, 6 mm, 7 reg, 8 yyyy0,
        ' 9 defkf, 10 defghs, 11 defset, 12 ext1, 13 ext2, 21 reg2.
        easyjxcfun._net = lstool.LanStat()
        If easyjxcfun._net = 0 Then
            MsgBox("无法连接服务器！", MsgBoxStyle.Information, "抱歉！")
            Application.Exit()
            Exit Sub
        Else
            easyjxcfun._dw = lstool.SQL_Select_One_Record( _
                                        "select id,mc,dz,dh,lx,yyyy,mm,reg,yyyy0,defkf,defghs,defset,ext1,ext2,ext3,ext4,ext5,ext6,ext7,ext8,ext9,reg2 " & _
                                        " from valdalor", "0")
        End If

        ' _jqm, the machine code compared during registration, comes from the disk serial when
        ' _net is 3. Otherwise it comes from the MAC address for configuration entry (0,1). Either
        ' value is formatted by CHR_RegFormat with 6.
        Select Case easyjxcfun._net
            Case 3  '无线
                easyjxcfun._jqm = lstool.CHR_RegFormat(lstool.PC_DiskSN(), 6)

            Case Else   '局域网
                easyjxcfun._jqm = lstool.CHR_RegFormat(lstool.PC_MAC(easyjxcfun._cfg(0, 1), True), 6)
        End Select
        ' If a tree cache file or the timestamp file is missing, that tree is rebuilt at once.
        If Not IO.File.Exists("cpdm.xml") Or Not IO.File.Exists("tv_updatetime.xml") Then CreateTreeView(0)
        If Not IO.File.Exists("dq.xml") Or Not IO.File.Exists("tv_updatetime.xml") Then CreateTreeView(1)
        Dim bb As Boolean
        bb = False
        ' The timestamp in tv_updatetime.xml is compared with ext1 (_dw(12)). A mismatch, or a
        ' missing file, rebuilds the product tree and then the region tree. The current ext1 is
        ' then saved so that the next start skips the rebuild while ext1 stays the same.
        If IO.File.Exists("tv_updatetime.xml") Then
            Dim ds As New System.Data.DataSet
            ds = lstool.DataSet_Create_FromXMLFile("tv_updatetime.xml")

            Dim sq() As String = lstool.DataSet2Array(ds)

            If easyjxcfun._dw(12) <> sq(0) Then
                bb = True
            End If
        Else
            bb = True
        End If
        If bb Then    '先产品目录树，后地区树
            CreateTreeView(0)
            CreateTreeView(1)

            '更新树更新记录文件
            Dim s2(0, 0) As String
            s2(0, 0) = easyjxcfun._dw(12)
            Dim ds As New System.Data.DataSet
            ds = lstool.DataSet_Create_FromArray(s2, "")
            lstool.DataSet2XmlFile(ds, "tv_updatetime.xml")
        End If

        ' defset must hold at least ten characters, each one convertible by CBool, or CBool
        ' throws. Character n sets _dq(n-1); for example "1000000000" sets only _dq0 to True.
        easyjxcfun._dq0 = CBool(Mid(easyjxcfun._dw(11), 1, 1))
        easyjxcfun._dq1 = CBool(Mid(easyjxcfun._dw(11), 2, 1))
        easyjxcfun._dq2 = CBool(Mid(easyjxcfun._dw(11), 3, 1))
        easyjxcfun._dq3 = CBool(Mid(easyjxcfun._dw(11), 4, 1))
        easyjxcfun._dq4 = CBool(Mid(easyjxcfun._dw(11), 5, 1))
        easyjxcfun._dq5 = CBool(Mid(easyjxcfun._dw(11), 6, 1))
        easyjxcfun._dq6 = CBool(Mid(easyjxcfun._dw(11), 7, 1))
        easyjxcfun._dq7 = CBool(Mid(easyjxcfun._dw(11), 8, 1))
        easyjxcfun._dq8 = CBool(Mid(easyjxcfun._dw(11), 9, 1))
        easyjxcfun._dq9 = CBool(Mid(easyjxcfun._dw(11), 10, 1))

        ' These columns are copied into named globals for other forms to read.
        easyjxcfun._yyyy = easyjxcfun._dw(5)
        easyjxcfun._yyyy0 = easyjxcfun._dw(8)
        easyjxcfun._kf = easyjxcfun._dw(9)
        easyjxcfun._ghs = easyjxcfun._dw(10)
        easyjxcfun._mm = easyjxcfun._dw(6)
        easyjxcfun._reg = easyjxcfun._dw(7)

    End Sub

    ''' <summary>
    ''' The query is built from pieces. Single quotes in the user name are doubled, and the typed
    ''' password enters the query only as its MD5 hash, so the stored pwd column must hold that
    ''' hash.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim s() As String
        Dim ss As String

        ReDim s(4)
        s(0) = "select id,name,un,pwd,zk,wd,bm,zw,lx,ck,q0,q1,q2,q3,q4,q5,q6,q7,q8,q9" & _
                    " from users where  un='"
        s(1) = Replace(TextBox1.Text, "'", "''")
        s(2) = "' and pwd='"
        s(3) = lstool.Encrypt_HashPassword(TextBox2.Text, "MD5")
        s(4) = "'"

        ss = String.Concat(s)
        easyjxcfun._users = lstool.SQL_Select_One_Record(ss, "0")

        ' An empty name column (index 1) is taken to mean that no user row matched.
        If easyjxcfun._users(1) = "" Then
            MsgBox("用户名或口令错误!", MsgBoxStyle.OkOnly)
            TextBox1.Focus()
        Else
            ' The user columns q0..q9 (indexes 10 to 19) land in _q1.._q10, shifted by one. _q0 is
            ' not read from the row; it is worked out below.
            easyjxcfun._userwd = easyjxcfun._users(5)
            easyjxcfun._userck = easyjxcfun._users(9)
            easyjxcfun._q0 = False
            easyjxcfun._q1 = easyjxcfun._users(10)
            easyjxcfun._q2 = easyjxcfun._users(11)
            easyjxcfun._q3 = easyjxcfun._users(12)
            easyjxcfun._q4 = easyjxcfun._users(13)
            easyjxcfun._q5 = easyjxcfun._users(14)
            easyjxcfun._q6 = easyjxcfun._users(15)
            easyjxcfun._q7 = easyjxcfun._users(16)
            easyjxcfun._q8 = easyjxcfun._users(17)
            easyjxcfun._q9 = easyjxcfun._users(18)
            easyjxcfun._q10 = easyjxcfun._users(19)   '可以查看经营数据

            ' The contact text shows the address and phone of the user's own branch, taken from
            ' the wd row with zl=0.
            Dim s2() As String
            s2 = lstool.SQL_Select_One_Record(("select dz,dh " & _
                                                         " from wd where zl=0" & _
                                                         " and dm=") & easyjxcfun._userwd, "0")

            easyjxcfun._wdlxfs = "地址：" & s2(0) & vbCrLf & "电话：" & s2(1)

            ' The branch with the lowest dm among zl=0 rows counts as the system branch. A user
            ' there who also has _q1 gets _q0. While _dq0 is set, only _q0 users pass the check
            ' below.
            ss = lstool.SQL_Select_One_Values(("select top 1 dm " & _
                    " from wd where zl=0" & _
                    " order by dm"), "0", True)

            If easyjxcfun._userwd = ss Then easyjxcfun._syswd = True
            If easyjxcfun._syswd And easyjxcfun._q1 Then easyjxcfun._q0 = True
            If easyjxcfun._q0 = False And easyjxcfun._dq0 = True Then
                MsgBox("暂时不允许登陆系统!")
            Else

                '***************************************************************
                '用户登陆成功后，更新登陆时间和登陆次数

                lstool.SQL_Update("update users set " & _
                    "cs=cs+1," & _
                    "rq='" & Now() & "' " & _
                    " where id=" & easyjxcfun._users(0), "0")


                ' The temp folder named by _tmpps is created before the main form opens.
                If Not IO.Directory.Exists(easyjxcfun._tmpps) Then MkDir(easyjxcfun._tmpps)
                easyjxcfun._ext = lstool.SQL_Select_Some_Records("select * from cp_ext", "0")

                Dim s1 As String
                ' s1 is the expected registration code. The machine code is encrypted with a key
                ' made from the first eight characters of run entry (0,5), passed through CHR_BH2X
                ' with length 8 and fill "0", and the result is formatted by CHR_RegFormat with 6.
                s1 = lstool.CHR_RegFormat(lstool.Encrypt(easyjxcfun._jqm, lstool.CHR_BH2X(Mid(easyjxcfun._easysoftrun(0, 5), 1, 8), 8, "0", "L")), 6)

                '****************************************************************

                '在线更新
                easyjxcfun._reged = True
                ' _reged starts True, and every check after this point can only clear it. In this
                ' path, an online answer of "0" clears both _reged and the stored reg column. Any
                ' network exception is swallowed so that login still continues to the local check.
                If easyjxcfun._seldalia Then
                    If My.Computer.Network.IsAvailable Then
                        Try
                            '检查是否可连接服务器
                            If My.Computer.Network.Ping(easyjxcfun._easysoftrun(0, 1)) Then
                                Dim sreg As String
                                sreg = lstool.GetHTMLPage("http://" & Trim(easyjxcfun._easysoftrun(0, 1)) & "/services/getreg.aspx?softid=" & easyjxcfun._easysoftrun(0, 5) & "&pc=" & easyjxcfun._jqm)

                                If sreg = "0" Then
                                    easyjxcfun._reged = False
                                    lstool.SQL_Update("update valdalor set reg=''", "0")
                                End If
                            End If
                        Catch ex As Exception
                            '避免网络断连接导致失败！
                        End Try
                    End If
                    Dim jbrs As String
                    ' The local check decrypts the stored reg column (_dw(7)) and compares it with
                    ' s1. Both this check and the online step must pass for _reged to stay True.
                    jbrs = lstool.Decrypt(easyjxcfun._dw(7), "&%!@?,:*")

                    If easyjxcfun._reged And s1 = jbrs Then
                        easyjxcfun._reged = True
                    Else
                        easyjxcfun._reged = False
                        Dim msgs As String
                        msgs = "软件尚未注册，欢迎注册使用本软件！"

                        ' Unregistered use keeps full rights only while cp has at most 15 rows. At
                        ' 16 rows or more, _q2.._q9 are cleared and the message adds that
                        ' registration is needed.
                        Dim rs As Integer
                        rs = lstool.SQL_Select_One_Values("select count(*) from cp", "0", True)
                        If rs > 15 Then
                            easyjxcfun._q2 = False
                            easyjxcfun._q3 = False
                            easyjxcfun._q4 = False
                            easyjxcfun._q5 = False
                            easyjxcfun._q6 = False
                            easyjxcfun._q7 = False
                            easyjxcfun._q8 = False
                            easyjxcfun._q9 = False
                            msgs = msgs & vbCr & "只有注册后，才允许处理业务数据！"
                        End If
                        MsgBox(msgs)
                    End If
                End If

                ' In this path, ext2 (_dw(13)) holds the member uid, user name and password,
                ' encrypted and comma-separated. The online lookup runs only when the network is
                ' available and tstybcincom() returns 2.
                If easyjxcfun._seldalia = False Then
                    If easyjxcfun._dw(13) <> "" Then
                        easyjxcfun._hy = lstool.CHR_STR2ARRAY(lstool.Decrypt(easyjxcfun._dw(13), "&%!@?,:*"), ",")
                        If My.Computer.Network.IsAvailable And tstybcincom() = 2 Then
                            Dim surl As String
                            Dim s4() As String
                            surl = "http://www.syvevo.com/services/user_get.php?uid=" & easyjxcfun._hy(0) & "&un=" & lstool.CHR_UrlEncode(easyjxcfun._hy(1), 1) & "&pwd=" & lstool.CHR_UrlEncode(easyjxcfun._hy(2), 1)
                            ss = Trim((lstool.GetHTMLPage(surl) & ""))
                            '处理
                            Dim sds As New System.Data.DataSet
                            ' The member service returns XML. Any parsed table counts as a valid
                            ' member, and the login-marking call is then made. Field 6 is stored
                            ' encrypted as reg2, both in the database and in _dw(21), so the date
                            ' check below sees the fresh value.
                            sds = lstool.DataSet_Create_FromXMLString(ss)
                            If sds.Tables.Count <> 0 Then
                                surl = "http://www.syvevo.com/services/user_set_login.php?uid=" & easyjxcfun._hy(0)
                                ss = Trim((lstool.GetHTMLPage(surl) & ""))
                                '存盘
                                s4 = lstool.DataSet2Array(sds)
                                lstool.SQL_Update("update valdalor set reg2='" & lstool.Encrypt(s4(6), "&%!@?,:*") & "'", "0")
                                easyjxcfun._dw(21) = lstool.Encrypt(s4(6), "&%!@?,:*")
                                If s4(6) = "" Then
                                    easyjxcfun._reged = False
                                Else
                                    ' These fields are compared as strings, so the ordering is
                                    ' right only when both values share the same sortable format.
                                    If s4(6) < s4(7) Then   '已超过期限
                                        lstool.SQL_Update("update valdalor set reg2=''", "0")
                                        easyjxcfun._dw(21) = ""
                                        easyjxcfun._reged = False
                                        MsgBox("软件已超过期限，请联系www.syvevo.com为您延长使用限期！")
                                    End If
                                    ' A field 3 that differs from this machine's _jqm clears the
                                    ' reg column in the database.
                                    If s4(3) <> easyjxcfun._jqm Then
                                        lstool.SQL_Update("update valdalor set reg=''", "0")
                                    End If
                                End If
                            Else
                                easyjxcfun._reged = False
                                MsgBox("www.syvevo.com网上会员不存在，或会员密码出错！")
                            End If
                        End If
                    Else
                        easyjxcfun._reged = False
                    End If

                    ' The date check runs whether or not the online step ran. reg2 must decrypt to
                    ' a valid date that is not before today. A past date clears reg2 in the
                    ' database and in _dw(21), and clears _reged.
                    If easyjxcfun._dw(21) = "" Then
                        easyjxcfun._reged = False
                    Else
                        Dim s5 As String
                        s5 = lstool.Decrypt(easyjxcfun._dw(21), "&%!@?,:*")
                        If Not IsDate(s5) Then
                            easyjxcfun._reged = False
                        Else
                            Dim sd As Date
                            sd = CDate(s5)

                            If sd.Date < Now.Date Then
                                lstool.SQL_Update("update valdalor set reg2=''", "0")
                                easyjxcfun._dw(21) = ""
                                easyjxcfun._reged = False
                                MsgBox("软件已超过期限，请联系www.syvevo.com为您延长使用限期！")
                            End If
                        End If

                    End If


                    Dim s3 As String
                    s3 = easyjxcfun._dw(7)
                    ' This path encrypts s1 and compares the result with the stored reg column,
                    ' while the other path decrypts the stored value instead. On failure, the rule
                    ' of more than 15 cp rows again clears _q2.._q9, and the reg column is
                    ' blanked.
                    If easyjxcfun._reged And lstool.Encrypt(s1, "&%!@?,:*") = s3 Then
                        easyjxcfun._reged = True
                    Else
                        easyjxcfun._reged = False
                        Dim msgs As String
                        msgs = "软件尚未注册，欢迎注册使用本软件！"

                        Dim rs As Integer
                        rs = lstool.SQL_Select_One_Values("select count(*) from cp", "0", True)
                        If rs > 15 Then
                            easyjxcfun._q2 = False
                            easyjxcfun._q3 = False
                            easyjxcfun._q4 = False
                            easyjxcfun._q5 = False
                            easyjxcfun._q6 = False
                            easyjxcfun._q7 = False
                            easyjxcfun._q8 = False
                            easyjxcfun._q9 = False
                            msgs = msgs & vbCr & "只有注册后，才允许处理业务数据！"
                        End If
                        lstool.SQL_Update("update valdalor set reg=''", "0")
                    End If
                End If


                '************************************************************************
                '日期检查

                If easyjxcfun._yyyy = "" Then
                    easyjxcfun._q2 = False
                    easyjxcfun._q3 = False
                    easyjxcfun._q4 = False
                    easyjxcfun._q5 = False
                    easyjxcfun._q6 = False
                    easyjxcfun._q7 = False
                    easyjxcfun._q8 = False
                    easyjxcfun._q9 = False
                End If

                '设置功能标志
                easyjxcfun._usersf = 0
                ' The weights 1, 3, 5 and 11 give a different sum for each combination of the four
                ' feature groups. For example, _q3 with _q8 gives 6, and all four groups give 20.
                If easyjxcfun._q3 Or easyjxcfun._q4 Then easyjxcfun._usersf = easyjxcfun._usersf + 1  '进销存处理
                If easyjxcfun._q5 Or easyjxcfun._q6 Or easyjxcfun._q7 Then easyjxcfun._usersf = easyjxcfun._usersf + 3  '编辑商店信息
                If easyjxcfun._q8 Then easyjxcfun._usersf = easyjxcfun._usersf + 5  '编辑网店信息
                If easyjxcfun._q10 Then easyjxcfun._usersf = easyjxcfun._usersf + 11  '通知

                ' The login form is hidden rather than closed, and the main form and the welcome
                ' form are then opened.
                Me.Hide()

                Dim frm As New EasyJXC
                frm.Show()

                Dim fm_welcome As New welcome
                fm_welcome.Show()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Cancel ends the application without any further checks.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' help.chm is opened by file name, resolved against the current working directory.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim p As New System.Diagnostics.Process()
        p.StartInfo.FileName = "help.chm"
        p.Start()
    End Sub
End Class

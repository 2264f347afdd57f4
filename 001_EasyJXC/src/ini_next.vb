' Moves the system's processing period forward one month, or at December into January of the next
' year. On load it shows today's date and the current period held in easyjxcfun. The button writes
' the new period into valdalor. At year end it also creates empty jxc, wlz and szz tables for the
' new year if none exist, then seeds wlz with opening balances from the old year. The user is told
' to restart afterwards.
Imports LS_CS
Public Class ini_next

    Private Sub ini_next_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = easyjxcfun._icon

        Label1.Text = "今天日期：" & Now.Date() & vbCrLf & "当前系统处理期间为：" & easyjxcfun._yyyy & "年" & easyjxcfun._mm & "月"
        If easyjxcfun._mm = "12" Then
            Button1.Text = "结转至下年"
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If easyjxcfun._mm <> "12" Then
            ' The next month number is passed to CHR_BH2X with width 2 and fill "0"; for example,
            ' "03" becomes "4" before that call.
            Dim nextmm As String = easyjxcfun.lstool.CHR_BH2X(CStr(CDbl(easyjxcfun._mm) + 1), 2, "0", "L")
            easyjxcfun.lstool.SQL_Update("update valdalor set mm='" & nextmm & "'", "0")
            MsgBox("结转成功。请退出系统后重新进入！")
            Exit Sub
        End If

        Dim nextyyyy As String = CStr(CDbl(easyjxcfun._yyyy) + 1)
        easyjxcfun.lstool.SQL_Update("update valdalor set yyyy='" & nextyyyy & "' ,mm='01'", "0")
        Dim isnext As String = ""
        ' When _net is 3, existence is checked in msysobjects; otherwise it is checked in
        ' sys.tables. Only the jxc table is looked for.
        Select Case easyjxcfun._net
            Case 3
                isnext = easyjxcfun.lstool.SQL_Select_One_Values("SELECT [name] FROM(msysobjects) WHERE [name]='jxc" & nextyyyy & "'", "0", True)
            Case Else
                isnext = easyjxcfun.lstool.SQL_Select_One_Values("SELECT name FROM sys.tables WHERE name='jxc" & nextyyyy & "'", "0", True)
        End Select
        If isnext = "" Then
            ' The condition 1=2 copies each table's columns with no rows.
            easyjxcfun.lstool.SQL_Update("select * into jxc" & nextyyyy & " from jxc where 1=2", "0")
            easyjxcfun.lstool.SQL_Update("select * into wlz" & nextyyyy & " from wlz where 1=2", "0")
            easyjxcfun.lstool.SQL_Update("select * into szz" & nextyyyy & " from szz where 1=2", "0")
        End If
        ' Earlier m=0 rows are removed so that running this again does not duplicate opening
        ' balances.
        easyjxcfun.lstool.SQL_Update("delete from wlz" & nextyyyy & " where m=0", "0")
        ' Each wd/dw pair's summed yg becomes both jf and yg of one m=0 row. Pairs that net to
        ' zero are skipped.
        easyjxcfun.lstool.SQL_Update("insert into wlz" & nextyyyy & "(m,wd,dw,jf,df,yg) select m,wd,dw,j,d,y from (" & _
        "SELECT 0 AS m, wd, dw, sum(yg) AS j, 0 AS d, sum(yg) AS y FROM wlz" & easyjxcfun._yyyy & " GROUP BY wd, dw" & _
        ") where y<>0", "0")

        easyjxcfun.lstool.SQL_Update("update wlz" & nextyyyy & " set bh=' ',zffs=' ',bz='期初结存',lr='系统',rq='" & Now() & "' where m=0", "0")

        MsgBox("结转成功。请退出系统后重新进入！" & vbCrLf & "请重新盘点您各门店的资金（现金银行存款等）合计余额，并在期初数据维护功能里重新设置。")

    End Sub
End Class

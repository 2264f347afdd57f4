' Holds the session state shared across the program: login unit, operator role and permission
' flags, accounting period, print settings and a shared `lstool` helper. Alongside that state are
' inventory and printing routines. `cbjs_rk` and `cbjs_ck` keep one weighted-average cost row per
' warehouse and product in cp_my, and `cbjs_djANDjg` prices an outgoing quantity from that row
' without writing. `pntpz` reads a document's header, counterparty, store and totals from the year
' tables picked by the document number and fills a label array. It then builds one paged detail
' query per page and calls `pntpz1` for each page; `pntpz1` copies the workbook template, fills it
' through Excel automation and previews or prints it. The printing path reads `_dw`, `_usersf`,
' `_net`, `_tmpps`, `_PrintPreview`, `_reged`, `_seldalia` and `_dq4`, so these must be set before
' a document is printed.
Imports Microsoft.VisualBasic.FileIO
Imports system.io
Imports System.Drawing
Imports System.data
Imports System.data.oledb
Imports LS_CS
Module easyjxcfun
    ''' <summary>
    ''' Shared helper instance; every routine below goes through it for SQL reads and writes, tree
    ''' building, page fetching and killing processes.
    ''' </summary>
    Public lstool As New LS_CS.LSFun ' LS_CS类

    Public _syswd As Boolean = False        '系统维护状态
    Public _jqm As String           '机器码
    Public _reged As Boolean = False         '系统是否获取过正式授权号
    Public _reg As String           '授权码
    ''' <summary>
    ''' Chooses the SQL form used for paged detail queries in pntpz: the value 3 uses the bracketed
    ''' derived-table form, and any other value uses a #tmp1 temporary table.
    ''' </summary>
    Public _net As Integer
    Public _hy() As String          '单位行业
    Public _users() As String           '操作员名称
    Public _seldalia As Boolean         '页脚显示哪个网站的信息
    Public _q0, _q1, _q2, _q3, _q4 As Boolean       '操作员权限
    Public _q5, _q6, _q7, _q8, _q9, _q10 As Boolean         '操作员权限
    ''' <summary>
    ''' _dq4 is read when printing codes H and I: when it is True, unit price, amount and the
    ''' document total amount are blanked.
    ''' </summary>
    Public _dq0, _dq1, _dq2, _dq3, _dq4 As Boolean      '区域操作权限
    Public _dq5, _dq6, _dq7, _dq8, _dq9, _dq10 As Boolean       '区域操作权限
    Public _userwd As Integer            '用户当前所在门店
    Public _userck As Integer           '用户所在仓库
    ''' <summary>
    ''' The printing routines treat the value 5 as a role that may not see prices or amounts, except
    ''' on documents coded C, D, E, F, H or I.
    ''' </summary>
    Public _usersf As Integer           '操作员身份（其值大于1）
    Public _yyyy As String          '系统年份
    Public _yyyy0 As String         '系统年份（数据帐套）
    Public _mm As String            '系统月份（数据帐套）
    Public _PrintPreview As Boolean = True      '打印前是否先预览
    Public _kf As String         ' 用户所在公司/分公司/零售点/ 名称（开发商）
    Public _ghs As String        '商品供货商
    Public _wdlxfs As String            '获取仓库或门店的联系方式
    ''' <summary>
    ''' Folder prefix for the workbook copy made by pntpz1; it ends with a backslash so the file
    ''' name can be appended directly.
    ''' </summary>
    Public _tmpps As Object = "c:\temp\"
    Public _easysoftrun(,) As String        '记录联网授权,  单位代码,单位名称,地址,电话,手机,授权次数
    Public _endrq As Date
    Public _ext(,) As String

    Public _cfg(,) As String
    Public _dw() As String              '登录的单位资料
    Public _icon As Icon


    ''' <summary>
    ''' 网络连接检测
    ''' </summary>
    ''' <returns>返回0表示无网络,返回1表示有网络，返回2则表示可以从服务器下载到tst.php中内容</returns>
    ''' <remarks></remarks>
    Public Function tstybcincom() As Integer
        ' The result starts at 0, becomes 1 as soon as the network is reported available, and is
        ' raised to 2 only when the fetched text is numeric and equals 1. Any exception is
        ' swallowed, so a failed fetch leaves 1.
        Dim rtn% = 0
        If My.Computer.Network.IsAvailable Then             '如果计算机网络可用
            rtn = 1
            Try
                Dim url$ = "http://www.syvevo.example/services/tst.php"
                ' Appending "" turns a Nothing result into an empty string before Trim, which then
                ' fails IsNumeric and keeps the result at 1.
                Dim s$ = Trim(lstool.GetHTMLPage(url) & "")        '获取服务器上文件内容
                If IsNumeric(s) Then
                    If s = 1 Then rtn = 2
                End If
            Catch ex As Exception
            End Try
        End If
        Return rtn
    End Function

    '以一个表生成一个treeView
    '参数:zl--类别    
    Public Sub CreateTreeView(ByVal zl As Integer)
        ' zl is an integer, so it is concatenated without quotes; only rows of that category are
        ' loaded.
        Dim str As String = "select id,mc from dm_tree where zl=" & zl       ' sql语名
        Dim TreeView1 As New TreeView()
        ' The helper nests nodes by the fatherid column, starting from root value 0; the TreeView
        ' is never shown and only serves as a container for the XML export.
        Call lstool.TreeView_CreatFromTable(TreeView1.Nodes, str, "fatherid", 0)   '生成树
        ' Category 0 is written to cpdm.xml; any other category is written to dq.xml.
        Dim f As String = IIf(zl = 0, "cpdm.xml", "dq.xml")
        Call lstool.TreeView2XMLFile(TreeView1, f)            '生成xml文件
    End Sub

    ' 库存成本结算(入库)
    ' ck:仓库代码
    '  cpdm:产品编号
    '  mysl:每一笔的数量
    ' mydj:每一笔的进价
    '  myjg：mysl*mydj
    Public Sub cbjs_rk(ByVal ck As Integer, ByVal cpdm As String, _
                                                ByVal mysl As Decimal, ByVal mydj As Decimal, _
                                                ByVal myjg As Decimal)

        Dim f As String()
        ' cp_my holds one stock row per warehouse and product, with quantity, unit cost and
        ' amount; quotes in the product code are doubled before it is embedded.
        f = lstool.SQL_Select_One_Record("select id,kcsl,kcdj,kcjg from cp_my where  ck=" & _
                                ck & " and cpdm='" & Replace(cpdm, "'", "''") & "'", "0")
        Dim s As String = ""
        Dim sl, jg, dj As Decimal
        ' An empty id means no stock row exists yet, so the receipt is inserted as the opening
        ' quantity, price and amount exactly as passed.
        If f(0) = "" Then
            s = "insert into cp_my(ck,cpdm,kcsl,kcdj,kcjg) values(" & ck & ",'" & _
                Replace(cpdm, "'", "''") & "'," & mysl & "," & mydj & "," & myjg & ")"
        Else
            ' Weighted average, for example: stock 10 worth 100 plus a receipt of 5 worth 60 gives
            ' quantity 15, amount 160 and unit cost 160/15 ≈ 10.6667.
            sl = CDbl(f(1)) + mysl                          ' 汇总每一笔的数量
            jg = CDbl(f(3)) + myjg                          ' 汇总金额
            dj = CDec(f(2))
            ' When the quantity nets to zero, the previous unit cost is kept, so there is no
            ' division by zero.
            If sl <> 0 Then dj = jg / sl
            s = "update cp_my set kcsl=" & sl _
                & ",kcdj=" & dj _
                & ",kcjg=" & jg _
                & " where id=" & f(0)
        End If
        lstool.SQL_Update(s, "0")
    End Sub

    ' 库存成本结算(出库)
    ' ck:仓库代码
    '  cpdm:产品编号
    '  mysl:每一笔的数量
    Public Sub cbjs_ck(ByVal ck As Integer, ByVal cpdm As String, _
                                                ByVal mysl As Decimal)

        Dim f As String()
        f = lstool.SQL_Select_One_Record("select id,kcsl,kcdj,kcjg from cp_my where  ck=" & _
                                ck & " and cpdm='" & Replace(cpdm, "'", "''") & "'", "0")
        Dim s As String = ""
        Dim sl, jg, dj As Decimal
        ' An issue for a product with no cp_my row in that warehouse changes nothing.
        If f(0) <> "" Then
            sl = CDbl(f(1)) - mysl                          ' 汇总每一笔的数量
            dj = CDec(f(2))
            ' The amount drops by quantity times the current unit cost. For example, with stock 15
            ' worth 160 at 10.6667, issuing 5 leaves amount ≈ 106.67 and quantity 10, so the unit
            ' cost stays about the same.
            jg = CDbl(f(3)) - mysl * dj                     ' 出库不用计算金额
            ' The unit cost is re-derived from the remaining amount. At zero quantity the old cost
            ' is kept, and kcjg keeps whatever difference remains.
            If sl <> 0 Then dj = jg / sl
            s = "update cp_my set kcsl=" & sl _
                & ",kcdj=" & dj _
                & ",kcjg=" & jg _
                & " where id=" & f(0)
            lstool.SQL_Update(s, "0")
        End If
    End Sub
    '计算单价和金额
    Public Function cbjs_djANDjg(ByVal ck As Integer, ByVal cpdm As String, _
                                                ByVal mysl As Decimal) As System.Array
        ' Index 0 is the unit cost and index 1 is the amount; both stay 0 when the product has no
        ' stock row in that warehouse.
        Dim djjg(1) As Decimal
        djjg(0) = 0                                                         '单价
        djjg(1) = 0                                                         '金额
        Dim f() As String = lstool.SQL_Select_One_Record("select id,kcsl,kcdj,kcjg from cp_my where  ck=" & _
                                ck & " and cpdm='" & Replace(cpdm, "'", "''") & "'", "0")
        If f(0) <> "" Then
            djjg(0) = CDec(f(2))
            djjg(1) = mysl * CDbl(f(2))
            ' When the requested quantity equals the whole nonzero stock, the stored total is
            ' returned instead of quantity times cost. For example, stock 3 worth 10 at cost
            ' 3.3333 returns 10 rather than 9.9999, so issuing everything clears the full amount.
            If CDbl(f(1)) <> 0 And mysl = CDbl(f(1)) Then djjg(1) = CDec(f(3))
        End If
        Return djjg
    End Function


    ''' <summary>
    ''' 生成凭证单的对象函数
    ''' </summary>
    ''' <param name="pzh">凭证号码</param>
    ''' <remarks></remarks>
    Public Sub pntpz(ByVal pzh As String)                         '可能在进销存处调用
        ' The first character of the document number is the document code, and characters 5 to 8
        ' give the year suffix that selects the jxc and wlz tables.
        Dim sjk As String = Mid(pzh, 5, 4)                          ' 年份
        Dim dm As String = Mid(pzh, 1, 1)
        Dim pzhSql As String = Replace(pzh, "'", "''")
        Dim h As Integer                            '使用模板的行数
        ' h is the number of detail rows per page in the template for this code. h0 = h + 6 is the
        ' footer row after h rows are inserted below the four header rows, and h0 - 1 is the
        ' subtotal row.
        h = lstool.SQL_Select_One_Values("select h from dj_pnt where dm='" & Replace(dm, "'", "''") & "'", "0", True)
        Dim h0 As Integer = h + 6

        Dim rows As Integer = lstool.SQL_Select_One_Values("select count(id) from jxc" & sjk & " where  bh='" & pzhSql & "'", "0", True)
        Dim sql As String = ""
        Dim sql1 As String
        Dim l1 As Integer
        ' Page count rounds up. For example, 25 detail rows with h = 10 gives Int(2.5) = 2 plus 1
        ' for the remainder, so 3 pages; 0 rows gives 0 pages and nothing is printed.
        l1 = Int(rows / h)        ' 可能有几页
        If rows Mod h <> 0 Then l1 = l1 + 1         ' 去掉小数部分多加1页

        ' Header fields by index: 0 store, 1 warehouse, 2 counterparty code, 3 date, 4 to 6 the
        ' three staff names, 7 sx, 8 source document number.
        Dim jxc As String() = lstool.SQL_Select_One_Record("select top 1 wd,ck,dw,rq,ry1,ry2,ry3,sx,ydj from jxc" & sjk & " where   bh='" & pzhSql & "'", "0")
        Dim dw As String() = lstool.SQL_Select_One_Record("select dm,dwmc,dz,dh from dw where   dm='" & jxc(2) & "'", "0")
        Dim md As String() = lstool.SQL_Select_One_Record("select mc,dz,dh from wd where zl=0 and  dm=" & jxc(0) & "", "0")
        ' Document totals: z(0) and z(1) sum the quantity and amount columns with suffix 0, and
        ' z(2) and z(3) sum those with suffix 1.
        Dim z As String() = lstool.SQL_Select_One_Record("select sum(sl0) as sla,sum(jg0) as jga,sum(sl1) as slb,sum(jg1) as jgb from jxc" & sjk & " where bh='" & pzhSql & "' group by bh", "0")        '总数量 ,合计金额 
        ' Label array handed to pntpz1: column 0 mostly holds captions and column 1 values. Row 1
        ' is the title, 8 the signature line, 9 the totals, 10 the two contact lines and 11 the
        ' settlement text.
        Dim pj(,) As String = New String(11, 1) {}

        pj(0, 1) = _dw(1)                           '单位名称
        pj(2, 0) = "门店"
        pj(2, 1) = md(0)                            ' 门店名称

        pj(3, 0) = "仓库"
        pj(3, 1) = lstool.SQL_Select_One_Values("select mc from wd where zl=1 and dm=" & jxc(1), "0", True)           ' 仓库编号
        pj(4, 0) = "编号"
        pj(4, 1) = pzh                              ' 凭证编号(单据编号)
        pj(5, 1) = dw(1)                            '对方单位名称
        pj(6, 1) = jxc(8)                            '源单号
        pj(7, 1) = jxc(3)                            '业务日期=制单时日期，可更改
        pj(9, 0) = z(0)
        pj(9, 1) = z(1)
        ' InStr returns a position, and any nonzero value counts as True. Codes K, L, M and Y
        ' total the suffix-1 columns, the same set that sets wdck to "1" below.
        If InStr("KLMY", dm) Then
            pj(9, 0) = z(2)
            pj(9, 1) = z(3)                         ' 1代表数量1(标准数量) ，2代表数量2，3代表数量3
        End If
        If _usersf = 5 AndAlso InStr("CDEFHI", dm) = 0 Then pj(9, 1) = "0"       ' 盘存的金额隐藏
        pj(10, 0) = "联系：" & md(1) & "  " & md(2)

        pj(10, 1) = dw(2) & "  " & dw(3)
        pj(11, 0) = ""                              ' 备注
        Dim jDesc As String = ""                    ' 结算描述
        ' Settlement figures from the wlz table exist for codes A, B, K, L and M. For B and L the
        ' first four values are printed with their sign flipped, while the outstanding amount is
        ' printed as stored.
        If InStr("ABKLM", dm) Then
            Dim z1() As String = lstool.SQL_Select_One_Record("select hk,zk,jf,df,yg from wlz" & sjk & " where   bh='" & pzhSql & "'", "0")          ' 结算方式
            If dm = "A" Then
                jDesc = "货款：" & z1(0) & "  折扣：" & z1(1) & "  应付：" & z1(2) & "  实付：" & z1(3) & "  欠款：" & z1(4)
            End If
            If dm = "B" Then
                jDesc = "货款：" & -z1(0) & "  折扣：" & -z1(1) & "  应退：" & -z1(2) & "  实退：" & -z1(3) & "  欠款：" & z1(4)
            End If
            If dm = "K" Then
                jDesc = "货款：" & z1(0) & "  折扣：" & z1(1) & "  应收：" & z1(2) & "  实收：" & z1(3) & "  欠款：" & z1(4)
            End If
            If dm = "L" Then
                jDesc = "货款：" & -z1(0) & "  折扣：" & -z1(1) & "  应退：" & -z1(2) & "  实退：" & -z1(3) & "  欠款：" & z1(4)
            End If
            If dm = "M" Then
                jDesc = "货款：" & z1(0) & "  折扣：" & z1(1) & "  应收：" & z1(2) & "  实收：" & z1(3) & "  欠款：" & z1(4)
            End If

        End If
        ' This replaces any settlement text for role 5, so the total row never shows payment
        ' figures to that role.
        If _usersf = 5 AndAlso InStr("CDEFHI", dm) = 0 Then jDesc = "注：单价、金额、货款收付未打印输出"
        pj(11, 0) = jDesc
        ' Suffix of the quantity, price and amount columns read per line: "0" by default, and "1"
        ' for K, L, Y and M.
        Dim wdck As String = "0"                    ' 作为门店和仓库
        ' Sets the title, captions and signature line per document code; a code not listed leaves
        ' the title and those captions empty.
        Select Case dm
            Case "A"
                pj(1, 1) = "采购入库单"
                pj(5, 0) = "供货商"
                pj(6, 0) = "源单号"
                pj(7, 0) = "采购日期"
                pj(8, 1) = "采购：" & jxc(4) & "   收货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "B"
                pj(1, 1) = "采购退库单"
                pj(5, 0) = "供货商"
                pj(6, 0) = "源单号"
                pj(7, 0) = "退货日期"
                pj(8, 1) = "经办：" & jxc(4) & "   发货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "C"
                pj(1, 1) = "调拔出库单"
                pj(5, 0) = " "
                pj(5, 1) = " "
                pj(6, 0) = "源单号"
                pj(7, 0) = "出库日期"
                pj(8, 1) = "经办：" & jxc(4) & "   发货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "D"
                pj(1, 1) = "调拔入库单"
                pj(5, 0) = " "
                pj(5, 1) = " "
                pj(6, 0) = "源单号"
                pj(7, 0) = "入库日期"
                pj(8, 1) = "经办：" & jxc(4) & "   收货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "E"
                pj(1, 1) = "盘存调库单"
                pj(5, 0) = " "
                pj(5, 1) = " "
                pj(6, 0) = "源单号"
                pj(7, 0) = "盘存日期"
                pj(8, 1) = "经办：" & jxc(4) & "   库管：" & jxc(5) & "   记帐：" & jxc(6)
            Case "F"
                pj(1, 1) = "拆分重组单"
                pj(5, 0) = " "
                pj(5, 1) = " "
                pj(6, 0) = "源单号"
                pj(7, 0) = "处理日期"
                pj(8, 1) = "经办：" & jxc(4) & "   库管：" & jxc(5) & "   记帐：" & jxc(6)
            Case "G"
                pj(1, 1) = "商品期初结存表"
                pj(5, 0) = " "
                pj(5, 1) = " "
                pj(6, 0) = ""
                pj(6, 1) = ""
                pj(7, 0) = "记帐日期"
                pj(8, 1) = "记帐：" & jxc(6)              ' 日期不变
            Case "H"
                pj(1, 1) = "商品借入单"
                pj(5, 0) = "对方单位"
                pj(6, 0) = "源单号"
                pj(7, 0) = "借入日期"
                pj(8, 1) = "采购：" & jxc(4) & "   收货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "I"
                pj(1, 1) = "商品借出单"
                pj(5, 0) = "对方单位"
                pj(6, 0) = "源单号"
                pj(7, 0) = "借入日期"
                pj(8, 1) = "经办：" & jxc(4) & "   发货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "K"                '销售业务
                wdck = "1"
                pj(1, 1) = "销售出库单"
                pj(5, 0) = "客户"
                pj(6, 0) = "地址"
                pj(7, 0) = "销售日期"
                pj(8, 1) = "业务：" & jxc(4) & "   发货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "L"                '销售退货
                wdck = "1"
                pj(1, 1) = "销售退货单"
                pj(5, 0) = "客户"
                pj(6, 0) = "地址"
                pj(7, 0) = "退货日期"
                pj(8, 1) = "业务：" & jxc(4) & "   收货：" & jxc(5) & "   记帐：" & jxc(6)
            Case "X"
                pj(1, 1) = "采购计划单"
                pj(5, 0) = " "
                pj(5, 1) = " "
                pj(6, 0) = "源单号"
                pj(7, 0) = "制单日期"
                pj(8, 1) = "制单：" & jxc(4) & "   主管：" & jxc(5) & "   记帐：" & jxc(6)
            Case "Y"
                wdck = "1"
                pj(1, 1) = "商品报价单"
                pj(5, 0) = "客户"
                pj(6, 0) = "地址"
                pj(7, 0) = "报价日期"
                pj(8, 1) = "业务：" & jxc(4) & "   主管：" & jxc(5) & "   记帐：" & jxc(6)
            Case "M"                '销售业务 
                wdck = "1"
                pj(1, 1) = "POS销售单"
                pj(5, 0) = "客户"
                pj(6, 0) = "地址"
                pj(7, 0) = "销售日期"
                pj(7, 1) = jxc(3)                            '业务日期=制单时日期，可更改
                pj(8, 1) = "业务：" & jxc(4) & "   收银：" & jxc(5) & "   记帐：" & jxc(6)
        End Select

        ' 生成SQL---按页生成
        For j = 1 To l1                '循环页数
            sql1 = ""

            '选择哪个字段
            Select Case _net
                ' Wraps the detail join as a derived table in bracket-and-dot form, and excludes
                ' earlier pages' ids by querying the year table directly.
                Case 3          '电子工作表
                    Dim tmp1 As String = "select jxc" & sjk & ".id,dm,mc,xh,jldw, sl" & wdck & " as sl,dj" & wdck & " as dj,jg" & wdck & " as jg,jxc" & sjk & ".bz  from jxc" & sjk & ",cp" _
                        & " where   bh='" & pzhSql & "' and dm=cp"
                    If j = 1 Then
                        sql = "SELECT TOP " & h & " * FROM [" & tmp1 & "]. AS a"
                    Else                                             '循环生成sql语句
                        sql = "SELECT TOP " & h & " * FROM [" & tmp1 & "]. AS a WHERE a.id not in(SELECT top " & h * (j - 1) & " jxc" & sjk & ".id FROM jxc" & sjk & " where bh='" & pzhSql & "')"
                    End If
                Case Else
                    ' Copies the page's detail rows into #tmp1, then selects from it in the same
                    ' batch, separated by vbCr. Each page's batch rebuilds the temporary table.
                    Dim tmp1 As String = "select jxc" & sjk & ".id,dm,mc,xh,jldw, sl" & wdck & " as sl,dj" & wdck & " as dj,jg" & wdck & " as jg,jxc" & sjk & ".bz  into #tmp1 from jxc" & sjk & ",cp" _
                         & " where   bh='" & pzhSql & "' and dm=cp"
                    If j = 1 Then
                        sql1 = tmp1
                        sql = sql1 & vbCr & "SELECT TOP " & h & " * FROM #tmp1"
                    Else                                             '循环生成sql语句
                        sql1 = tmp1
                        sql = sql1 & vbCr & "SELECT TOP " & h & " * FROM #tmp1 where id not in(select top " & h * (j - 1) & " id from #tmp1)"
                    End If
            End Select
            ' Passes the page number, the page count as a string, the page query, the footer row,
            ' the total detail count and the shared label array.
            Call pntpz1(pzh, j, CStr(l1), sql, h0, rows, pj)                      '单个打印 
        Next
    End Sub

    '对单张凭证单处理
    Public Sub pntpz1(ByVal pzh As String, ByVal j As Integer, ByVal z As String, _
                      ByVal sql As String, ByVal h0 As Integer, ByVal h1 As Integer, _
                      ByVal pj As System.Array)         '比如B14那行的行号等
        ' Each page ends Excel processes and overwrites the same copy file, so pages are produced
        ' one after another, never side by side.
        lstool.PC_KillProcess("excel")                          ' 强制退出excel
        Dim ln As String = _tmpps & "dj_pnt.xls"          ' 副本
        Dim lm As String = "dj.pnt"                  ' 模板文件位置
        Dim parmDates(,) As String      '参数表
        Dim ds As Integer                               'parmDates的行数0开始
        Dim bz As String                'money的币种，比如如采购的是港币或其他，那么就要express
        Dim dm As String                        '单据代码
        Dim bdm As Integer          '本单位代码，
        Dim zjs As Decimal = 0, zje As Decimal = 0        'SUM总数，总金额
        Dim rownumber As Integer
        Dim dn As Decimal, dj As Decimal, jg As Decimal         '第二行 1数量，单价，金额
        Dim zr As String                '合计:小计：总计：
        Dim excelapp As Excel.Application
        Dim excelwb As Excel.Workbook
        Dim excelws As Excel.Worksheet
        Dim strFileName As String
        ' 0--- sql语句
        ' 1--- 页数
        ' 2--- 附加参数表(单号)
        If Dir(lm, vbDirectory) = "" Then
            MsgBox(lm & "不存在！系统不能继续进行。")
            Exit Sub
        End If
        FileCopy(lm, ln)                                '复制模板文件

        excelapp = New Excel.ApplicationClass()
        With excelapp
            ' With alerts off, Save and Close below run without prompts.
            .DisplayAlerts = False
            .Caption = ""                '  strFileName同名caption,在工作本这就不出现了
            .Visible = False
        End With

        excelwb = excelapp.Workbooks.Open(ln)
        excelws = excelwb.Worksheets.Item(1)                  ' 获取第一工作表         
        ' Header cells are filled from pj: row 1 holds the unit name, store and counterparty; row
        ' 2 the address, document title and warehouse; row 3 the source number, date and number
        ' caption.
        excelws.Cells(1, 3).Value = pj(0, 1)                            ' 单位名称
        excelws.Cells(1, 7).Value = pj(2, 0)                            ' 标题栏
        excelws.Cells(1, 8).Value = pj(2, 1)
        excelws.Cells(1, 1).Value = pj(5, 0)
        excelws.Cells(1, 2).Value = pj(5, 1)              ' 对方单位
        excelws.Cells(2, 2).Value = pj(10, 1)          ' 对方地址电话
        excelws.Cells(2, 3).Value = pj(1, 1)                            ' 业务类型
        excelws.Cells(2, 7).Value = pj(3, 0)
        excelws.Cells(2, 8).Value = pj(3, 1)
        excelws.Cells(3, 1).Value = pj(6, 0)
        excelws.Cells(3, 2).Value = pj(6, 1)
        excelws.Cells(3, 3).Value = pj(7, 0) & "：" & pj(7, 1)                    ' 业务日期
        excelws.Cells(3, 7).Value = pj(4, 0)

        dm = Mid(pzh, 1, 1)

        ' Result columns follow the select order: 0 id, 1 code, 2 name, 3 model, 4 unit, 5
        ' quantity, 6 price, 7 amount, 8 remark; ds is the last row index.
        parmDates = lstool.SQL_Select_Some_Records(sql, "0")
        ds = parmDates.GetUpperBound(0)
        rownumber = 4

        For i = 0 To ds
            rownumber = rownumber + 1
            ' Detail rows are inserted from row 5 downward, pushing the template's subtotal and
            ' footer rows down.
            excelws.Rows(rownumber).Insert
            excelws.Cells(rownumber, 1).Value = parmDates(i, 1)                 ' 代码----商品
            excelws.Cells(rownumber, 2).Value = parmDates(i, 2)                 ' 名称
            excelws.Cells(rownumber, 3).Value = parmDates(i, 3)                 ' 型号
            excelws.Cells(rownumber, 4).Value = parmDates(i, 4)                 ' 单位

            dn = parmDates(i, 5)                    ' 下面三个几个安要求不能相加
            dj = parmDates(i, 6)
            jg = parmDates(i, 7)

            If _usersf = 5 AndAlso InStr("CDEFHI", dm) = 0 Then            ' 营业员看不到金额
                dj = 0
                jg = 0
            End If

            If InStr("BCIL", dm) Then
                dn = -dn
                jg = -jg
            End If

            If InStr("HI", dm) AndAlso _dq4 Then
                dj = 0
                jg = 0
            End If

            '-----------
            excelws.Cells(rownumber, 5).Value = IIf(dn = 0, "", dn)
            excelws.Cells(rownumber, 6).Value = IIf(dj = 0, "", dj)
            excelws.Cells(rownumber, 7).Value = IIf(jg = 0, "", jg)
            excelws.Cells(rownumber, 8).Value = parmDates(i, 8)            'bz
            zjs += dn                                             ' 合计
            zje += jg                                             ' 合计值
        Next

        ' Pads the page so that data rows plus padding always insert exactly h rows. For example,
        ' with h = 10 (h0 = 16) and 4 data rows (ds = 3), n runs 0 to 5, adding 6 rows, and 4 + 6
        ' = 10.
        For n = 0 To h0 - 8 - ds                            ' h0在日记表中为结束行号
            rownumber = rownumber + 1
            excelws.Rows(rownumber).Insert
        Next

        If InStr("HI", dm) AndAlso _dq4 Then                                ' dq4为零售价隐藏
            zje = 0
        End If

        ' After the h inserted rows, row h0 - 1 is the subtotal row; columns A to D are merged for
        ' its caption.
        excelws.Range("A" & CStr(h0 - 1) & ":D" & CStr(h0 - 1)).Merge()           ' 合并单元，不合并无法写入(合并参数要从1开始因第一个参数是左行，第二个是最高行)
        excelws.Cells(h0 - 1, 1).Value = "  小计   "       ' 合并单元格不能引用
        excelws.Cells(h0 - 1, 5).Value = zjs
        excelws.Cells(h0 - 1, 7).Value = zje

        ' Registered copies print the store contact line from pj(10,0); otherwise a fixed notice
        ' chosen by _seldalia is printed.
        If _reged Then                                  ' 联系方式
            excelws.Cells(h0, 1).Value = pj(10, 0)
        Else
            If _seldalia Then
                excelws.Cells(h0, 1).Value = "示例软件：http://www.seldalia.example"
            Else
                excelws.Cells(h0, 1).Value = "示例网站：http://www.syvevo.example"
            End If
        End If
        excelws.Cells(h0, 6).Value = pj(8, 1)     ' 经办人员
        ' j is compared with the page-count string by numeric conversion. Only the last page
        ' replaces the page subtotal with document totals, and a single-page document shows the
        ' bare number.
        If j = z Then                            '只有总的页数才打印总计行=
            If j = 1 Then                       '只有总的页数>1时才打出凭证号(j号)
                excelws.Cells(3, 8).Value = pzh                            ' 凭证号
            Else
                excelws.Cells(3, 8).Value = pzh & "(" & j & "/" & z & ")"
            End If

            zr = "  总计   "
            ' The settlement text, when present, replaces the caption of the total row.
            If pj(11, 0) <> "" Then zr = pj(11, 0)
            excelws.Cells(h0 - 1, 1).Value = zr

            ' pj is an array, so this sign flip is visible to the caller. It runs only on the last
            ' page, so it happens once per document, matching the flipped detail lines.
            If InStr("BCIL", dm) Then     ' 右正下负
                pj(9, 0) = -pj(9, 0)
                pj(9, 1) = -pj(9, 1)
            End If

            If InStr("HI", dm) AndAlso _dq4 Then
                pj(9, 1) = ""
            End If
            excelws.Cells(h0 - 1, 5).Value = pj(9, 0)
            excelws.Cells(h0 - 1, 7).Value = pj(9, 1)                 ' 合计栏

        Else
            excelws.Cells(3, 8).Value = pzh & "(" & j & "/" & z & ")"
        End If

        ' The filled copy is saved, then shown in preview or sent to the printer according to
        ' _PrintPreview, before Excel is closed and released.
        excelwb.Save()
        If _PrintPreview Then             ' 预览
            excelapp.Visible = True
            excelws.PrintPreview()
        Else
            excelapp.Visible = False
            excelws.PrintOut()          ' 直接打印,根据设定是否全显示
        End If

        excelwb.Close
        excelapp.Quit()
        excelapp = Nothing
        excelwb = Nothing
        excelws = Nothing
    End Sub

End Module

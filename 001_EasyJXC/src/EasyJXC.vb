' Main MDI window of the application. On load it sets the title and icon from shared values in
' easyjxcfun, enables or hides each menu item and toolbar button from the boolean flags there, and
' picks a banner page for WebBrowser1 depending on whether the network can be reached. Nearly
' every menu handler follows one pattern: create a new child form, make this window its MdiParent,
' pass a mode code through thiszl when the form serves several purposes, then Show it. Toolbar
' buttons call menu handlers instead of opening forms themselves, but their Enabled state is set
' separately in EasyJXC_Load. Both exit paths ask for confirmation, fade the window out, then
' dispose it and end the application.
Imports System.Threading
Public Class EasyJXC
    ''' <summary>
    ''' Runs on every attempt to close this window, including the title-bar close button. Answering
    ''' No sets e.Cancel, so the window stays open and nothing is disposed.
    ''' </summary>
    Private Sub AskForExit(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim result = MsgBox("是否真要退出系统?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "退出")
        If result = MsgBoxResult.Yes Then
            ' Fade-out loop. The condition is checked after each decrement, so opacity goes to 1,
            ' 0.8, 0.6, 0.4 and about 0.2, never 0. Floating-point rounding leaves f just above
            ' 0.2 after four subtractions, so a fifth pass runs. With a 100 ms sleep per pass,
            ' that is about half a second. DoEvents and Refresh let each opacity step paint before
            ' the next sleep.
            Dim f As Double = 1
            Do
                Thread.Sleep(100)
                Application.DoEvents()
                Me.Opacity = f
                Me.Refresh()
                f = f - 0.2
            Loop While (f >= 0.2)
            ' Disposes this window first, then tells the application's message loops to end.
            Me.Dispose()
            Application.Exit()
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Each click creates a new sp_in instance, so repeated clicks open several windows at once.
    ''' Setting MdiParent keeps the child inside this window's client area.
    ''' </summary>
    Private Sub 采购入库ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购入库ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        ' thiszl runs before Show, so the mode letter is in place before the child's Load event
        ' fires on first display. The purchase-receipt item passes "A"; the other sp_in handlers
        ' differ only in this letter.
        newChildForm.thiszl("A")
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Same sp_in form as purchase receipt, opened with "B" instead of "A".
    ''' </summary>
    Private Sub 采购退货ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购退货ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("B")
        newChildForm.Show()
    End Sub

    Private Sub EasyJXC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Title is three shared values joined by fixed text. For example, values P, Q and R give
        ' "P------Q  当前用户:R".
        Me.Text = easyjxcfun._easysoftrun(0, 0) & "------" & easyjxcfun._dw(1) & "  当前用户:" & easyjxcfun._users(1)
        Me.Icon = easyjxcfun._icon
        ' The publishing menu and buttons 6 and 7 start hidden and are shown only when _seldalia
        ' is False.
        Me.ToolStripMenuItem23.Visible = False
        Me.ToolStripButton6.Visible = False
        Me.ToolStripButton7.Visible = False
        ' Only outside _seldalia mode do buttons 1 to 5 get the alternate images rk2, xs2, POS2,
        ' sk2 and fk2 from resources.
        If easyjxcfun._seldalia = False Then
            Me.ToolStripButton1.Image = My.Resources.rk2
            Me.ToolStripButton2.Image = My.Resources.xs2
            Me.ToolStripButton3.Image = My.Resources.POS2
            Me.ToolStripButton4.Image = My.Resources.sk2
            Me.ToolStripButton5.Image = My.Resources.fk2
            Me.ToolStripMenuItem23.Visible = True
            Me.ToolStripButton6.Visible = True
            Me.ToolStripButton7.Visible = True
            Me.发布管理ToolStripMenuItem.Enabled = easyjxcfun._q2
            Me.会员设置ToolStripMenuItem.Enabled = easyjxcfun._q0
            ' Overrides the True set two lines above. Button 6 therefore ends up visible only when
            ' _seldalia is False and _q2 is True.
            Me.ToolStripButton6.Visible = easyjxcfun._q2
        End If

        ' From here on, each group gives related menu items the same flag. Toolbar buttons 1 to 5
        ' use the same flag as the menu handler they call, so a button is never usable while its
        ' matching menu item is disabled.
        Me.ToolStripMenuItem3.Enabled = easyjxcfun._q3
        Me.采购入库ToolStripMenuItem.Enabled = easyjxcfun._q3
        Me.ToolStripButton1.Enabled = easyjxcfun._q3

        ' Purchase returns use _q4, while purchase planning uses _q3 like purchase receipt.
        Me.采购退货ToolStripMenuItem.Enabled = easyjxcfun._q4
        Me.采购计划ToolStripMenuItem1.Enabled = easyjxcfun._q3

        ' All eight stock-movement items (transfer out and in, adjustment, stocktake, borrow and
        ' lend) share _q8.
        Me.ToolStripMenuItem21.Enabled = easyjxcfun._q8
        Me.调出ToolStripMenuItem.Enabled = easyjxcfun._q8
        Me.调入ToolStripMenuItem.Enabled = easyjxcfun._q8
        Me.调整ToolStripMenuItem.Enabled = easyjxcfun._q8
        Me.盘点ToolStripMenuItem.Enabled = easyjxcfun._q8
        Me.ToolStripMenuItem16.Enabled = easyjxcfun._q8
        Me.借入ToolStripMenuItem.Enabled = easyjxcfun._q8
        Me.借出ToolStripMenuItem.Enabled = easyjxcfun._q8

        Me.ToolStripMenuItem7.Enabled = easyjxcfun._q5
        Me.销售ToolStripMenuItem1.Enabled = easyjxcfun._q5
        Me.ToolStripButton2.Enabled = easyjxcfun._q5
        Me.销售退货ToolStripMenuItem.Enabled = easyjxcfun._q7

        Me.POS销售ToolStripMenuItem.Enabled = easyjxcfun._q6
        Me.ToolStripButton3.Enabled = easyjxcfun._q6
        Me.销售报价ToolStripMenuItem.Enabled = easyjxcfun._q5

        Me.收销售货款ToolStripMenuItem.Enabled = easyjxcfun._q9
        Me.ToolStripButton4.Enabled = easyjxcfun._q9
        Me.付采购货款ToolStripMenuItem.Enabled = easyjxcfun._q9
        Me.ToolStripButton5.Enabled = easyjxcfun._q9
        Me.其他收入ToolStripMenuItem.Enabled = easyjxcfun._q9
        Me.其他支出ToolStripMenuItem.Enabled = easyjxcfun._q9

        ' Or on Booleans evaluates every operand and is True if any one is. For example, a user
        ' whose only True flag is _q10 still gets this item and the ones on the next lines.
        Me.财务单据ToolStripMenuItem.Enabled = easyjxcfun._q5 Or easyjxcfun._q6 Or easyjxcfun._q7 Or easyjxcfun._q10
        Me.收付凭据ToolStripMenuItem.Enabled = easyjxcfun._q3 Or easyjxcfun._q4 Or easyjxcfun._q5 Or easyjxcfun._q6 Or easyjxcfun._q7 Or easyjxcfun._q9 Or easyjxcfun._q10
        Me.收款ToolStripMenuItem1.Enabled = easyjxcfun._q5 Or easyjxcfun._q6 Or easyjxcfun._q7 Or easyjxcfun._q9 Or easyjxcfun._q10
        ' Payments follow the purchase flags, _q3 and _q4. Receipts on the line above follow the
        ' sales flags, _q5, _q6 and _q7. Both also open for _q9 or _q10.
        Me.付款ToolStripMenuItem.Enabled = easyjxcfun._q3 Or easyjxcfun._q4 Or easyjxcfun._q9 Or easyjxcfun._q10

        Me.应收款ToolStripMenuItem1.Enabled = easyjxcfun._q5 Or easyjxcfun._q7 Or easyjxcfun._q9 Or easyjxcfun._q10
        Me.应付款ToolStripMenuItem.Enabled = easyjxcfun._q3 Or easyjxcfun._q4 Or easyjxcfun._q9 Or easyjxcfun._q10
        Me.其他收付ToolStripMenuItem.Enabled = easyjxcfun._q9 Or easyjxcfun._q10
        Me.ToolStripMenuItem18.Enabled = easyjxcfun._q10
        Me.经营状况ToolStripMenuItem.Enabled = easyjxcfun._q10

        Me.ToolStripMenuItem8.Enabled = easyjxcfun._q1
        Me.部门设置ToolStripMenuItem1.Enabled = easyjxcfun._q1
        Me.职务设置ToolStripMenuItem.Enabled = easyjxcfun._q1
        Me.支付方式ToolStripMenuItem.Enabled = easyjxcfun._q1
        Me.收入分类ToolStripMenuItem.Enabled = easyjxcfun._q1
        Me.支出分类ToolStripMenuItem.Enabled = easyjxcfun._q1
        Me.ToolStripMenuItem14.Enabled = easyjxcfun._q1
        Me.ToolStripMenuItem15.Enabled = easyjxcfun._q1

        Me.ToolStripMenuItem2.Enabled = easyjxcfun._q2
        Me.ToolStripMenuItem11.Enabled = easyjxcfun._q2
        Me.商品分类ToolStripMenuItem.Enabled = easyjxcfun._q2

        Dim tmpb As Boolean = False
        For i As Integer = 0 To 5
            If easyjxcfun._ext(i, 2) = True Then tmpb = True
        Next
        Me.ToolStripMenuItem13.Enabled = easyjxcfun._q2 And tmpb
        Me.商品维护ToolStripMenuItem.Enabled = easyjxcfun._q2

        Me.仓库设置ToolStripMenuItem1.Enabled = easyjxcfun._q1
        Me.门店设置ToolStripMenuItem.Enabled = easyjxcfun._q1
        Me.员工设置ToolStripMenuItem.Enabled = easyjxcfun._q1

        ' These three opening-balance items need _dq3 to be False as well as the matching flag.
        ' Once _dq3 is True, they stay disabled for every user.
        Me.商品期初结存ToolStripMenuItem.Enabled = (easyjxcfun._dq3 = False) And easyjxcfun._q3
        Me.期初应付款ToolStripMenuItem.Enabled = (easyjxcfun._dq3 = False) And easyjxcfun._q3
        Me.期初应收款ToolStripMenuItem.Enabled = (easyjxcfun._dq3 = False) And easyjxcfun._q5
        Me.系统设置ToolStripMenuItem.Enabled = easyjxcfun._q0
        Me.系统跨月ToolStripMenuItem.Enabled = easyjxcfun._q0
        Me.期初资金余额ToolStripMenuItem.Enabled = easyjxcfun._q0
        Me.员工管理ToolStripMenuItem.Enabled = easyjxcfun._q0

        Me.ToolStripMenuItem26.Enabled = easyjxcfun._q0

        ' ToolStripMenuItem4 is hidden only when _yyyy is an empty string; otherwise its
        ' visibility is left as the designer set it.
        If easyjxcfun._yyyy = "" Then Me.ToolStripMenuItem4.Visible = False
        ' Fallback banner page on the local disk. It is replaced only when one of the network
        ' checks below succeeds.
        Dim web1 As String = "file:///c:/temp/easy.html"

        ' When no network is reported, the whole check is skipped and the local page is shown.
        If My.Computer.Network.IsAvailable() Then
            ' Any exception from Ping or tstybcincom is swallowed, and web1 keeps the local
            ' fallback page.
            Try
                Dim works As Boolean
                If easyjxcfun._seldalia Then
                    ' Ping blocks the load until the host replies or the call times out. A False
                    ' result keeps the local page.
                    works = My.Computer.Network.Ping(easyjxcfun._easysoftrun(0, 1))
                    ' The banner host is _easysoftrun(0, 1), the same host the support link uses
                    ' in _seldalia mode.
                    If works = True Then web1 = "http://" & easyjxcfun._easysoftrun(0, 1) & "/gg/gg.htm"
                Else
                    ' Outside _seldalia mode, the remote page is used only when tstybcincom
                    ' returns 2.
                    works = (easyjxcfun.tstybcincom() = 2)
                    If works Then web1 = "http://" & easyjxcfun._easysoftrun(0, 1) & "/gg/gg.htm"
                End If
            Catch ex As Exception

            End Try
        End If
        ' Navigation starts as the last step of loading, with whichever of the two pages was
        ' chosen above.
        Me.WebBrowser1.Navigate(web1)

    End Sub

    ''' <summary>
    ''' Sales uses sp_in with "K". Toolbar button 2 reaches this handler too.
    ''' </summary>
    Private Sub 销售ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 销售ToolStripMenuItem1.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("K")
        newChildForm.Show()
    End Sub
    ''' <summary>
    ''' Sales returns use "L", gated by _q7 rather than the _q5 used for sales.
    ''' </summary>
    Private Sub 销售退货ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 销售退货ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("L")
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Stocktake ("E") and adjustment ("F") below share the _q8 flag with the other stock-movement
    ''' items.
    ''' </summary>
    Private Sub 盘点ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 盘点ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("E")
        newChildForm.Show()
    End Sub

    Private Sub 调整ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调整ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("F")
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Opened without a thiszl call, as are the other query forms that serve only one purpose.
    ''' </summary>
    Private Sub 入库单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 入库单据ToolStripMenuItem.Click
        Dim newChildForm As New seek_dj1()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    Private Sub 期初商品结存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 期初商品结存ToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' This item opens seek_kc. ToolStripMenuItem25 reaches the same form through this handler.
    ''' </summary>
    Private Sub 销售单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 销售单据ToolStripMenuItem.Click
        Dim newChildForm As New seek_kc()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    Private Sub 财务单据ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 财务单据ToolStripMenuItem.Click
        Dim newChildForm As New seek_xs()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Purchase plan ("X") and sales quote ("Y") are further sp_in modes.
    ''' </summary>
    Private Sub 采购计划ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 采购计划ToolStripMenuItem1.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("X")
        newChildForm.Show()
    End Sub

    Private Sub 销售报价ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 销售报价ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("Y")
        newChildForm.Show()
    End Sub

    Private Sub 系统设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统设置ToolStripMenuItem.Click
        Dim newChildForm As New set_sys()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' POS sales use "M". Toolbar button 3 calls this handler, and both are gated by _q6.
    ''' </summary>
    Private Sub POS销售ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles POS销售ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("M")
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' The relative file name is resolved against the process's current working directory and
    ''' opened through the shell's associated viewer. An exception is thrown if the file can't be
    ''' found there.
    ''' </summary>
    Private Sub TmpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmpToolStripMenuItem.Click
        Dim ProcessData As New Process
        ProcessData.StartInfo.FileName = "help.chm"
        ProcessData.Start()
    End Sub

    ''' <summary>
    ''' Opening stock balance uses sp_in mode "G". It is enabled only while _dq3 is False.
    ''' </summary>
    Private Sub 商品期初结存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品期初结存ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("G")
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' wlz_qcjc serves both opening balances: 0 here for receivables, 1 in the next handler for
    ''' payables.
    ''' </summary>
    Private Sub 期初应收款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 期初应收款ToolStripMenuItem.Click
        Dim newChildForm As New wlz_qcjc()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0)
        newChildForm.Show()
    End Sub

    Private Sub 期初应付款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 期初应付款ToolStripMenuItem.Click
        Dim newChildForm As New wlz_qcjc()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(1)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' seek_wlz uses the same 0/1 split as wlz_qcjc: 0 for receivables, 1 for payables.
    ''' </summary>
    Private Sub 应收款ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 应收款ToolStripMenuItem1.Click
        Dim newChildForm As New seek_wlz()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0)
        newChildForm.Show()
    End Sub

    Private Sub 应付款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 应付款ToolStripMenuItem.Click
        Dim newChildForm As New seek_wlz()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(1)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' dm_edit is shared by seven menu items, told apart by the second argument. Departments pass
    ''' 0, ToolStripMenuItem11 passes 1, positions 2, ToolStripMenuItem15 3, payment methods 4,
    ''' income categories 5 and expense categories 6.
    ''' </summary>
    Private Sub 支付方式ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 支付方式ToolStripMenuItem.Click
        Dim newChildForm As New dm_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 4)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' dm_tree_edit takes 0 here and 1 from ToolStripMenuItem14.
    ''' </summary>
    Private Sub 商品分类ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品分类ToolStripMenuItem.Click
        Dim newChildForm As New dm_tree_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0)
        newChildForm.Show()
    End Sub

    Private Sub 商品维护ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 商品维护ToolStripMenuItem.Click
        Dim newChildForm As New dm_cp()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' dm_wldw gets 1 here (gated by _q3) and 0 from ToolStripMenuItem7 (gated by _q5).
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim newChildForm As New dm_wldw()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(1)
        newChildForm.Show()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Dim newChildForm As New dm_wldw()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Repeats the confirm-and-fade sequence of AskForExit. No close is in progress here, so
    ''' answering No simply returns.
    ''' </summary>
    Private Sub 退出ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem1.Click
        Dim result = MsgBox("是否真要退出系统?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "退出")
        If result = MsgBoxResult.Yes Then
            Dim f As Double = 1
            Do
                Thread.Sleep(100)
                Application.DoEvents()
                Me.Opacity = f
                Me.Refresh()
                f = f - 0.2
            Loop While (f >= 0.2)
            Me.Dispose()
            Application.Exit()
        End If
    End Sub

    Private Sub 收入分类ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收入分类ToolStripMenuItem.Click
        Dim newChildForm As New dm_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 5)
        newChildForm.Show()
    End Sub

    Private Sub 支出分类ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 支出分类ToolStripMenuItem.Click
        Dim newChildForm As New dm_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 6)
        newChildForm.Show()
    End Sub

    Private Sub 其他费用ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他费用ToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' qtsz takes 0 for other income and 1 for other expense, both gated by _q9.
    ''' </summary>
    Private Sub 其他收入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他收入ToolStripMenuItem.Click
        Dim newChildForm As New qtsz()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0)
        newChildForm.Show()
    End Sub

    Private Sub 其他支出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他支出ToolStripMenuItem.Click
        Dim newChildForm As New qtsz()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(1)
        newChildForm.Show()
    End Sub

    Private Sub 其他收付ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 其他收付ToolStripMenuItem.Click
        Dim newChildForm As New seek_dj3()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    Private Sub 经营状况ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 经营状况ToolStripMenuItem.Click
        Dim newChildForm As New seek_cwzk()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' hk_sz gets "V" for collecting sales payments and "U" in the next handler for paying
    ''' purchases. Toolbar buttons 4 and 5 call these two handlers.
    ''' </summary>
    Private Sub 收销售货款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收销售货款ToolStripMenuItem.Click
        Dim newChildForm As New hk_sz()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("V")
        newChildForm.Show()
    End Sub

    Private Sub 付采购货款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 付采购货款ToolStripMenuItem.Click
        Dim newChildForm As New hk_sz()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("U")
        newChildForm.Show()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Dim newChildForm As New dm_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 1)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Month rollover is available only with _q0.
    ''' </summary>
    Private Sub 系统跨月ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统跨月ToolStripMenuItem.Click
        Dim newChildForm As New ini_next()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' The toolbar buttons pass their own sender and event args. The called handlers ignore both,
    ''' so the result is the same as clicking the menu item.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        采购入库ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        销售ToolStripMenuItem1_Click(sender, e)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        POS销售ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        收销售货款ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        付采购货款ToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub 访问作者网站ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 访问作者网站ToolStripMenuItem.Click
        ' In _seldalia mode the support link goes to the host in _easysoftrun(0, 1); otherwise it
        ' goes to the fixed site.
        If easyjxcfun._seldalia Then
            ' Process.Start with a URL hands it to the shell, which opens it in the default
            ' browser.
            System.Diagnostics.Process.Start("http://" & easyjxcfun._easysoftrun(0, 1))
        Else
            System.Diagnostics.Process.Start("http://www.vendor.example/jxc")
        End If
    End Sub

    Private Sub 关于本软件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于本软件ToolStripMenuItem.Click
        Dim newChildForm As New welcome()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' dm_ext is opened with (0, 99). It is reachable only when _q2 is True and at least one _ext
    ''' entry passed the check in EasyJXC_Load.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Dim newChildForm As New dm_ext()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 99)
        newChildForm.Show()
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        Dim newChildForm As New dm_tree_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(1)
        newChildForm.Show()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        Dim newChildForm As New dm_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 3)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Lending uses "I" and borrowing uses "H", both gated by _q8.
    ''' </summary>
    Private Sub 借出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 借出ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("I")
        newChildForm.Show()
    End Sub


    Private Sub 借入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 借入ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("H")
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem17 gets no Enabled setting in EasyJXC_Load, so its state comes from the
    ''' designer.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Dim newChildForm As New sys_psd()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Button 6 is visible only outside _seldalia mode and only with _q2. It opens the same window
    ''' as the publishing menu.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        发布管理ToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a fixed web page in the default browser. The button is visible only when _seldalia is
    ''' False.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/yp/buy.php")
    End Sub

    Private Sub 员工管理ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 员工管理ToolStripMenuItem.Click
        Dim newChildForm As New user_edit()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Departments and positions (next handler) are dm_edit modes 0 and 2, both gated by _q1.
    ''' </summary>
    Private Sub 部门设置ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 部门设置ToolStripMenuItem1.Click
        Dim newChildForm As New dm_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 0)
        newChildForm.Show()
    End Sub

    Private Sub 职务设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 职务设置ToolStripMenuItem.Click
        Dim newChildForm As New dm_edit()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0, 2)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' dm_wd takes 0 for stores and 1 for warehouses in the next handler.
    ''' </summary>
    Private Sub 门店设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 门店设置ToolStripMenuItem.Click
        Dim newChildForm As New dm_wd()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0)
        newChildForm.Show()
    End Sub

    Private Sub 仓库设置ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 仓库设置ToolStripMenuItem1.Click
        Dim newChildForm As New dm_wd()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(1)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' The _1 suffix on the method name has no effect; the Handles clause is what binds the click.
    ''' Transfer in passes "D" and transfer out passes "C".
    ''' </summary>
    Private Sub 调入ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调入ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("D")
        newChildForm.Show()
    End Sub

    Private Sub 调出ToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 调出ToolStripMenuItem.Click
        Dim newChildForm As New sp_in()
        newChildForm.MdiParent = Me
        newChildForm.thiszl("C")
        newChildForm.Show()
    End Sub
    ''' <summary>
    ''' The opening cash balance form needs _q0.
    ''' </summary>
    Private Sub 期初资金余额ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 期初资金余额ToolStripMenuItem.Click
        Dim newChildForm As New qczj()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    Private Sub 发布管理ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 发布管理ToolStripMenuItem.Click
        Dim newChildForm As New syvevo_cp()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Member settings are gated by _q0 in EasyJXC_Load. ToolStripMenuItem26 also opens this form
    ''' when _hy(0) is empty.
    ''' </summary>
    Private Sub 会员设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 会员设置ToolStripMenuItem.Click
        Dim newChildForm As New syvevo_hy()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    Private Sub 收款ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收款ToolStripMenuItem1.Click
        Dim newChildForm As New seek_dj2()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(0)
        newChildForm.Show()
    End Sub

    Private Sub 付款ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 付款ToolStripMenuItem.Click
        Dim newChildForm As New seek_dj2()
        newChildForm.MdiParent = Me
        newChildForm.thiszl(1)
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem18 needs _q10.
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Dim newChildForm As New seek_yg()
        newChildForm.MdiParent = Me
        newChildForm.Show()
    End Sub

    ''' <summary>
    ''' Reuses the sales-document handler, so this item also opens seek_kc. Its own Enabled state is
    ''' not set in EasyJXC_Load.
    ''' </summary>
    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click
        销售单据ToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a fixed help page in the default browser through the shell.
    ''' </summary>
    Private Sub 发布帮助ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 发布帮助ToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/jxc/help/")
    End Sub

    ''' <summary>
    ''' In _seldalia mode registration opens directly. Otherwise _hy(0) must be filled first; when
    ''' it is empty, member settings open instead of registration.
    ''' </summary>
    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click

        If easyjxcfun._seldalia = True Then
            Dim newChildForm As New sys_reg()
            newChildForm.MdiParent = Me
            newChildForm.Show()
        Else
            If easyjxcfun._hy(0) = "" Then
                MsgBox("请首先设置会员信息，正确无误后，软件才允许注册！")
                Dim newChildForm2 As New syvevo_hy()
                newChildForm2.MdiParent = Me
                newChildForm2.Show()
            Else
                Dim newChildForm As New sys_reg()
                newChildForm.MdiParent = Me
                newChildForm.Show()
            End If
        End If
    End Sub
End Class

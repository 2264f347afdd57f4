<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EasyJXC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EasyJXC))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.采购ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.采购入库ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.采购退货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.采购计划ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.退出ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.库存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.调入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.借入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.借出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.调整ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.盘点ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.销售ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.销售ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.销售退货ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.POS销售ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.销售报价ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.财务ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.收款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.收销售货款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.付采购货款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.其他费用ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.其他收入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.其他支出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.入库单据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.销售单据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.财务单据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.收付凭据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.收款ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.付款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.其他收付ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.应收款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.应收款ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.应付款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.经营状况ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.发布管理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.会员设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.发布帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.系统ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.支付方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.收入分类ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.支出分类ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.门店设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.仓库设置ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.员工设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.部门设置ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.职务设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.员工管理ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.商品分类ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.商品维护ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.系统设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.期初商品结存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.商品期初结存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.期初应付款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.期初应收款ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.期初资金余额ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.系统跨月ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TmpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.访问作者网站ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.关于本软件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.采购ToolStripMenuItem, Me.库存ToolStripMenuItem, Me.销售ToolStripMenuItem, Me.财务ToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem23, Me.系统ToolStripMenuItem, Me.帮助ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 25)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '采购ToolStripMenuItem
        '
        Me.采购ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripSeparator2, Me.采购入库ToolStripMenuItem, Me.采购退货ToolStripMenuItem, Me.ToolStripMenuItem5, Me.采购计划ToolStripMenuItem1, Me.ToolStripMenuItem9, Me.退出ToolStripMenuItem1})
        Me.采购ToolStripMenuItem.Name = "采购ToolStripMenuItem"
        Me.采购ToolStripMenuItem.Size = New System.Drawing.Size(68, 21)
        Me.采购ToolStripMenuItem.Text = "采购管理"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem3.Text = "供应商管理"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(133, 6)
        '
        '采购入库ToolStripMenuItem
        '
        Me.采购入库ToolStripMenuItem.Name = "采购入库ToolStripMenuItem"
        Me.采购入库ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.采购入库ToolStripMenuItem.Text = "采购入库"
        '
        '采购退货ToolStripMenuItem
        '
        Me.采购退货ToolStripMenuItem.Name = "采购退货ToolStripMenuItem"
        Me.采购退货ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.采购退货ToolStripMenuItem.Text = "采购退货"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(133, 6)
        '
        '采购计划ToolStripMenuItem1
        '
        Me.采购计划ToolStripMenuItem1.Name = "采购计划ToolStripMenuItem1"
        Me.采购计划ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.采购计划ToolStripMenuItem1.Text = "采购计划"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(133, 6)
        '
        '退出ToolStripMenuItem1
        '
        Me.退出ToolStripMenuItem1.Name = "退出ToolStripMenuItem1"
        Me.退出ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.退出ToolStripMenuItem1.Text = "退出"
        '
        '库存ToolStripMenuItem
        '
        Me.库存ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem25, Me.ToolStripSeparator16, Me.ToolStripMenuItem21, Me.ToolStripMenuItem16, Me.调整ToolStripMenuItem, Me.盘点ToolStripMenuItem})
        Me.库存ToolStripMenuItem.Name = "库存ToolStripMenuItem"
        Me.库存ToolStripMenuItem.Size = New System.Drawing.Size(68, 21)
        Me.库存ToolStripMenuItem.Text = "库存管理"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem25.Text = "当前库存"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(121, 6)
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.调入ToolStripMenuItem, Me.调出ToolStripMenuItem})
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem21.Text = "商品调拔"
        '
        '调入ToolStripMenuItem
        '
        Me.调入ToolStripMenuItem.Name = "调入ToolStripMenuItem"
        Me.调入ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.调入ToolStripMenuItem.Text = "调入"
        '
        '调出ToolStripMenuItem
        '
        Me.调出ToolStripMenuItem.Name = "调出ToolStripMenuItem"
        Me.调出ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.调出ToolStripMenuItem.Text = "调出"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.借入ToolStripMenuItem, Me.借出ToolStripMenuItem})
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem16.Text = "商品借还"
        '
        '借入ToolStripMenuItem
        '
        Me.借入ToolStripMenuItem.Name = "借入ToolStripMenuItem"
        Me.借入ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.借入ToolStripMenuItem.Text = "借入"
        '
        '借出ToolStripMenuItem
        '
        Me.借出ToolStripMenuItem.Name = "借出ToolStripMenuItem"
        Me.借出ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.借出ToolStripMenuItem.Text = "借出"
        '
        '调整ToolStripMenuItem
        '
        Me.调整ToolStripMenuItem.Name = "调整ToolStripMenuItem"
        Me.调整ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.调整ToolStripMenuItem.Text = "商品捆拆"
        '
        '盘点ToolStripMenuItem
        '
        Me.盘点ToolStripMenuItem.Name = "盘点ToolStripMenuItem"
        Me.盘点ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.盘点ToolStripMenuItem.Text = "盘存调库"
        '
        '销售ToolStripMenuItem
        '
        Me.销售ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripSeparator1, Me.销售ToolStripMenuItem1, Me.销售退货ToolStripMenuItem, Me.POS销售ToolStripMenuItem, Me.ToolStripMenuItem6, Me.销售报价ToolStripMenuItem})
        Me.销售ToolStripMenuItem.Name = "销售ToolStripMenuItem"
        Me.销售ToolStripMenuItem.Size = New System.Drawing.Size(68, 21)
        Me.销售ToolStripMenuItem.Text = "销售管理"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem7.Text = "客户管理"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(121, 6)
        '
        '销售ToolStripMenuItem1
        '
        Me.销售ToolStripMenuItem1.Name = "销售ToolStripMenuItem1"
        Me.销售ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.销售ToolStripMenuItem1.Text = "商品销售"
        '
        '销售退货ToolStripMenuItem
        '
        Me.销售退货ToolStripMenuItem.Name = "销售退货ToolStripMenuItem"
        Me.销售退货ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.销售退货ToolStripMenuItem.Text = "销售退货"
        '
        'POS销售ToolStripMenuItem
        '
        Me.POS销售ToolStripMenuItem.Name = "POS销售ToolStripMenuItem"
        Me.POS销售ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.POS销售ToolStripMenuItem.Text = "POS销售"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(121, 6)
        '
        '销售报价ToolStripMenuItem
        '
        Me.销售报价ToolStripMenuItem.Name = "销售报价ToolStripMenuItem"
        Me.销售报价ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.销售报价ToolStripMenuItem.Text = "销售报价"
        '
        '财务ToolStripMenuItem
        '
        Me.财务ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.收款ToolStripMenuItem, Me.ToolStripMenuItem1, Me.其他费用ToolStripMenuItem})
        Me.财务ToolStripMenuItem.Name = "财务ToolStripMenuItem"
        Me.财务ToolStripMenuItem.Size = New System.Drawing.Size(68, 21)
        Me.财务ToolStripMenuItem.Text = "财务管理"
        '
        '收款ToolStripMenuItem
        '
        Me.收款ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.收销售货款ToolStripMenuItem, Me.付采购货款ToolStripMenuItem})
        Me.收款ToolStripMenuItem.Name = "收款ToolStripMenuItem"
        Me.收款ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.收款ToolStripMenuItem.Text = "货款收支"
        '
        '收销售货款ToolStripMenuItem
        '
        Me.收销售货款ToolStripMenuItem.Name = "收销售货款ToolStripMenuItem"
        Me.收销售货款ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.收销售货款ToolStripMenuItem.Text = "收销售货款"
        '
        '付采购货款ToolStripMenuItem
        '
        Me.付采购货款ToolStripMenuItem.Name = "付采购货款ToolStripMenuItem"
        Me.付采购货款ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.付采购货款ToolStripMenuItem.Text = "付采购货款"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(121, 6)
        '
        '其他费用ToolStripMenuItem
        '
        Me.其他费用ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.其他收入ToolStripMenuItem, Me.其他支出ToolStripMenuItem})
        Me.其他费用ToolStripMenuItem.Name = "其他费用ToolStripMenuItem"
        Me.其他费用ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.其他费用ToolStripMenuItem.Text = "其他收支"
        '
        '其他收入ToolStripMenuItem
        '
        Me.其他收入ToolStripMenuItem.Name = "其他收入ToolStripMenuItem"
        Me.其他收入ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.其他收入ToolStripMenuItem.Text = "其他收入"
        '
        '其他支出ToolStripMenuItem
        '
        Me.其他支出ToolStripMenuItem.Name = "其他支出ToolStripMenuItem"
        Me.其他支出ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.其他支出ToolStripMenuItem.Text = "其他支出"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.入库单据ToolStripMenuItem, Me.ToolStripSeparator14, Me.销售单据ToolStripMenuItem, Me.ToolStripSeparator15, Me.财务单据ToolStripMenuItem, Me.ToolStripSeparator13, Me.收付凭据ToolStripMenuItem, Me.其他收付ToolStripMenuItem, Me.应收款ToolStripMenuItem, Me.ToolStripSeparator8, Me.ToolStripMenuItem18, Me.经营状况ToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(68, 21)
        Me.ToolStripMenuItem4.Text = "查询统计"
        '
        '入库单据ToolStripMenuItem
        '
        Me.入库单据ToolStripMenuItem.Name = "入库单据ToolStripMenuItem"
        Me.入库单据ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.入库单据ToolStripMenuItem.Text = "单据查询"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(121, 6)
        '
        '销售单据ToolStripMenuItem
        '
        Me.销售单据ToolStripMenuItem.Name = "销售单据ToolStripMenuItem"
        Me.销售单据ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.销售单据ToolStripMenuItem.Text = "当前库存"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(121, 6)
        '
        '财务单据ToolStripMenuItem
        '
        Me.财务单据ToolStripMenuItem.Name = "财务单据ToolStripMenuItem"
        Me.财务单据ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.财务单据ToolStripMenuItem.Text = "销售统计"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(121, 6)
        '
        '收付凭据ToolStripMenuItem
        '
        Me.收付凭据ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.收款ToolStripMenuItem1, Me.付款ToolStripMenuItem})
        Me.收付凭据ToolStripMenuItem.Name = "收付凭据ToolStripMenuItem"
        Me.收付凭据ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.收付凭据ToolStripMenuItem.Text = "货款收付"
        '
        '收款ToolStripMenuItem1
        '
        Me.收款ToolStripMenuItem1.Name = "收款ToolStripMenuItem1"
        Me.收款ToolStripMenuItem1.Size = New System.Drawing.Size(100, 22)
        Me.收款ToolStripMenuItem1.Text = "收款"
        '
        '付款ToolStripMenuItem
        '
        Me.付款ToolStripMenuItem.Name = "付款ToolStripMenuItem"
        Me.付款ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.付款ToolStripMenuItem.Text = "付款"
        '
        '其他收付ToolStripMenuItem
        '
        Me.其他收付ToolStripMenuItem.Name = "其他收付ToolStripMenuItem"
        Me.其他收付ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.其他收付ToolStripMenuItem.Text = "其他收付"
        '
        '应收款ToolStripMenuItem
        '
        Me.应收款ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.应收款ToolStripMenuItem1, Me.应付款ToolStripMenuItem})
        Me.应收款ToolStripMenuItem.Name = "应收款ToolStripMenuItem"
        Me.应收款ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.应收款ToolStripMenuItem.Text = "往来帐"
        '
        '应收款ToolStripMenuItem1
        '
        Me.应收款ToolStripMenuItem1.Name = "应收款ToolStripMenuItem1"
        Me.应收款ToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.应收款ToolStripMenuItem1.Text = "应收款"
        '
        '应付款ToolStripMenuItem
        '
        Me.应付款ToolStripMenuItem.Name = "应付款ToolStripMenuItem"
        Me.应付款ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.应付款ToolStripMenuItem.Text = "应付款"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(121, 6)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(124, 22)
        Me.ToolStripMenuItem18.Text = "资金余额"
        '
        '经营状况ToolStripMenuItem
        '
        Me.经营状况ToolStripMenuItem.Name = "经营状况ToolStripMenuItem"
        Me.经营状况ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.经营状况ToolStripMenuItem.Text = "经营状况"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.发布管理ToolStripMenuItem, Me.ToolStripMenuItem24, Me.会员设置ToolStripMenuItem, Me.ToolStripSeparator17, Me.发布帮助ToolStripMenuItem})
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(68, 21)
        Me.ToolStripMenuItem23.Text = "网上发布"
        '
        '发布管理ToolStripMenuItem
        '
        Me.发布管理ToolStripMenuItem.Name = "发布管理ToolStripMenuItem"
        Me.发布管理ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.发布管理ToolStripMenuItem.Text = "发布管理"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(149, 6)
        '
        '会员设置ToolStripMenuItem
        '
        Me.会员设置ToolStripMenuItem.Name = "会员设置ToolStripMenuItem"
        Me.会员设置ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.会员设置ToolStripMenuItem.Text = "会员设置"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(149, 6)
        '
        '发布帮助ToolStripMenuItem
        '
        Me.发布帮助ToolStripMenuItem.Name = "发布帮助ToolStripMenuItem"
        Me.发布帮助ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.发布帮助ToolStripMenuItem.Text = "发布帮助"
        '
        '系统ToolStripMenuItem
        '
        Me.系统ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.员工设置ToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripSeparator9, Me.系统设置ToolStripMenuItem, Me.ToolStripSeparator5, Me.期初商品结存ToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStripMenuItem17, Me.ToolStripSeparator7, Me.系统跨月ToolStripMenuItem})
        Me.系统ToolStripMenuItem.Name = "系统ToolStripMenuItem"
        Me.系统ToolStripMenuItem.Size = New System.Drawing.Size(68, 21)
        Me.系统ToolStripMenuItem.Text = "系统管理"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripSeparator11, Me.支付方式ToolStripMenuItem, Me.ToolStripMenuItem10, Me.收入分类ToolStripMenuItem, Me.支出分类ToolStripMenuItem, Me.ToolStripMenuItem20, Me.门店设置ToolStripMenuItem, Me.仓库设置ToolStripMenuItem1})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem8.Text = "基础设置"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem14.Text = "往来单位地区"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripMenuItem15.Text = "往来单位等级"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(145, 6)
        '
        '支付方式ToolStripMenuItem
        '
        Me.支付方式ToolStripMenuItem.Name = "支付方式ToolStripMenuItem"
        Me.支付方式ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.支付方式ToolStripMenuItem.Text = "支付方式"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(145, 6)
        '
        '收入分类ToolStripMenuItem
        '
        Me.收入分类ToolStripMenuItem.Name = "收入分类ToolStripMenuItem"
        Me.收入分类ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.收入分类ToolStripMenuItem.Text = "其他收入分类"
        '
        '支出分类ToolStripMenuItem
        '
        Me.支出分类ToolStripMenuItem.Name = "支出分类ToolStripMenuItem"
        Me.支出分类ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.支出分类ToolStripMenuItem.Text = "其他支出分类"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(145, 6)
        '
        '门店设置ToolStripMenuItem
        '
        Me.门店设置ToolStripMenuItem.Name = "门店设置ToolStripMenuItem"
        Me.门店设置ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.门店设置ToolStripMenuItem.Text = "门店设置"
        '
        '仓库设置ToolStripMenuItem1
        '
        Me.仓库设置ToolStripMenuItem1.Name = "仓库设置ToolStripMenuItem1"
        Me.仓库设置ToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.仓库设置ToolStripMenuItem1.Text = "仓库设置"
        '
        '员工设置ToolStripMenuItem
        '
        Me.员工设置ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.部门设置ToolStripMenuItem1, Me.职务设置ToolStripMenuItem, Me.ToolStripMenuItem19, Me.员工管理ToolStripMenuItem})
        Me.员工设置ToolStripMenuItem.Name = "员工设置ToolStripMenuItem"
        Me.员工设置ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.员工设置ToolStripMenuItem.Text = "员工设置"
        '
        '部门设置ToolStripMenuItem1
        '
        Me.部门设置ToolStripMenuItem1.Name = "部门设置ToolStripMenuItem1"
        Me.部门设置ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.部门设置ToolStripMenuItem1.Text = "部门设置"
        '
        '职务设置ToolStripMenuItem
        '
        Me.职务设置ToolStripMenuItem.Name = "职务设置ToolStripMenuItem"
        Me.职务设置ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.职务设置ToolStripMenuItem.Text = "职务设置"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(121, 6)
        '
        '员工管理ToolStripMenuItem
        '
        Me.员工管理ToolStripMenuItem.Name = "员工管理ToolStripMenuItem"
        Me.员工管理ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.员工管理ToolStripMenuItem.Text = "员工管理"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem11, Me.商品分类ToolStripMenuItem, Me.ToolStripMenuItem13, Me.ToolStripSeparator12, Me.商品维护ToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem2.Text = "商品管理"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem11.Text = "计量单位"
        '
        '商品分类ToolStripMenuItem
        '
        Me.商品分类ToolStripMenuItem.Name = "商品分类ToolStripMenuItem"
        Me.商品分类ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.商品分类ToolStripMenuItem.Text = "商品分类"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem13.Text = "商品细节配置"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(149, 6)
        '
        '商品维护ToolStripMenuItem
        '
        Me.商品维护ToolStripMenuItem.Name = "商品维护ToolStripMenuItem"
        Me.商品维护ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.商品维护ToolStripMenuItem.Text = "商品信息管理"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(149, 6)
        '
        '系统设置ToolStripMenuItem
        '
        Me.系统设置ToolStripMenuItem.Name = "系统设置ToolStripMenuItem"
        Me.系统设置ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.系统设置ToolStripMenuItem.Text = "系统设置"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(149, 6)
        '
        '期初商品结存ToolStripMenuItem
        '
        Me.期初商品结存ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.商品期初结存ToolStripMenuItem, Me.ToolStripSeparator10, Me.期初应付款ToolStripMenuItem, Me.期初应收款ToolStripMenuItem, Me.ToolStripMenuItem22, Me.期初资金余额ToolStripMenuItem})
        Me.期初商品结存ToolStripMenuItem.Name = "期初商品结存ToolStripMenuItem"
        Me.期初商品结存ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.期初商品结存ToolStripMenuItem.Text = "期初数据维护"
        '
        '商品期初结存ToolStripMenuItem
        '
        Me.商品期初结存ToolStripMenuItem.Name = "商品期初结存ToolStripMenuItem"
        Me.商品期初结存ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.商品期初结存ToolStripMenuItem.Text = "商品期初结存"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(145, 6)
        '
        '期初应付款ToolStripMenuItem
        '
        Me.期初应付款ToolStripMenuItem.Name = "期初应付款ToolStripMenuItem"
        Me.期初应付款ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.期初应付款ToolStripMenuItem.Text = "期初应付款"
        '
        '期初应收款ToolStripMenuItem
        '
        Me.期初应收款ToolStripMenuItem.Name = "期初应收款ToolStripMenuItem"
        Me.期初应收款ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.期初应收款ToolStripMenuItem.Text = "期初应收款"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(145, 6)
        '
        '期初资金余额ToolStripMenuItem
        '
        Me.期初资金余额ToolStripMenuItem.Name = "期初资金余额ToolStripMenuItem"
        Me.期初资金余额ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.期初资金余额ToolStripMenuItem.Text = "期初资金余额"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(149, 6)
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem17.Text = "更改登陆口令"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(149, 6)
        '
        '系统跨月ToolStripMenuItem
        '
        Me.系统跨月ToolStripMenuItem.Name = "系统跨月ToolStripMenuItem"
        Me.系统跨月ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.系统跨月ToolStripMenuItem.Text = "转至下月"
        '
        '帮助ToolStripMenuItem
        '
        Me.帮助ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TmpToolStripMenuItem, Me.访问作者网站ToolStripMenuItem, Me.ToolStripSeparator18, Me.ToolStripMenuItem26, Me.ToolStripMenuItem12, Me.关于本软件ToolStripMenuItem})
        Me.帮助ToolStripMenuItem.Name = "帮助ToolStripMenuItem"
        Me.帮助ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.帮助ToolStripMenuItem.Text = "帮助"
        '
        'TmpToolStripMenuItem
        '
        Me.TmpToolStripMenuItem.Name = "TmpToolStripMenuItem"
        Me.TmpToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.TmpToolStripMenuItem.Text = "用户手册"
        '
        '访问作者网站ToolStripMenuItem
        '
        Me.访问作者网站ToolStripMenuItem.Name = "访问作者网站ToolStripMenuItem"
        Me.访问作者网站ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.访问作者网站ToolStripMenuItem.Text = "技术支持"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(133, 6)
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem26.Text = "软件注册"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(133, 6)
        '
        '关于本软件ToolStripMenuItem
        '
        Me.关于本软件ToolStripMenuItem.Name = "关于本软件ToolStripMenuItem"
        Me.关于本软件ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.关于本软件ToolStripMenuItem.Text = "关于本软件"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(65, 50)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator4, Me.ToolStripButton6, Me.ToolStripButton7})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 57)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(69, 54)
        Me.ToolStripButton1.Text = "办理商品入库"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(69, 54)
        Me.ToolStripButton2.Text = "商品销售"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(69, 54)
        Me.ToolStripButton3.Text = "POS销售模式"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 57)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(69, 54)
        Me.ToolStripButton4.Text = "收销售货款"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(69, 54)
        Me.ToolStripButton5.Text = "支付商品采购款"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 57)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = Global.EasyJXC.My.Resources.Resources.fb
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(69, 54)
        Me.ToolStripButton6.Text = "把你的商品轻松发布到WWW.VENDOR.EXAMPLE上，拓展销售渠道。"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = Global.EasyJXC.My.Resources.Resources.sj
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(69, 54)
        Me.ToolStripButton7.Text = "在WWW.VENDOR.EXAMPLE搜寻商机"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.WebBrowser1)
        Me.Panel1.Location = New System.Drawing.Point(504, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 50)
        Me.Panel1.TabIndex = 5
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(600, 50)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Url = New System.Uri("", System.UriKind.Relative)
        '
        'EasyJXC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 341)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "EasyJXC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EasyJXC"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 采购ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 库存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 销售ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 财务ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 采购入库ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 采购退货ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调整ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 盘点ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 销售ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 销售退货ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 员工设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 入库单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 销售单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 财务单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 期初商品结存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 采购计划ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents POS销售ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 销售报价ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TmpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品期初结存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 期初应付款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 期初应收款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收付凭据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 应收款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 应收款ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 应付款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 支付方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品分类ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 商品维护ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 退出ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 其他费用ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其他收入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其他支出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 收入分类ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 支出分类ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其他收付ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 经营状况ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收销售货款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 付采购货款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents 访问作者网站ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 关于本软件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 借出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 借入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 系统跨月ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 部门设置ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 职务设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 员工管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 门店设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 仓库设置ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 调出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 期初资金余额ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 发布管理ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 会员设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收款ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 付款ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 发布帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem26 As System.Windows.Forms.ToolStripMenuItem
End Class

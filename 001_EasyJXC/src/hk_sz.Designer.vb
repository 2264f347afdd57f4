<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class hk_sz
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Labeldw = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox0 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Paneldw = New System.Windows.Forms.Panel()
        Me.LsDataGridViewdw = New LSDataGridView.LSDataGridView()
        Me.Buttondw1 = New System.Windows.Forms.Button()
        Me.Buttondw2 = New System.Windows.Forms.Button()
        Me.TreeViewdw = New System.Windows.Forms.TreeView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Panelinfo = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LsDataGridView4 = New LSDataGridView.LSDataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Paneldw.SuspendLayout()
        CType(Me.LsDataGridViewdw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelinfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.LsDataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SkyBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(149, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(490, 403)
        Me.Panel1.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(112, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(11, 12)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(86, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(125, 12)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "（带  号是必填项目）"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 12)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "编辑其他收支"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(455, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 18)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "X"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Labeldw)
        Me.Panel2.Controls.Add(Me.ComboBox4)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.ComboBox0)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.DateTimePicker1)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Location = New System.Drawing.Point(-1, 18)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(501, 384)
        Me.Panel2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "Label1"
        '
        'Labeldw
        '
        Me.Labeldw.AutoSize = True
        Me.Labeldw.BackColor = System.Drawing.Color.White
        Me.Labeldw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Labeldw.Location = New System.Drawing.Point(224, 86)
        Me.Labeldw.Name = "Labeldw"
        Me.Labeldw.Size = New System.Drawing.Size(47, 12)
        Me.Labeldw.TabIndex = 134
        Me.Labeldw.Text = "Labeldw"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(95, 110)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(91, 20)
        Me.ComboBox4.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label28.Location = New System.Drawing.Point(26, 110)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 12)
        Me.Label28.TabIndex = 133
        Me.Label28.Text = "支付方式："
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(95, 83)
        Me.TextBox2.MaxLength = 15
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(123, 21)
        Me.TextBox2.TabIndex = 2
        '
        'ComboBox0
        '
        Me.ComboBox0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox0.FormattingEnabled = True
        Me.ComboBox0.Location = New System.Drawing.Point(95, 30)
        Me.ComboBox0.Name = "ComboBox0"
        Me.ComboBox0.Size = New System.Drawing.Size(138, 20)
        Me.ComboBox0.TabIndex = 0
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(51, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 130
        Me.Label19.Text = "门店："
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(95, 56)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(123, 21)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(26, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "日期："
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(228, 355)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 39
        Me.Button6.Text = "删除"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(29, 166)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 12)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "备注说明："
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(95, 136)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(89, 21)
        Me.TextBox5.TabIndex = 4
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(92, 355)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "保存"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(51, 139)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "金额："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(29, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "对方单位："
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(95, 163)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox11.Size = New System.Drawing.Size(370, 152)
        Me.TextBox11.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(265, 9)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 17
        Me.Button1.Text = "新增"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 38)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(945, 524)
        Me.DataGridView1.TabIndex = 16
        '
        'Paneldw
        '
        Me.Paneldw.BackColor = System.Drawing.Color.DarkOrange
        Me.Paneldw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Paneldw.Controls.Add(Me.LsDataGridViewdw)
        Me.Paneldw.Controls.Add(Me.Buttondw1)
        Me.Paneldw.Controls.Add(Me.Buttondw2)
        Me.Paneldw.Controls.Add(Me.TreeViewdw)
        Me.Paneldw.Location = New System.Drawing.Point(204, 8)
        Me.Paneldw.Name = "Paneldw"
        Me.Paneldw.Size = New System.Drawing.Size(26, 24)
        Me.Paneldw.TabIndex = 148
        Me.Paneldw.Visible = False
        '
        'LsDataGridViewdw
        '
        Me.LsDataGridViewdw.AllowUserToAddRows = False
        Me.LsDataGridViewdw.AllowUserToDeleteRows = False
        Me.LsDataGridViewdw.AllowUserToResizeRows = False
        Me.LsDataGridViewdw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LsDataGridViewdw.Location = New System.Drawing.Point(161, 3)
        Me.LsDataGridViewdw.Name = "LsDataGridViewdw"
        Me.LsDataGridViewdw.ReadOnly = True
        Me.LsDataGridViewdw.RowHeadersVisible = False
        Me.LsDataGridViewdw.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LsDataGridViewdw.RowTemplate.Height = 23
        Me.LsDataGridViewdw.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LsDataGridViewdw.Size = New System.Drawing.Size(373, 297)
        Me.LsDataGridViewdw.TabIndex = 11
        '
        'Buttondw1
        '
        Me.Buttondw1.Location = New System.Drawing.Point(161, 301)
        Me.Buttondw1.Name = "Buttondw1"
        Me.Buttondw1.Size = New System.Drawing.Size(75, 23)
        Me.Buttondw1.TabIndex = 8
        Me.Buttondw1.Text = "&2添加"
        Me.Buttondw1.UseVisualStyleBackColor = True
        '
        'Buttondw2
        '
        Me.Buttondw2.Location = New System.Drawing.Point(459, 301)
        Me.Buttondw2.Name = "Buttondw2"
        Me.Buttondw2.Size = New System.Drawing.Size(75, 23)
        Me.Buttondw2.TabIndex = 7
        Me.Buttondw2.Text = "&3退回"
        Me.Buttondw2.UseVisualStyleBackColor = True
        '
        'TreeViewdw
        '
        Me.TreeViewdw.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TreeViewdw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewdw.Location = New System.Drawing.Point(3, 3)
        Me.TreeViewdw.Name = "TreeViewdw"
        Me.TreeViewdw.Size = New System.Drawing.Size(152, 321)
        Me.TreeViewdw.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "门店："
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(59, 12)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(138, 20)
        Me.ComboBox2.TabIndex = 149
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(782, 9)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 152
        Me.Button9.Text = "导出"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(882, 9)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 151
        Me.Button7.Text = "打印"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Panelinfo
        '
        Me.Panelinfo.BackColor = System.Drawing.Color.Gainsboro
        Me.Panelinfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelinfo.Controls.Add(Me.GroupBox3)
        Me.Panelinfo.Controls.Add(Me.GroupBox1)
        Me.Panelinfo.Controls.Add(Me.Panel12)
        Me.Panelinfo.Location = New System.Drawing.Point(28, 168)
        Me.Panelinfo.Name = "Panelinfo"
        Me.Panelinfo.Size = New System.Drawing.Size(809, 343)
        Me.Panelinfo.TabIndex = 153
        Me.Panelinfo.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LsDataGridView4)
        Me.GroupBox3.Location = New System.Drawing.Point(247, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(556, 308)
        Me.GroupBox3.TabIndex = 151
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "最近往来"
        '
        'LsDataGridView4
        '
        Me.LsDataGridView4.AllowUserToAddRows = False
        Me.LsDataGridView4.AllowUserToResizeRows = False
        Me.LsDataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LsDataGridView4.Location = New System.Drawing.Point(6, 14)
        Me.LsDataGridView4.Name = "LsDataGridView4"
        Me.LsDataGridView4.ReadOnly = True
        Me.LsDataGridView4.RowHeadersVisible = False
        Me.LsDataGridView4.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LsDataGridView4.RowTemplate.Height = 23
        Me.LsDataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LsDataGridView4.Size = New System.Drawing.Size(544, 288)
        Me.LsDataGridView4.TabIndex = 150
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 305)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "相关资料"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 12)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Label38"
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel12.Controls.Add(Me.Label48)
        Me.Panel12.Controls.Add(Me.Button24)
        Me.Panel12.Location = New System.Drawing.Point(-11, -1)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(861, 21)
        Me.Panel12.TabIndex = 5
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label48.Location = New System.Drawing.Point(15, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(53, 12)
        Me.Label48.TabIndex = 11
        Me.Label48.Text = "相关信息"
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(782, 2)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(30, 18)
        Me.Button24.TabIndex = 10
        Me.Button24.TabStop = False
        Me.Button24.Text = "X"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'hk_sz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(969, 565)
        Me.Controls.Add(Me.Panelinfo)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Paneldw)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DataGridView1)
        Me.KeyPreview = True
        Me.Name = "hk_sz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "hk_sz"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Paneldw.ResumeLayout(False)
        CType(Me.LsDataGridViewdw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelinfo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.LsDataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox0 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Paneldw As System.Windows.Forms.Panel
    Friend WithEvents LsDataGridViewdw As LSDataGridView.LSDataGridView
    Friend WithEvents Buttondw1 As System.Windows.Forms.Button
    Friend WithEvents Buttondw2 As System.Windows.Forms.Button
    Friend WithEvents TreeViewdw As System.Windows.Forms.TreeView
    Friend WithEvents Labeldw As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Panelinfo As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LsDataGridView4 As LSDataGridView.LSDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Button24 As System.Windows.Forms.Button
End Class

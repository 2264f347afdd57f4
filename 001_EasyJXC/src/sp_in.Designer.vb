<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sp_in
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sp_in))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Labeldw = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Labelcp = New System.Windows.Forms.Label
        Me.Labeljldw = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panelcp = New System.Windows.Forms.Panel
        Me.LsDataGridView1 = New LSDataGridView.LSDataGridView
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Labellr = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox0 = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Button20 = New System.Windows.Forms.Button
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Button19 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.LsDataGridView2 = New LSDataGridView.LSDataGridView
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TextBoxpnt = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Button21 = New System.Windows.Forms.Button
        Me.Paneldw = New System.Windows.Forms.Panel
        Me.LsDataGridViewdw = New LSDataGridView.LSDataGridView
        Me.Buttondw1 = New System.Windows.Forms.Button
        Me.Buttondw2 = New System.Windows.Forms.Button
        Me.TreeViewdw = New System.Windows.Forms.TreeView
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label37 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.LsDataGridView3 = New LSDataGridView.LSDataGridView
        Me.Panelinfo = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LsDataGridView4 = New LSDataGridView.LSDataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label48 = New System.Windows.Forms.Label
        Me.Button24 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panelcp.SuspendLayout()
        CType(Me.LsDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.LsDataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Paneldw.SuspendLayout()
        CType(Me.LsDataGridViewdw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.LsDataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelinfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.LsDataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(739, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "单据编号"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(761, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "仓库"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(36, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Label3"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(35, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Label4"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(470, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "日期："
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(599, 535)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Label6"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(731, 536)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Label7"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(854, 535)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Label8"
        'Label9
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(310, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(418, 16)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Label9"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'Label10
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("黑体", 14.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(317, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(402, 25)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Label10"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'TextBox1
        Me.TextBox1.Location = New System.Drawing.Point(807, 92)
        Me.TextBox1.MaxLength = 15
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(140, 21)
        Me.TextBox1.TabIndex = 8
        'ComboBox1
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(807, 70)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(138, 20)
        Me.ComboBox1.TabIndex = 7
        'TextBox2
        Me.TextBox2.Location = New System.Drawing.Point(97, 67)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(71, 21)
        Me.TextBox2.TabIndex = 9
        'TextBox3
        Me.TextBox3.Location = New System.Drawing.Point(97, 90)
        Me.TextBox3.MaxLength = 15
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(140, 21)
        Me.TextBox3.TabIndex = 10
        'DateTimePicker1
        Me.DateTimePicker1.Location = New System.Drawing.Point(505, 92)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(97, 21)
        Me.DateTimePicker1.TabIndex = 15
        'ComboBox2
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(646, 532)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(72, 20)
        Me.ComboBox2.TabIndex = 12
        'ComboBox3
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(778, 532)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(67, 20)
        Me.ComboBox3.TabIndex = 6
        'Button3
        Me.Button3.Location = New System.Drawing.Point(221, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 23)
        Me.Button3.TabIndex = 26
        Me.Button3.Text = "F6删除单据"
        Me.Button3.UseVisualStyleBackColor = True
        'Button5
        Me.Button5.Location = New System.Drawing.Point(885, 10)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(78, 23)
        Me.Button5.TabIndex = 28
        Me.Button5.Text = "F8打印单据"
        Me.Button5.UseVisualStyleBackColor = True
        'Labeldw
        Me.Labeldw.AutoSize = True
        Me.Labeldw.BackColor = System.Drawing.Color.White
        Me.Labeldw.MinimumSize = New System.Drawing.Size(1, 12)
        Me.Labeldw.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Labeldw.Location = New System.Drawing.Point(174, 70)
        Me.Labeldw.Name = "Labeldw"
        Me.Labeldw.Size = New System.Drawing.Size(47, 12)
        Me.Labeldw.TabIndex = 123
        Me.Labeldw.Text = "Labeldw"
        'Button14
        Me.Button14.Location = New System.Drawing.Point(906, 487)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(39, 23)
        Me.Button14.TabIndex = 5
        Me.Button14.Text = "确定"
        Me.Button14.UseVisualStyleBackColor = True
        'TextBox11
        Me.TextBox11.Location = New System.Drawing.Point(695, 489)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(177, 21)
        Me.TextBox11.TabIndex = 4
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label18.Location = New System.Drawing.Point(661, 492)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "备注："
        'Labelcp
        Me.Labelcp.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Labelcp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Labelcp.Location = New System.Drawing.Point(92, 513)
        Me.Labelcp.Name = "Labelcp"
        Me.Labelcp.Size = New System.Drawing.Size(481, 34)
        Me.Labelcp.TabIndex = 11
        Me.Labelcp.Text = "Labelcp"
        'Labeljldw
        Me.Labeljldw.AutoSize = True
        Me.Labeljldw.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Labeljldw.MinimumSize = New System.Drawing.Size(1, 12)
        Me.Labeljldw.Location = New System.Drawing.Point(315, 492)
        Me.Labeljldw.Name = "Labeljldw"
        Me.Labeljldw.Size = New System.Drawing.Size(59, 12)
        Me.Labeljldw.TabIndex = 10
        Me.Labeljldw.Text = "Labeljldw"
        'TextBox10
        Me.TextBox10.Location = New System.Drawing.Point(571, 489)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(86, 21)
        Me.TextBox10.TabIndex = 3
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label17.Location = New System.Drawing.Point(524, 492)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 12)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "金额："
        'TextBox9
        Me.TextBox9.Location = New System.Drawing.Point(442, 489)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(72, 21)
        Me.TextBox9.TabIndex = 2
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label16.Location = New System.Drawing.Point(397, 492)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 12)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "单价："
        'TextBox8
        Me.TextBox8.Location = New System.Drawing.Point(245, 489)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(65, 21)
        Me.TextBox8.TabIndex = 1
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label14.Location = New System.Drawing.Point(198, 492)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 12)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "数量："
        'TextBox7
        Me.TextBox7.Location = New System.Drawing.Point(94, 489)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(97, 21)
        Me.TextBox7.TabIndex = 0
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label13.Location = New System.Drawing.Point(26, 492)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "商品编码："
        'Panelcp
        Me.Panelcp.BackColor = System.Drawing.Color.DarkOrange
        Me.Panelcp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelcp.Controls.Add(Me.LsDataGridView1)
        Me.Panelcp.Controls.Add(Me.Button9)
        Me.Panelcp.Controls.Add(Me.Button12)
        Me.Panelcp.Controls.Add(Me.TreeView1)
        Me.Panelcp.Location = New System.Drawing.Point(28, 487)
        Me.Panelcp.Name = "Panelcp"
        Me.Panelcp.Size = New System.Drawing.Size(915, 336)
        Me.Panelcp.TabIndex = 126
        Me.Panelcp.Visible = False
        'LsDataGridView1
        Me.LsDataGridView1.AllowUserToAddRows = False
        Me.LsDataGridView1.AllowUserToDeleteRows = False
        Me.LsDataGridView1.AllowUserToResizeRows = False
        Me.LsDataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LsDataGridView1.Location = New System.Drawing.Point(155, 5)
        Me.LsDataGridView1.Name = "LsDataGridView1"
        Me.LsDataGridView1.ReadOnly = True
        Me.LsDataGridView1.RowHeadersVisible = False
        Me.LsDataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LsDataGridView1.RowTemplate.Height = 23
        Me.LsDataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LsDataGridView1.Size = New System.Drawing.Size(752, 304)
        Me.LsDataGridView1.TabIndex = 11
        'Button9
        Me.Button9.Location = New System.Drawing.Point(155, 309)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(75, 23)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "&2添加"
        Me.Button9.UseVisualStyleBackColor = True
        'Button12
        Me.Button12.Location = New System.Drawing.Point(834, 309)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 7
        Me.Button12.Text = "&3退回"
        Me.Button12.UseVisualStyleBackColor = True
        'TreeView1
        Me.TreeView1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.Location = New System.Drawing.Point(6, 5)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(143, 321)
        Me.TreeView1.TabIndex = 2
        'Labellr
        Me.Labellr.AutoSize = True
        Me.Labellr.BackColor = System.Drawing.Color.White
        Me.Labellr.Location = New System.Drawing.Point(896, 535)
        Me.Labellr.Name = "Labellr"
        Me.Labellr.Size = New System.Drawing.Size(47, 12)
        Me.Labellr.TabIndex = 127
        Me.Labellr.Text = "Labellr"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(763, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 12)
        Me.Label19.TabIndex = 128
        Me.Label19.Text = "门店"
        'ComboBox0
        Me.ComboBox0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox0.FormattingEnabled = True
        Me.ComboBox0.Location = New System.Drawing.Point(807, 44)
        Me.ComboBox0.Name = "ComboBox0"
        Me.ComboBox0.Size = New System.Drawing.Size(138, 20)
        Me.ComboBox0.TabIndex = 6
        'Button2
        Me.Button2.Location = New System.Drawing.Point(13, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(78, 23)
        Me.Button2.TabIndex = 129
        Me.Button2.Text = "F2新增单据"
        Me.Button2.UseVisualStyleBackColor = True
        'Panel4
        Me.Panel4.BackColor = System.Drawing.Color.Tomato
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.Button6)
        Me.Panel4.Controls.Add(Me.TextBox16)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Location = New System.Drawing.Point(472, 551)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(354, 115)
        Me.Panel4.TabIndex = 132
        Me.Panel4.Visible = False
        'Panel5
        Me.Panel5.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Button16)
        Me.Panel5.Location = New System.Drawing.Point(-11, -1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(382, 21)
        Me.Panel5.TabIndex = 5
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label22.Location = New System.Drawing.Point(15, 6)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 12)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "批量调拔入库"
        'Button16
        Me.Button16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(329, 2)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(30, 18)
        Me.Button16.TabIndex = 10
        Me.Button16.Text = "X"
        Me.Button16.UseVisualStyleBackColor = True
        'Button6
        Me.Button6.Location = New System.Drawing.Point(212, 65)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "调入"
        Me.Button6.UseVisualStyleBackColor = True
        'TextBox16
        Me.TextBox16.Location = New System.Drawing.Point(147, 38)
        Me.TextBox16.MaxLength = 15
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(140, 21)
        Me.TextBox16.TabIndex = 3
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(29, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(125, 12)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "对应的调拔出单编号："
        'Button17
        Me.Button17.Location = New System.Drawing.Point(339, 10)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(70, 23)
        Me.Button17.TabIndex = 133
        Me.Button17.Text = "批量调入"
        Me.Button17.UseVisualStyleBackColor = True
        Me.Button17.Visible = False
        'Button18
        Me.Button18.Location = New System.Drawing.Point(415, 10)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(65, 23)
        Me.Button18.TabIndex = 134
        Me.Button18.Text = "以销定购"
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button18.Visible = False
        'Panel6
        Me.Panel6.BackColor = System.Drawing.Color.Coral
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Button20)
        Me.Panel6.Controls.Add(Me.NumericUpDown2)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.NumericUpDown1)
        Me.Panel6.Controls.Add(Me.Label12)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(863, 558)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(304, 158)
        Me.Panel6.TabIndex = 135
        Me.Panel6.Visible = False
        'Button20
        Me.Button20.Location = New System.Drawing.Point(184, 120)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(75, 23)
        Me.Button20.TabIndex = 19
        Me.Button20.Text = "确定"
        Me.Button20.UseVisualStyleBackColor = True
        'NumericUpDown2
        Me.NumericUpDown2.Location = New System.Drawing.Point(104, 81)
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDown2.TabIndex = 17
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(50, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(209, 12)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "计算满足          天销售的库存量。"
        'NumericUpDown1
        Me.NumericUpDown1.Location = New System.Drawing.Point(104, 52)
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(54, 21)
        Me.NumericUpDown1.TabIndex = 16
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(50, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(209, 12)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "通过分析          天内的销售状况，"
        'Panel7
        Me.Panel7.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel7.Controls.Add(Me.Button19)
        Me.Panel7.Controls.Add(Me.Label11)
        Me.Panel7.Location = New System.Drawing.Point(-11, -1)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(323, 21)
        Me.Panel7.TabIndex = 0
        'Button19
        Me.Button19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(278, 1)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(30, 18)
        Me.Button19.TabIndex = 14
        Me.Button19.Text = "X"
        Me.Button19.UseVisualStyleBackColor = True
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label11.Location = New System.Drawing.Point(15, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "以销定购"
        'Button4
        Me.Button4.Location = New System.Drawing.Point(116, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 23)
        Me.Button4.TabIndex = 136
        Me.Button4.Text = "F5保存单据"
        Me.Button4.UseVisualStyleBackColor = True
        'LsDataGridView2
        Me.LsDataGridView2.AllowUserToAddRows = False
        Me.LsDataGridView2.AllowUserToResizeRows = False
        Me.LsDataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LsDataGridView2.Location = New System.Drawing.Point(28, 119)
        Me.LsDataGridView2.Name = "LsDataGridView2"
        Me.LsDataGridView2.ReadOnly = True
        Me.LsDataGridView2.RowHeadersVisible = False
        Me.LsDataGridView2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LsDataGridView2.RowTemplate.Height = 23
        Me.LsDataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LsDataGridView2.Size = New System.Drawing.Size(919, 364)
        Me.LsDataGridView2.TabIndex = 0
        'Button7
        Me.Button7.Location = New System.Drawing.Point(28, 536)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(49, 23)
        Me.Button7.TabIndex = 141
        Me.Button7.Text = "F4修改"
        Me.Button7.UseVisualStyleBackColor = True
        'Button13
        Me.Button13.Location = New System.Drawing.Point(28, 513)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(49, 23)
        Me.Button13.TabIndex = 142
        Me.Button13.Text = "F3新增"
        Me.Button13.UseVisualStyleBackColor = True
        'TextBox14
        Me.TextBox14.Location = New System.Drawing.Point(164, 535)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(18, 21)
        Me.TextBox14.TabIndex = 140
        Me.TextBox14.Visible = False
        'TextBox13
        Me.TextBox13.Location = New System.Drawing.Point(140, 535)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(18, 21)
        Me.TextBox13.TabIndex = 139
        Me.TextBox13.Visible = False
        'TextBox12
        Me.TextBox12.Location = New System.Drawing.Point(116, 535)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(18, 21)
        Me.TextBox12.TabIndex = 138
        Me.TextBox12.Visible = False
        'TextBox6
        Me.TextBox6.Location = New System.Drawing.Point(92, 535)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(18, 21)
        Me.TextBox6.TabIndex = 137
        Me.TextBox6.Visible = False
        'TextBoxpnt
        Me.TextBoxpnt.Location = New System.Drawing.Point(287, 187)
        Me.TextBoxpnt.Multiline = True
        Me.TextBoxpnt.Name = "TextBoxpnt"
        Me.TextBoxpnt.Size = New System.Drawing.Size(15, 21)
        Me.TextBoxpnt.TabIndex = 144
        Me.TextBoxpnt.Visible = False
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.Snow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.TextBoxpnt)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Button15)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Location = New System.Drawing.Point(571, 163)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(379, 228)
        Me.Panel1.TabIndex = 133
        Me.Panel1.Visible = False
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label27.Location = New System.Drawing.Point(72, 142)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 19)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "找零："
        'TextBox15
        Me.TextBox15.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(141, 137)
        Me.TextBox15.MaxLength = 15
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(140, 29)
        Me.TextBox15.TabIndex = 2
        Me.TextBox15.TabStop = False
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label26.Location = New System.Drawing.Point(72, 95)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(66, 19)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "实收："
        'TextBox5
        Me.TextBox5.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(141, 90)
        Me.TextBox5.MaxLength = 15
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(140, 29)
        Me.TextBox5.TabIndex = 1
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label24.Location = New System.Drawing.Point(72, 53)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 19)
        Me.Label24.TabIndex = 6
        Me.Label24.Text = "应收："
        'Panel2
        Me.Panel2.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Location = New System.Drawing.Point(-11, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(389, 21)
        Me.Panel2.TabIndex = 5
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label20.Location = New System.Drawing.Point(15, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 12)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "POS收现"
        'Button1
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(355, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 18)
        Me.Button1.TabIndex = 10
        Me.Button1.TabStop = False
        Me.Button1.Text = "X"
        Me.Button1.UseVisualStyleBackColor = True
        'Button15
        Me.Button15.Location = New System.Drawing.Point(206, 185)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 23)
        Me.Button15.TabIndex = 3
        Me.Button15.Text = "确定"
        Me.Button15.UseVisualStyleBackColor = True
        'TextBox4
        Me.TextBox4.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(141, 48)
        Me.TextBox4.MaxLength = 15
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(140, 29)
        Me.TextBox4.TabIndex = 0
        Me.TextBox4.TabStop = False
        'Panel3
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.TextBox22)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.TextBox21)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.TextBox18)
        Me.Panel3.Controls.Add(Me.ComboBox4)
        Me.Panel3.Controls.Add(Me.TextBox19)
        Me.Panel3.Controls.Add(Me.Button22)
        Me.Panel3.Controls.Add(Me.TextBox20)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Location = New System.Drawing.Point(157, 163)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(379, 228)
        Me.Panel3.TabIndex = 145
        Me.Panel3.Visible = False
        'TextBox22
        Me.TextBox22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(80, 83)
        Me.TextBox22.MaxLength = 15
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(92, 21)
        Me.TextBox22.TabIndex = 2
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(175, 88)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(41, 12)
        Me.Label35.TabIndex = 20
        Me.Label35.Text = "（元）"
        'Label36
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label36.Location = New System.Drawing.Point(6, 88)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(76, 12)
        Me.Label36.TabIndex = 19
        Me.Label36.Text = "应收："
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TextBox21
        Me.TextBox21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(79, 56)
        Me.TextBox21.MaxLength = 15
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(92, 21)
        Me.TextBox21.TabIndex = 1
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(174, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "（元）"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label25.Location = New System.Drawing.Point(40, 61)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(41, 12)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "折扣："
        'TextBox18
        Me.TextBox18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(79, 167)
        Me.TextBox18.MaxLength = 15
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(277, 21)
        Me.TextBox18.TabIndex = 5
        'ComboBox4
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(81, 141)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(91, 20)
        Me.ComboBox4.TabIndex = 4
        'TextBox19
        Me.TextBox19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(80, 114)
        Me.TextBox19.MaxLength = 15
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(92, 21)
        Me.TextBox19.TabIndex = 3
        'Button22
        Me.Button22.Location = New System.Drawing.Point(79, 194)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(92, 23)
        Me.Button22.TabIndex = 6
        Me.Button22.Text = "确定"
        Me.Button22.UseVisualStyleBackColor = True
        'TextBox20
        Me.TextBox20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(79, 30)
        Me.TextBox20.MaxLength = 15
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(92, 21)
        Me.TextBox20.TabIndex = 0
        Me.TextBox20.TabStop = False
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(175, 121)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(41, 12)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "（元）"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(174, 35)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(41, 12)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "（元）"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label32.Location = New System.Drawing.Point(40, 170)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 12)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "备注："
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label28.Location = New System.Drawing.Point(18, 144)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 12)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "支付方式："
        'Label29
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label29.Location = New System.Drawing.Point(6, 121)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(76, 12)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "实收："
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label30.Location = New System.Drawing.Point(14, 35)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(65, 12)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "货款总额："
        'Panel8
        Me.Panel8.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel8.Controls.Add(Me.Label31)
        Me.Panel8.Controls.Add(Me.Button21)
        Me.Panel8.Location = New System.Drawing.Point(-11, -1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(389, 21)
        Me.Panel8.TabIndex = 5
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label31.Location = New System.Drawing.Point(15, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 12)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "货款收支"
        'Button21
        Me.Button21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(355, 2)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(30, 18)
        Me.Button21.TabIndex = 10
        Me.Button21.TabStop = False
        Me.Button21.Text = "X"
        Me.Button21.UseVisualStyleBackColor = True
        'Paneldw
        Me.Paneldw.BackColor = System.Drawing.Color.DarkOrange
        Me.Paneldw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Paneldw.Controls.Add(Me.LsDataGridViewdw)
        Me.Paneldw.Controls.Add(Me.Buttondw1)
        Me.Paneldw.Controls.Add(Me.Buttondw2)
        Me.Paneldw.Controls.Add(Me.TreeViewdw)
        Me.Paneldw.Location = New System.Drawing.Point(16, 67)
        Me.Paneldw.Name = "Paneldw"
        Me.Paneldw.Size = New System.Drawing.Size(773, 330)
        Me.Paneldw.TabIndex = 147
        Me.Paneldw.Visible = False
        'LsDataGridViewdw
        Me.LsDataGridViewdw.AllowUserToAddRows = False
        Me.LsDataGridViewdw.AllowUserToDeleteRows = False
        Me.LsDataGridViewdw.AllowUserToResizeRows = False
        Me.LsDataGridViewdw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LsDataGridViewdw.Location = New System.Drawing.Point(192, 3)
        Me.LsDataGridViewdw.Name = "LsDataGridViewdw"
        Me.LsDataGridViewdw.ReadOnly = True
        Me.LsDataGridViewdw.RowHeadersVisible = False
        Me.LsDataGridViewdw.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LsDataGridViewdw.RowTemplate.Height = 23
        Me.LsDataGridViewdw.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LsDataGridViewdw.Size = New System.Drawing.Size(576, 297)
        Me.LsDataGridViewdw.TabIndex = 11
        'Buttondw1
        Me.Buttondw1.Location = New System.Drawing.Point(192, 304)
        Me.Buttondw1.Name = "Buttondw1"
        Me.Buttondw1.Size = New System.Drawing.Size(75, 23)
        Me.Buttondw1.TabIndex = 8
        Me.Buttondw1.Text = "&2添加"
        Me.Buttondw1.UseVisualStyleBackColor = True
        'Buttondw2
        Me.Buttondw2.Location = New System.Drawing.Point(693, 304)
        Me.Buttondw2.Name = "Buttondw2"
        Me.Buttondw2.Size = New System.Drawing.Size(75, 23)
        Me.Buttondw2.TabIndex = 7
        Me.Buttondw2.Text = "&3退回"
        Me.Buttondw2.UseVisualStyleBackColor = True
        'TreeViewdw
        Me.TreeViewdw.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TreeViewdw.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewdw.Location = New System.Drawing.Point(3, 3)
        Me.TreeViewdw.Name = "TreeViewdw"
        Me.TreeViewdw.Size = New System.Drawing.Size(183, 321)
        Me.TreeViewdw.TabIndex = 2
        'Panel9
        Me.Panel9.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel9.Controls.Add(Me.Panel10)
        Me.Panel9.Controls.Add(Me.Button8)
        Me.Panel9.Controls.Add(Me.LsDataGridView3)
        Me.Panel9.Location = New System.Drawing.Point(321, 95)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(801, 340)
        Me.Panel9.TabIndex = 148
        Me.Panel9.Visible = False
        'Panel10
        Me.Panel10.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel10.Controls.Add(Me.Label37)
        Me.Panel10.Controls.Add(Me.Button10)
        Me.Panel10.Location = New System.Drawing.Point(-16, -1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(827, 21)
        Me.Panel10.TabIndex = 153
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label37.Location = New System.Drawing.Point(22, 4)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 12)
        Me.Label37.TabIndex = 152
        Me.Label37.Text = "该单据商品明细"
        'Button10
        Me.Button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(775, 1)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 18)
        Me.Button10.TabIndex = 151
        Me.Button10.TabStop = False
        Me.Button10.Text = "X"
        Me.Button10.UseVisualStyleBackColor = True
        'Button8
        Me.Button8.Location = New System.Drawing.Point(706, 314)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 150
        Me.Button8.Text = "加入"
        Me.Button8.UseVisualStyleBackColor = True
        'LsDataGridView3
        Me.LsDataGridView3.AllowUserToAddRows = False
        Me.LsDataGridView3.AllowUserToResizeRows = False
        Me.LsDataGridView3.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.LsDataGridView3.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.LsDataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LsDataGridView3.Location = New System.Drawing.Point(4, 23)
        Me.LsDataGridView3.Name = "LsDataGridView3"
        Me.LsDataGridView3.RowHeadersVisible = False
        Me.LsDataGridView3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.LsDataGridView3.RowTemplate.Height = 23
        Me.LsDataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LsDataGridView3.Size = New System.Drawing.Size(789, 289)
        Me.LsDataGridView3.TabIndex = 149
        'Panelinfo
        Me.Panelinfo.BackColor = System.Drawing.Color.Gainsboro
        Me.Panelinfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelinfo.Controls.Add(Me.GroupBox3)
        Me.Panelinfo.Controls.Add(Me.GroupBox1)
        Me.Panelinfo.Controls.Add(Me.Panel12)
        Me.Panelinfo.Location = New System.Drawing.Point(276, 47)
        Me.Panelinfo.Name = "Panelinfo"
        Me.Panelinfo.Size = New System.Drawing.Size(811, 342)
        Me.Panelinfo.TabIndex = 146
        Me.Panelinfo.Visible = False
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.LsDataGridView4)
        Me.GroupBox3.Location = New System.Drawing.Point(247, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(556, 308)
        Me.GroupBox3.TabIndex = 151
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "最近往来"
        'LsDataGridView4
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
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 305)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "相关资料"
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(47, 12)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Label38"
        'Panel12
        Me.Panel12.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Panel12.Controls.Add(Me.Label48)
        Me.Panel12.Controls.Add(Me.Button24)
        Me.Panel12.Location = New System.Drawing.Point(-11, -1)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(861, 21)
        Me.Panel12.TabIndex = 5
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label48.Location = New System.Drawing.Point(15, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(53, 12)
        Me.Label48.TabIndex = 11
        Me.Label48.Text = "相关信息"
        'Button24
        Me.Button24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(782, 2)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(30, 18)
        Me.Button24.TabIndex = 10
        Me.Button24.TabStop = False
        Me.Button24.Text = "X"
        Me.Button24.UseVisualStyleBackColor = True
        'PictureBox1
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.单据1
        Me.PictureBox1.Location = New System.Drawing.Point(12, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(951, 538)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        'sp_in
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(979, 607)
        Me.Controls.Add(Me.Panelinfo)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Paneldw)
        Me.Controls.Add(Me.Panelcp)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.LsDataGridView2)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Labelcp)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Labeljldw)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.ComboBox0)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Labellr)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Labeldw)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "sp_in"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "sp_in"
        Me.Panelcp.ResumeLayout(False)
        CType(Me.LsDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.LsDataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Paneldw.ResumeLayout(False)
        CType(Me.LsDataGridViewdw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.LsDataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelinfo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.LsDataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class syvevo_cp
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.dm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sx2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.sx3 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.catid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.keywords = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.price = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.syvevo_gqsl = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.period = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.thumb = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dm, Me.mc, Me.sx2, Me.sx3, Me.catid, Me.tid, Me.keywords, Me.price, Me.syvevo_gqsl, Me.period, Me.bz, Me.thumb})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.Size = New System.Drawing.Size(800, 360)
        Me.DataGridView1.TabIndex = 0
        '
        'dm
        '
        Me.dm.DataPropertyName = "dm"
        Me.dm.FillWeight = 60.0!
        Me.dm.HeaderText = "编码"
        Me.dm.Name = "dm"
        Me.dm.ReadOnly = True
        '
        'mc
        '
        Me.mc.DataPropertyName = "mc"
        Me.mc.FillWeight = 100.0!
        Me.mc.HeaderText = "名称"
        Me.mc.Name = "mc"
        Me.mc.ReadOnly = True
        '
        'sx2
        '
        Me.sx2.DataPropertyName = "sx2"
        Me.sx2.FillWeight = 36.0!
        Me.sx2.HeaderText = "产品"
        Me.sx2.Name = "sx2"
        '
        'sx3
        '
        Me.sx3.DataPropertyName = "sx3"
        Me.sx3.FillWeight = 36.0!
        Me.sx3.HeaderText = "求购"
        Me.sx3.Name = "sx3"
        '
        'catid
        '
        Me.catid.DataPropertyName = "catid"
        Me.catid.FillWeight = 45.0!
        Me.catid.HeaderText = "分类"
        Me.catid.Name = "catid"
        '
        'tid
        '
        Me.tid.DataPropertyName = "tid"
        Me.tid.FillWeight = 45.0!
        Me.tid.HeaderText = "类型"
        Me.tid.Name = "tid"
        '
        'keywords
        '
        Me.keywords.DataPropertyName = "keywords"
        Me.keywords.FillWeight = 100.0!
        Me.keywords.HeaderText = "关键词"
        Me.keywords.Name = "keywords"
        '
        'price
        '
        Me.price.DataPropertyName = "price"
        Me.price.FillWeight = 55.0!
        Me.price.HeaderText = "价格"
        Me.price.Name = "price"
        '
        'syvevo_gqsl
        '
        Me.syvevo_gqsl.DataPropertyName = "syvevo_gqsl"
        Me.syvevo_gqsl.FillWeight = 55.0!
        Me.syvevo_gqsl.HeaderText = "数量"
        Me.syvevo_gqsl.Name = "syvevo_gqsl"
        '
        'period
        '
        Me.period.DataPropertyName = "period"
        Me.period.FillWeight = 50.0!
        Me.period.HeaderText = "有效期"
        Me.period.Name = "period"
        '
        'bz
        '
        Me.bz.DataPropertyName = "bz"
        Me.bz.FillWeight = 100.0!
        Me.bz.HeaderText = "说明"
        Me.bz.Name = "bz"
        '
        'thumb
        '
        Me.thumb.DataPropertyName = "thumb"
        Me.thumb.FillWeight = 95.0!
        Me.thumb.HeaderText = "缩略图"
        Me.thumb.Name = "thumb"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 389)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(305, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "缩略图：程序目录下thumb文件夹中的文件名"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(656, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&s保存"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(737, 384)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&u上传"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'syvevo_cp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 419)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "syvevo_cp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "发布管理"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents dm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sx2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents sx3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents catid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents keywords As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents syvevo_gqsl As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents period As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents thumb As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class

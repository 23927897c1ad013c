<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim ProfessionalRenderer1 As System.Windows.Forms.ToolStripProfessionalRenderer = New System.Windows.Forms.ToolStripProfessionalRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.数据库设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.数据备份ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.省份地区对应表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.客户信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.Excel计价表导入模板ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开首重续重计价表模板ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开自定义计价表模板ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开通票计价表模板ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开实重计价表模板ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.计价表默认模板设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.首重续重计价表模板ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.自定义计价表模板ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.通票计价表模板ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.实重计价表模板ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.优惠计价表模板ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.按重量区间计价方式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.首重续重计价表按续重ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.自定义计价表按重量范围ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.通票计价表按票数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.按实重计价表按重量ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.优惠计价表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.收件记录导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.收件记录录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.运费计算ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.账单生成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.账单核对ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.账单导出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.月结款生成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.月结款核对ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.月结款查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.客户月结款统计ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.面单领用ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.领用记录导入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.面单已使用明细ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.面单未使用明细ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.帮助文档ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.在线帮助LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.访问官网ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于出账易ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.在线检查更新UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.免责声明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabControl1 = New MdiTabControl.TabControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripSeparator5, Me.ToolStripButton4, Me.ToolStripSeparator6, Me.ToolStripButton5, Me.ToolStripSeparator7, Me.ToolStripButton6, Me.ToolStripSeparator8, Me.ToolStripButton7, Me.ToolStripSeparator4, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(0, 35)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1001, 35)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.数据库设置ToolStripMenuItem, Me.数据备份ToolStripMenuItem})
        Me.ToolStripButton1.Image = My.Resources.Resources.归档
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(100, 32)
        Me.ToolStripButton1.Text = "基础数据"
        '
        '数据库设置ToolStripMenuItem
        '
        Me.数据库设置ToolStripMenuItem.Image = My.Resources.Resources.数据库图标
        Me.数据库设置ToolStripMenuItem.Name = "数据库设置ToolStripMenuItem"
        Me.数据库设置ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.数据库设置ToolStripMenuItem.Text = "数据库设置"
        '
        '数据备份ToolStripMenuItem
        '
        Me.数据备份ToolStripMenuItem.Image = My.Resources.Resources.程序现在备份
        Me.数据备份ToolStripMenuItem.Name = "数据备份ToolStripMenuItem"
        Me.数据备份ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.数据备份ToolStripMenuItem.Text = "数据备份"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.省份地区对应表ToolStripMenuItem, Me.ToolStripSeparator13, Me.客户信息ToolStripMenuItem, Me.ToolStripSeparator12, Me.Excel计价表导入模板ToolStripMenuItem})
        Me.ToolStripButton3.Image = My.Resources.Resources.乘客添加
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(101, 32)
        Me.ToolStripButton3.Text = "计价设置"
        '
        '省份地区对应表ToolStripMenuItem
        '
        Me.省份地区对应表ToolStripMenuItem.Image = My.Resources.Resources.计价表
        Me.省份地区对应表ToolStripMenuItem.Name = "省份地区对应表ToolStripMenuItem"
        Me.省份地区对应表ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.省份地区对应表ToolStripMenuItem.Text = "省份地区对应表(联运管理)..."
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(186, 6)
        '
        '客户信息ToolStripMenuItem
        '
        Me.客户信息ToolStripMenuItem.Image = My.Resources.Resources.客户信息
        Me.客户信息ToolStripMenuItem.Name = "客户信息ToolStripMenuItem"
        Me.客户信息ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.客户信息ToolStripMenuItem.Text = "客户信息(新增客户)..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(186, 6)
        Me.ToolStripSeparator12.Visible = False
        '
        'Excel计价表导入模板ToolStripMenuItem
        '
        Me.Excel计价表导入模板ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开首重续重计价表模板ToolStripMenuItem1, Me.打开自定义计价表模板ToolStripMenuItem, Me.打开通票计价表模板ToolStripMenuItem1, Me.打开实重计价表模板ToolStripMenuItem1})
        Me.Excel计价表导入模板ToolStripMenuItem.Image = My.Resources.Resources.导入
        Me.Excel计价表导入模板ToolStripMenuItem.Name = "Excel计价表导入模板ToolStripMenuItem"
        Me.Excel计价表导入模板ToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.Excel计价表导入模板ToolStripMenuItem.Text = "Excel计价表导入模板"
        Me.Excel计价表导入模板ToolStripMenuItem.Visible = False
        '
        '打开首重续重计价表模板ToolStripMenuItem1
        '
        Me.打开首重续重计价表模板ToolStripMenuItem1.Image = My.Resources.Resources._4如果
        Me.打开首重续重计价表模板ToolStripMenuItem1.Name = "打开首重续重计价表模板ToolStripMenuItem1"
        Me.打开首重续重计价表模板ToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.打开首重续重计价表模板ToolStripMenuItem1.Text = "打开首重续重计价表模板"
        '
        '打开自定义计价表模板ToolStripMenuItem
        '
        Me.打开自定义计价表模板ToolStripMenuItem.Image = My.Resources.Resources._4如果
        Me.打开自定义计价表模板ToolStripMenuItem.Name = "打开自定义计价表模板ToolStripMenuItem"
        Me.打开自定义计价表模板ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.打开自定义计价表模板ToolStripMenuItem.Text = "打开自定义计价表模板"
        '
        '打开通票计价表模板ToolStripMenuItem1
        '
        Me.打开通票计价表模板ToolStripMenuItem1.Image = My.Resources.Resources._4如果
        Me.打开通票计价表模板ToolStripMenuItem1.Name = "打开通票计价表模板ToolStripMenuItem1"
        Me.打开通票计价表模板ToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.打开通票计价表模板ToolStripMenuItem1.Text = "打开通票计价表模板"
        '
        '打开实重计价表模板ToolStripMenuItem1
        '
        Me.打开实重计价表模板ToolStripMenuItem1.Image = My.Resources.Resources._4如果
        Me.打开实重计价表模板ToolStripMenuItem1.Name = "打开实重计价表模板ToolStripMenuItem1"
        Me.打开实重计价表模板ToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.打开实重计价表模板ToolStripMenuItem1.Text = "打开实重计价表模板"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.计价表默认模板设置ToolStripMenuItem, Me.按重量区间计价方式ToolStripMenuItem, Me.ToolStripSeparator9, Me.首重续重计价表按续重ToolStripMenuItem, Me.自定义计价表按重量范围ToolStripMenuItem, Me.通票计价表按票数ToolStripMenuItem, Me.按实重计价表按重量ToolStripMenuItem, Me.ToolStripSeparator14, Me.优惠计价表ToolStripMenuItem})
        Me.ToolStripButton4.Image = My.Resources.Resources.复制面单二维码
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(113, 32)
        Me.ToolStripButton4.Text = "计价设置"
        '
        '计价表默认模板设置ToolStripMenuItem
        '
        Me.计价表默认模板设置ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.首重续重计价表模板ToolStripMenuItem1, Me.自定义计价表模板ToolStripMenuItem1, Me.通票计价表模板ToolStripMenuItem1, Me.实重计价表模板ToolStripMenuItem1, Me.ToolStripSeparator16, Me.优惠计价表模板ToolStripMenuItem})
        Me.计价表默认模板设置ToolStripMenuItem.Image = My.Resources.Resources.计价
        Me.计价表默认模板设置ToolStripMenuItem.Name = "计价表默认模板设置ToolStripMenuItem"
        Me.计价表默认模板设置ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.计价表默认模板设置ToolStripMenuItem.Text = "计价表系统默认模板设置"
        Me.计价表默认模板设置ToolStripMenuItem.Visible = False
        '
        '首重续重计价表模板ToolStripMenuItem1
        '
        Me.首重续重计价表模板ToolStripMenuItem1.Name = "首重续重计价表模板ToolStripMenuItem1"
        Me.首重续重计价表模板ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.首重续重计价表模板ToolStripMenuItem1.Text = "首重续重计价表模板"
        '
        '自定义计价表模板ToolStripMenuItem1
        '
        Me.自定义计价表模板ToolStripMenuItem1.Name = "自定义计价表模板ToolStripMenuItem1"
        Me.自定义计价表模板ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.自定义计价表模板ToolStripMenuItem1.Text = "自定义计价表模板"
        '
        '通票计价表模板ToolStripMenuItem1
        '
        Me.通票计价表模板ToolStripMenuItem1.Name = "通票计价表模板ToolStripMenuItem1"
        Me.通票计价表模板ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.通票计价表模板ToolStripMenuItem1.Text = "通票计价表模板"
        '
        '实重计价表模板ToolStripMenuItem1
        '
        Me.实重计价表模板ToolStripMenuItem1.Name = "实重计价表模板ToolStripMenuItem1"
        Me.实重计价表模板ToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.实重计价表模板ToolStripMenuItem1.Text = "实重计价表模板"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(181, 6)
        '
        '优惠计价表模板ToolStripMenuItem
        '
        Me.优惠计价表模板ToolStripMenuItem.Name = "优惠计价表模板ToolStripMenuItem"
        Me.优惠计价表模板ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.优惠计价表模板ToolStripMenuItem.Text = "优惠计价表模板"
        '
        '按重量区间计价方式ToolStripMenuItem
        '
        Me.按重量区间计价方式ToolStripMenuItem.Image = My.Resources.Resources._4如果
        Me.按重量区间计价方式ToolStripMenuItem.Name = "按重量区间计价方式ToolStripMenuItem"
        Me.按重量区间计价方式ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.按重量区间计价方式ToolStripMenuItem.Text = "按重量区间计价方式"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(213, 6)
        '
        '首重续重计价表按续重ToolStripMenuItem
        '
        Me.首重续重计价表按续重ToolStripMenuItem.Image = My.Resources.Resources.地址库
        Me.首重续重计价表按续重ToolStripMenuItem.Name = "首重续重计价表按续重ToolStripMenuItem"
        Me.首重续重计价表按续重ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.首重续重计价表按续重ToolStripMenuItem.Text = "首重续重计价表按续重"
        '
        '自定义计价表按重量范围ToolStripMenuItem
        '
        Me.自定义计价表按重量范围ToolStripMenuItem.Image = My.Resources.Resources.地址库
        Me.自定义计价表按重量范围ToolStripMenuItem.Name = "自定义计价表按重量范围ToolStripMenuItem"
        Me.自定义计价表按重量范围ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.自定义计价表按重量范围ToolStripMenuItem.Text = "自定义计价表按重量范围"
        '
        '通票计价表按票数ToolStripMenuItem
        '
        Me.通票计价表按票数ToolStripMenuItem.Image = My.Resources.Resources.地址库
        Me.通票计价表按票数ToolStripMenuItem.Name = "通票计价表按票数ToolStripMenuItem"
        Me.通票计价表按票数ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.通票计价表按票数ToolStripMenuItem.Text = "通票计价表按票数"
        '
        '按实重计价表按重量ToolStripMenuItem
        '
        Me.按实重计价表按重量ToolStripMenuItem.Image = My.Resources.Resources.地址库
        Me.按实重计价表按重量ToolStripMenuItem.Name = "按实重计价表按重量ToolStripMenuItem"
        Me.按实重计价表按重量ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.按实重计价表按重量ToolStripMenuItem.Text = "按实重计价表按重量"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(213, 6)
        '
        '优惠计价表ToolStripMenuItem
        '
        Me.优惠计价表ToolStripMenuItem.Image = My.Resources.Resources._4如果
        Me.优惠计价表ToolStripMenuItem.Name = "优惠计价表ToolStripMenuItem"
        Me.优惠计价表ToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.优惠计价表ToolStripMenuItem.Text = "优惠计价表"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.收件记录导入ToolStripMenuItem, Me.收件记录录入ToolStripMenuItem, Me.ToolStripSeparator11, Me.运费计算ToolStripMenuItem})
        Me.ToolStripButton5.Image = My.Resources.Resources.导入
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(97, 32)
        Me.ToolStripButton5.Text = "单据录入"
        '
        '收件记录导入ToolStripMenuItem
        '
        Me.收件记录导入ToolStripMenuItem.Image = My.Resources.Resources.导入
        Me.收件记录导入ToolStripMenuItem.Name = "收件记录导入ToolStripMenuItem"
        Me.收件记录导入ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.收件记录导入ToolStripMenuItem.Text = "收件记录导入"
        '
        '收件记录录入ToolStripMenuItem
        '
        Me.收件记录录入ToolStripMenuItem.Image = My.Resources.Resources.乘客添加
        Me.收件记录录入ToolStripMenuItem.Name = "收件记录录入ToolStripMenuItem"
        Me.收件记录录入ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.收件记录录入ToolStripMenuItem.Text = "收件记录录入"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(145, 6)
        '
        '运费计算ToolStripMenuItem
        '
        Me.运费计算ToolStripMenuItem.Image = My.Resources.Resources._4如果
        Me.运费计算ToolStripMenuItem.Name = "运费计算ToolStripMenuItem"
        Me.运费计算ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.运费计算ToolStripMenuItem.Text = "运费计算"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.账单生成ToolStripMenuItem, Me.账单核对ToolStripMenuItem, Me.账单导出ToolStripMenuItem, Me.ToolStripSeparator10, Me.月结款生成ToolStripMenuItem, Me.月结款核对ToolStripMenuItem, Me.月结款查询ToolStripMenuItem, Me.ToolStripSeparator15, Me.客户月结款统计ToolStripMenuItem})
        Me.ToolStripButton6.Image = My.Resources.Resources.地址库
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(125, 32)
        Me.ToolStripButton6.Text = "账单结算登记"
        '
        '账单生成ToolStripMenuItem
        '
        Me.账单生成ToolStripMenuItem.Image = My.Resources.Resources.乘客添加
        Me.账单生成ToolStripMenuItem.Name = "账单生成ToolStripMenuItem"
        Me.账单生成ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.账单生成ToolStripMenuItem.Text = "账单生成"
        '
        '账单核对ToolStripMenuItem
        '
        Me.账单核对ToolStripMenuItem.Image = My.Resources.Resources.计价表
        Me.账单核对ToolStripMenuItem.Name = "账单核对ToolStripMenuItem"
        Me.账单核对ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.账单核对ToolStripMenuItem.Text = "账单核对"
        '
        '账单导出ToolStripMenuItem
        '
        Me.账单导出ToolStripMenuItem.Image = My.Resources.Resources.导出
        Me.账单导出ToolStripMenuItem.Name = "账单导出ToolStripMenuItem"
        Me.账单导出ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.账单导出ToolStripMenuItem.Text = "账单导出"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(157, 6)
        '
        '月结款生成ToolStripMenuItem
        '
        Me.月结款生成ToolStripMenuItem.Image = My.Resources.Resources.乘客添加
        Me.月结款生成ToolStripMenuItem.Name = "月结款生成ToolStripMenuItem"
        Me.月结款生成ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.月结款生成ToolStripMenuItem.Text = "月结款生成"
        '
        '月结款核对ToolStripMenuItem
        '
        Me.月结款核对ToolStripMenuItem.Image = My.Resources.Resources.计价表
        Me.月结款核对ToolStripMenuItem.Name = "月结款核对ToolStripMenuItem"
        Me.月结款核对ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.月结款核对ToolStripMenuItem.Text = "月结款核对"
        '
        '月结款查询ToolStripMenuItem
        '
        Me.月结款查询ToolStripMenuItem.Image = My.Resources.Resources.查询
        Me.月结款查询ToolStripMenuItem.Name = "月结款查询ToolStripMenuItem"
        Me.月结款查询ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.月结款查询ToolStripMenuItem.Text = "月结款查询"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(157, 6)
        '
        '客户月结款统计ToolStripMenuItem
        '
        Me.客户月结款统计ToolStripMenuItem.Image = My.Resources.Resources._4如果
        Me.客户月结款统计ToolStripMenuItem.Name = "客户月结款统计ToolStripMenuItem"
        Me.客户月结款统计ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.客户月结款统计ToolStripMenuItem.Text = "客户月结款统计"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.面单领用ToolStripMenuItem, Me.领用记录导入ToolStripMenuItem, Me.ToolStripSeparator17, Me.面单已使用明细ToolStripMenuItem, Me.面单未使用明细ToolStripMenuItem})
        Me.ToolStripButton7.Image = My.Resources.Resources.计价
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(105, 32)
        Me.ToolStripButton7.Text = "面单记录"
        '
        '面单领用ToolStripMenuItem
        '
        Me.面单领用ToolStripMenuItem.Image = My.Resources.Resources.乘客添加
        Me.面单领用ToolStripMenuItem.Name = "面单领用ToolStripMenuItem"
        Me.面单领用ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.面单领用ToolStripMenuItem.Text = "面单领用记录"
        '
        '领用记录导入ToolStripMenuItem
        '
        Me.领用记录导入ToolStripMenuItem.Image = My.Resources.Resources.导入
        Me.领用记录导入ToolStripMenuItem.Name = "领用记录导入ToolStripMenuItem"
        Me.领用记录导入ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.领用记录导入ToolStripMenuItem.Text = "领用记录导入"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(157, 6)
        '
        '面单已使用明细ToolStripMenuItem
        '
        Me.面单已使用明细ToolStripMenuItem.Image = My.Resources.Resources.查询
        Me.面单已使用明细ToolStripMenuItem.Name = "面单已使用明细ToolStripMenuItem"
        Me.面单已使用明细ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.面单已使用明细ToolStripMenuItem.Text = "面单已使用明细"
        '
        '面单未使用明细ToolStripMenuItem
        '
        Me.面单未使用明细ToolStripMenuItem.Image = My.Resources.Resources.查询
        Me.面单未使用明细ToolStripMenuItem.Name = "面单未使用明细ToolStripMenuItem"
        Me.面单未使用明细ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.面单未使用明细ToolStripMenuItem.Text = "面单未使用明细"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 35)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.帮助文档ToolStripMenuItem, Me.在线帮助LToolStripMenuItem, Me.ToolStripSeparator2, Me.访问官网ToolStripMenuItem, Me.关于出账易ToolStripMenuItem, Me.ToolStripSeparator3, Me.在线检查更新UToolStripMenuItem, Me.免责声明ToolStripMenuItem})
        Me.ToolStripButton2.Image = My.Resources.Resources.帮助1
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(78, 32)
        Me.ToolStripButton2.Text = "帮助"
        '
        '帮助文档ToolStripMenuItem
        '
        Me.帮助文档ToolStripMenuItem.Name = "帮助文档ToolStripMenuItem"
        Me.帮助文档ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.帮助文档ToolStripMenuItem.Text = "帮助文档"
        '
        '在线帮助LToolStripMenuItem
        '
        Me.在线帮助LToolStripMenuItem.Image = My.Resources.Resources.帮助1
        Me.在线帮助LToolStripMenuItem.Name = "在线帮助LToolStripMenuItem"
        Me.在线帮助LToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.在线帮助LToolStripMenuItem.Text = "帮助L"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(162, 6)
        '
        '访问官网ToolStripMenuItem
        '
        Me.访问官网ToolStripMenuItem.Image = My.Resources.Resources.访问官网
        Me.访问官网ToolStripMenuItem.Name = "访问官网ToolStripMenuItem"
        Me.访问官网ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.访问官网ToolStripMenuItem.Text = "访问官网..."
        '
        '关于出账易ToolStripMenuItem
        '
        Me.关于出账易ToolStripMenuItem.Name = "关于出账易ToolStripMenuItem"
        Me.关于出账易ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.关于出账易ToolStripMenuItem.Text = "关于出账易..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(162, 6)
        '
        '在线检查更新UToolStripMenuItem
        '
        Me.在线检查更新UToolStripMenuItem.Image = My.Resources.Resources.导入
        Me.在线检查更新UToolStripMenuItem.Name = "在线检查更新UToolStripMenuItem"
        Me.在线检查更新UToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.在线检查更新UToolStripMenuItem.Text = "在线检查更新U"
        '
        '免责声明ToolStripMenuItem
        '
        Me.免责声明ToolStripMenuItem.Name = "免责声明ToolStripMenuItem"
        Me.免责声明ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.免责声明ToolStripMenuItem.Text = "免责声明"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 586)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1001, 26)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 21)
        Me.ToolStripStatusLabel1.Text = "当前时间："
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.启动数据库
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(172, 21)
        Me.ToolStripStatusLabel2.Text = "数据库未连接，请设置"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel3.Image = My.Resources.Resources.客户信息
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(241, 21)
        Me.ToolStripStatusLabel3.Text = "还未注册快递出账易，请联系客服"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Image = My.Resources.Resources.访问官网
        Me.ToolStripStatusLabel4.IsLink = True
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(195, 21)
        Me.ToolStripStatusLabel4.Text = "http://www.vendor.example/"
        '
        'TabControl1
        '
        Me.TabControl1.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.TabControl1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 35)
        ProfessionalRenderer1.RoundedEdges = True
        Me.TabControl1.MenuRenderer = ProfessionalRenderer1
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TabControl1.Size = New System.Drawing.Size(1001, 551)
        Me.TabControl1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.TabControl1.TabBorderEnhanced = True
        Me.TabControl1.TabCloseButtonImage = Nothing
        Me.TabControl1.TabCloseButtonImageDisabled = Nothing
        Me.TabControl1.TabCloseButtonImageHot = Nothing
        Me.TabControl1.TabGlassGradient = True
        Me.TabControl1.TabIndex = 12
        Me.TabControl1.TabOffset = 1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer3
        '
        Me.Timer3.Interval = 67
        '
        'Timer4
        '
        Me.Timer4.Enabled = True
        Me.Timer4.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 612)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "快递出账易"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TabControl1 As MdiTabControl.TabControl
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 数据库设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents 帮助文档ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在线帮助LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 访问官网ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于出账易ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 在线检查更新UToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 省份地区对应表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 客户信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 首重续重计价表按续重ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自定义计价表按重量范围ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通票计价表按票数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 按实重计价表按重量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收件记录导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 收件记录录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 账单生成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 账单核对ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 账单导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 月结款生成ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 月结款核对ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 月结款查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 面单领用ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 面单已使用明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 面单未使用明细ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 运费计算ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Excel计价表导入模板ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开首重续重计价表模板ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开自定义计价表模板ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开通票计价表模板ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开实重计价表模板ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 计价表默认模板设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 首重续重计价表模板ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自定义计价表模板ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通票计价表模板ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 实重计价表模板ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 优惠计价表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 客户月结款统计ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 优惠计价表模板ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 领用记录导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 数据备份ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 按重量区间计价方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents 免责声明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class

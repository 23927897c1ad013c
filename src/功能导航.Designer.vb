<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 功能导航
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(功能导航))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = Global.快递出账易.My.Resources.快递临时单
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel1.Location = New System.Drawing.Point(60, 182)
        Me.Panel1.Name = "面单录入"
        Me.Panel1.Size = New System.Drawing.Size(40, 50)
        Me.Panel1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Panel1, "对全部的面单信息进行录入、查询、修改、删除等管理操作。")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(56, 236)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "寄件录入"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(56, 360)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "领用记录"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = Global.快递出账易.My.Resources.快递临时单
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel2.Location = New System.Drawing.Point(60, 306)
        Me.Panel2.Name = "领用记录"
        Me.Panel2.Size = New System.Drawing.Size(40, 50)
        Me.Panel2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Panel2, "对所有的面单领用情况进行登记。")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(195, 298)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "运费计算"
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = Global.快递出账易.My.Resources.yunfei1
        Me.Panel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel3.Location = New System.Drawing.Point(199, 244)
        Me.Panel3.Name = "运费计算"
        Me.Panel3.Size = New System.Drawing.Size(40, 50)
        Me.Panel3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.Panel3, "对每一单面单的运费进行计算。")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(346, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "账单生成"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = Global.快递出账易.My.Resources.TubeLogo
        Me.Panel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel4.Location = New System.Drawing.Point(350, 162)
        Me.Panel4.Name = "账单生成"
        Me.Panel4.Size = New System.Drawing.Size(40, 50)
        Me.Panel4.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Panel4, "生成分店每月的账单信息。")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(346, 298)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "账单校对"
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = Global.快递出账易.My.Resources.TubeLogo
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel5.Location = New System.Drawing.Point(350, 244)
        Me.Panel5.Name = "账单校对"
        Me.Panel5.Size = New System.Drawing.Size(40, 50)
        Me.Panel5.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Panel5, "与快递供应商提供的账单进行全面比对。")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(344, 380)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "订单导出"
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = Global.快递出账易.My.Resources.TubeLogo
        Me.Panel6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel6.Location = New System.Drawing.Point(348, 326)
        Me.Panel6.Name = "订单导出"
        Me.Panel6.Size = New System.Drawing.Size(40, 50)
        Me.Panel6.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.Panel6, "将账单信息输出到准备好的Excel格式文件中。")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(498, 380)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "月结款生成"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(500, 298)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "月结款校对"
        '
        'Panel7
        '
        Me.Panel7.BackgroundImage = Global.快递出账易.My.Resources.快递临时单
        Me.Panel7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel7.Location = New System.Drawing.Point(511, 326)
        Me.Panel7.Name = "月结款生成"
        Me.Panel7.Size = New System.Drawing.Size(40, 50)
        Me.Panel7.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.Panel7, "从账单信息中汇总出分店的月结信息。")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(500, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "月结款管理"
        '
        'Panel8
        '
        Me.Panel8.BackgroundImage = Global.快递出账易.My.Resources.快递临时单
        Me.Panel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel8.Location = New System.Drawing.Point(513, 244)
        Me.Panel8.Name = "月结款校对"
        Me.Panel8.Size = New System.Drawing.Size(40, 50)
        Me.Panel8.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.Panel8, "与每月的月结账单信息进行核对。")
        '
        'Panel9
        '
        Me.Panel9.BackgroundImage = Global.快递出账易.My.Resources.快递临时单
        Me.Panel9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel9.Location = New System.Drawing.Point(513, 162)
        Me.Panel9.Name = "月结款查询"
        Me.Panel9.Size = New System.Drawing.Size(40, 50)
        Me.Panel9.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.Panel9, "查询每月的月结账单信息。")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(655, 298)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "客户账目表"
        '
        'Panel10
        '
        Me.Panel10.BackgroundImage = Global.快递出账易.My.Resources.jijian
        Me.Panel10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel10.Location = New System.Drawing.Point(667, 244)
        Me.Panel10.Name = "客户月结账目统计"
        Me.Panel10.Size = New System.Drawing.Size(40, 50)
        Me.Panel10.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.Panel10, "将每一个分店的账单合并并生成月结账单信息。")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(828, 236)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "免单领用"
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = Global.快递出账易.My.Resources.TubeLogo
        Me.Panel11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel11.Location = New System.Drawing.Point(833, 182)
        Me.Panel11.Name = "免单领用"
        Me.Panel11.Size = New System.Drawing.Size(40, 50)
        Me.Panel11.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.Panel11, "记录分店面单免单情况。")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(815, 360)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 12)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "领用记录导入"
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = Global.快递出账易.My.Resources.TubeLogo
        Me.Panel12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel12.Location = New System.Drawing.Point(833, 306)
        Me.Panel12.Name = "面单录入"
        Me.Panel12.Size = New System.Drawing.Size(40, 50)
        Me.Panel12.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.Panel12, "将Android端数据同步到电脑上，方便输出和后续的面单管理。")
        '
        'Panel13
        '
        Me.Panel13.BackgroundImage = Global.快递出账易.My.Resources.变色框
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel13.Enabled = False
        Me.Panel13.Location = New System.Drawing.Point(115, 220)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(14, 14)
        Me.Panel13.TabIndex = 18
        '
        'Panel14
        '
        Me.Panel14.BackgroundImage = Global.快递出账易.My.Resources.变色框
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel14.Enabled = False
        Me.Panel14.Location = New System.Drawing.Point(133, 236)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(16, 16)
        Me.Panel14.TabIndex = 19
        '
        'Panel15
        '
        Me.Panel15.BackgroundImage = Global.快递出账易.My.Resources.变色框
        Me.Panel15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel15.Enabled = False
        Me.Panel15.Location = New System.Drawing.Point(153, 252)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(12, 12)
        Me.Panel15.TabIndex = 20
        '
        'Panel17
        '
        Me.Panel17.BackgroundImage = Global.快递出账易.My.Resources.变色框
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel17.Enabled = False
        Me.Panel17.Location = New System.Drawing.Point(153, 283)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(15, 15)
        Me.Panel17.TabIndex = 22
        '
        'Panel18
        '
        Me.Panel18.BackgroundImage = Global.快递出账易.My.Resources.变色框
        Me.Panel18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel18.Enabled = False
        Me.Panel18.Location = New System.Drawing.Point(133, 299)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(14, 14)
        Me.Panel18.TabIndex = 23
        '
        'Panel19
        '
        Me.Panel19.BackgroundImage = Global.快递出账易.My.Resources.变色框
        Me.Panel19.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel19.Enabled = False
        Me.Panel19.Location = New System.Drawing.Point(113, 314)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(16, 16)
        Me.Panel19.TabIndex = 24
        '
        'Panel16
        '
        Me.Panel16.BackgroundImage = Global.快递出账易.My.Resources.变色框
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel16.Enabled = False
        Me.Panel16.Location = New System.Drawing.Point(173, 267)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(14, 14)
        Me.Panel16.TabIndex = 21
        '
        'Panel20
        '
        Me.Panel20.BackgroundImage = CType(resources.GetObject("Panel20.BackgroundImage"), System.Drawing.Image)
        Me.Panel20.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel20.Enabled = False
        Me.Panel20.Location = New System.Drawing.Point(248, 268)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(11, 11)
        Me.Panel20.TabIndex = 25
        '
        'Panel21
        '
        Me.Panel21.BackgroundImage = CType(resources.GetObject("Panel21.BackgroundImage"), System.Drawing.Image)
        Me.Panel21.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel21.Enabled = False
        Me.Panel21.Location = New System.Drawing.Point(265, 264)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(18, 18)
        Me.Panel21.TabIndex = 26
        '
        'Panel22
        '
        Me.Panel22.BackgroundImage = CType(resources.GetObject("Panel22.BackgroundImage"), System.Drawing.Image)
        Me.Panel22.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel22.Enabled = False
        Me.Panel22.Location = New System.Drawing.Point(288, 265)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(15, 15)
        Me.Panel22.TabIndex = 22
        '
        'Panel23
        '
        Me.Panel23.BackgroundImage = CType(resources.GetObject("Panel23.BackgroundImage"), System.Drawing.Image)
        Me.Panel23.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel23.Enabled = False
        Me.Panel23.Location = New System.Drawing.Point(308, 266)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(14, 14)
        Me.Panel23.TabIndex = 22
        '
        'Panel24
        '
        Me.Panel24.BackgroundImage = CType(resources.GetObject("Panel24.BackgroundImage"), System.Drawing.Image)
        Me.Panel24.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel24.Enabled = False
        Me.Panel24.Location = New System.Drawing.Point(329, 265)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(16, 16)
        Me.Panel24.TabIndex = 27
        '
        'Panel25
        '
        Me.Panel25.BackgroundImage = CType(resources.GetObject("Panel25.BackgroundImage"), System.Drawing.Image)
        Me.Panel25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel25.Enabled = False
        Me.Panel25.Location = New System.Drawing.Point(484, 263)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(22, 22)
        Me.Panel25.TabIndex = 32
        '
        'Panel26
        '
        Me.Panel26.BackgroundImage = CType(resources.GetObject("Panel26.BackgroundImage"), System.Drawing.Image)
        Me.Panel26.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel26.Enabled = False
        Me.Panel26.Location = New System.Drawing.Point(459, 265)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(18, 18)
        Me.Panel26.TabIndex = 28
        '
        'Panel27
        '
        Me.Panel27.BackgroundImage = CType(resources.GetObject("Panel27.BackgroundImage"), System.Drawing.Image)
        Me.Panel27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel27.Enabled = False
        Me.Panel27.Location = New System.Drawing.Point(443, 270)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(10, 10)
        Me.Panel27.TabIndex = 29
        '
        'Panel28
        '
        Me.Panel28.BackgroundImage = CType(resources.GetObject("Panel28.BackgroundImage"), System.Drawing.Image)
        Me.Panel28.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel28.Enabled = False
        Me.Panel28.Location = New System.Drawing.Point(420, 265)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(19, 19)
        Me.Panel28.TabIndex = 31
        '
        'Panel29
        '
        Me.Panel29.BackgroundImage = CType(resources.GetObject("Panel29.BackgroundImage"), System.Drawing.Image)
        Me.Panel29.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel29.Enabled = False
        Me.Panel29.Location = New System.Drawing.Point(402, 268)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(14, 14)
        Me.Panel29.TabIndex = 30
        '
        'Panel30
        '
        Me.Panel30.BackgroundImage = CType(resources.GetObject("Panel30.BackgroundImage"), System.Drawing.Image)
        Me.Panel30.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel30.Enabled = False
        Me.Panel30.Location = New System.Drawing.Point(645, 266)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(14, 14)
        Me.Panel30.TabIndex = 37
        '
        'Panel31
        '
        Me.Panel31.BackgroundImage = CType(resources.GetObject("Panel31.BackgroundImage"), System.Drawing.Image)
        Me.Panel31.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel31.Enabled = False
        Me.Panel31.Location = New System.Drawing.Point(623, 265)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(16, 16)
        Me.Panel31.TabIndex = 33
        '
        'Panel32
        '
        Me.Panel32.BackgroundImage = CType(resources.GetObject("Panel32.BackgroundImage"), System.Drawing.Image)
        Me.Panel32.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel32.Enabled = False
        Me.Panel32.Location = New System.Drawing.Point(603, 267)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(14, 14)
        Me.Panel32.TabIndex = 34
        '
        'Panel33
        '
        Me.Panel33.BackgroundImage = CType(resources.GetObject("Panel33.BackgroundImage"), System.Drawing.Image)
        Me.Panel33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel33.Enabled = False
        Me.Panel33.Location = New System.Drawing.Point(586, 268)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(11, 11)
        Me.Panel33.TabIndex = 36
        '
        'Panel34
        '
        Me.Panel34.BackgroundImage = CType(resources.GetObject("Panel34.BackgroundImage"), System.Drawing.Image)
        Me.Panel34.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel34.Enabled = False
        Me.Panel34.Location = New System.Drawing.Point(562, 263)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(21, 21)
        Me.Panel34.TabIndex = 35
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(805, 445)
        Me.Label13.Name = "Labe13"
        Me.Label13.Size = New System.Drawing.Size(137, 12)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Insert your QQ group number here."
        '
        '功能导航
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BackgroundImage = Global.快递出账易.My.Resources.状态栏_副本
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 542)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Panel30)
        Me.Controls.Add(Me.Panel31)
        Me.Controls.Add(Me.Panel32)
        Me.Controls.Add(Me.Panel33)
        Me.Controls.Add(Me.Panel34)
        Me.Controls.Add(Me.Panel25)
        Me.Controls.Add(Me.Panel26)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.Panel28)
        Me.Controls.Add(Me.Panel29)
        Me.Controls.Add(Me.Panel24)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Hunter"
        Me.Text = "功能导航"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class

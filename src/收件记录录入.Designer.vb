<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 收件记录录入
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.DateTimePicker()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.MyProgress1 = New 快递出账易.MyProgress()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Size = New System.Drawing.Size(944, 180)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.DateTimePicker3)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.DateTimePicker2)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.TextBox20)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.TextBox16)
        Me.Panel2.Controls.Add(Me.Label46)
        Me.Panel2.Controls.Add(Me.TextBox15)
        Me.Panel2.Controls.Add(Me.Label45)
        Me.Panel2.Controls.Add(Me.TextBox14)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.TextBox13)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.TextBox12)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.TextBox10)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.TextBox9)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.TextBox8)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.TextBox6)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Label32.Name = "Label32"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 19)
        Me.Label32.Text = "收件日期"
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Location = New System.Drawing.Point(85, 15)
        Me.TextBox2.Size = New System.Drawing.Size(140, 21)
        Me.TextBox2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label33.Name = "Label33"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(242, 19)
        Me.Label33.Text = "单号"
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Location = New System.Drawing.Point(315, 15)
        Me.TextBox3.Size = New System.Drawing.Size(140, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(472, 19)
        Me.Label34.Text = "目的地"
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Location = New System.Drawing.Point(545, 15)
        Me.TextBox4.Size = New System.Drawing.Size(140, 21)
        Me.Label35.Name = "Label35"
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(702, 19)
        Me.Label35.Text = "目的地省份"
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Location = New System.Drawing.Point(775, 15)
        Me.TextBox5.Size = New System.Drawing.Size(140, 21)
        Me.Label36.Name = "Label36"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(12, 49)
        Me.Label36.Text = "重量"
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Location = New System.Drawing.Point(85, 45)
        Me.TextBox6.Size = New System.Drawing.Size(140, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(242, 49)
        Me.Label37.Text = "金额"
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Location = New System.Drawing.Point(315, 45)
        Me.TextBox7.Size = New System.Drawing.Size(140, 21)
        Me.Label38.Name = "Label38"
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(472, 49)
        Me.Label38.Text = "金额类型"
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Location = New System.Drawing.Point(545, 45)
        Me.TextBox8.Size = New System.Drawing.Size(140, 21)
        Me.TextBox8.Items.AddRange(New Object() {"现付", "到付", "未知"})
        Me.Label39.Name = "Label39"
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(702, 49)
        Me.Label39.Text = "客户名称"
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Location = New System.Drawing.Point(775, 45)
        Me.TextBox9.Size = New System.Drawing.Size(140, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(12, 79)
        Me.Label40.Text = "客户电话"
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Location = New System.Drawing.Point(85, 75)
        Me.TextBox10.Size = New System.Drawing.Size(140, 21)
        Me.Label41.Name = "Label41"
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(242, 79)
        Me.Label41.Text = "客户地址"
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Location = New System.Drawing.Point(315, 75)
        Me.TextBox11.Size = New System.Drawing.Size(140, 21)
        Me.Label42.Name = "Label42"
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(472, 79)
        Me.Label42.Text = "收件人姓名"
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Location = New System.Drawing.Point(545, 75)
        Me.TextBox12.Size = New System.Drawing.Size(140, 21)
        Me.Label43.Name = "Label43"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(702, 79)
        Me.Label43.Text = "收件人电话"
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Location = New System.Drawing.Point(775, 75)
        Me.TextBox13.Size = New System.Drawing.Size(140, 21)
        Me.Label44.Name = "Label44"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 109)
        Me.Label44.Text = "收件人地址"
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Location = New System.Drawing.Point(85, 105)
        Me.TextBox14.Size = New System.Drawing.Size(140, 21)
        Me.Label45.Name = "Label45"
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(242, 109)
        Me.Label45.Text = "业务员姓名"
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Location = New System.Drawing.Point(315, 105)
        Me.TextBox15.Size = New System.Drawing.Size(140, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(472, 109)
        Me.Label46.Text = "业务员工号"
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Location = New System.Drawing.Point(545, 105)
        Me.TextBox16.Size = New System.Drawing.Size(140, 21)
        Me.Label50.Name = "Label50"
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(702, 109)
        Me.Label50.Text = "备注"
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Location = New System.Drawing.Point(775, 105)
        Me.TextBox20.Size = New System.Drawing.Size(140, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 149)
        Me.Label21.Text = "收件日期"
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Location = New System.Drawing.Point(85, 145)
        Me.DateTimePicker2.Size = New System.Drawing.Size(130, 21)
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Label22.Name = "Label22"
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(222, 149)
        Me.Label22.Text = "到"
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Location = New System.Drawing.Point(242, 145)
        Me.DateTimePicker3.Size = New System.Drawing.Size(130, 21)
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Button3.Name = "Button3"
        Me.Button3.Location = New System.Drawing.Point(385, 140)
        Me.Button3.Size = New System.Drawing.Size(81, 28)
        Me.Button3.Text = "查询"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button4.Name = "Button4"
        Me.Button4.Location = New System.Drawing.Point(475, 140)
        Me.Button4.Size = New System.Drawing.Size(81, 28)
        Me.Button4.Text = "删除"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        Me.Button1.Location = New System.Drawing.Point(700, 140)
        Me.Button1.Size = New System.Drawing.Size(81, 28)
        Me.Button1.Text = "保存"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button2.Name = "Button2"
        Me.Button2.Location = New System.Drawing.Point(790, 140)
        Me.Button2.Size = New System.Drawing.Size(81, 28)
        Me.Button2.Text = "清空"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Size = New System.Drawing.Size(944, 34)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Size = New System.Drawing.Size(200, 25)
        Me.Label4.Text = "总行数：0"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Controls.Add(Me.DataGridView1)
        Me.Panel3.Controls.Add(Me.MyProgress1)
        Me.MyProgress1.Name = "MyProgress1"
        Me.MyProgress1.Location = New System.Drawing.Point(178, 115)
        Me.MyProgress1.Size = New System.Drawing.Size(380, 120)
        Me.MyProgress1.Visible = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        '收件记录录入
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 562)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "收件记录录入"
        Me.Text = "收件记录录入"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MyProgress1 As 快递出账易.MyProgress
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
End Class

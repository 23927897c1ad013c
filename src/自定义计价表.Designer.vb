<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 自定义计价表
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New Panel With {.Dock = DockStyle.Left, .Width = 162}
        Me.Panel2 = New Panel With {.Dock = DockStyle.Top, .Height = 115}
        Me.Panel3 = New Panel With {.Dock = DockStyle.Bottom, .Height = 35}
        Me.Panel4 = New Panel With {.Dock = DockStyle.Fill}
        Me.ContextMenuStrip1 = New ContextMenuStrip(Me.components)
        Me.删除ToolStripMenuItem = New ToolStripMenuItem With {.Text = "删除"}
        Me.ContextMenuStrip1.Items.Add(Me.删除ToolStripMenuItem)
        Me.ListView1 = New ListView With {.Dock = DockStyle.Fill, .FullRowSelect = True, .View = View.Details, .ContextMenuStrip = Me.ContextMenuStrip1}
        Me.ListView1.Columns.Add("客户名称", 144)
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.TextBox1 = New ComboBox : Me.TextBox2 = New ComboBox
        Me.TextBox3 = New TextBox : Me.TextBox4 = New TextBox : Me.TextBox5 = New TextBox : Me.TextBox6 = New TextBox With {.ReadOnly = True}
        Me.TextBox7 = New TextBox : Me.TextBox8 = New TextBox : Me.TextBox9 = New TextBox : Me.TextBox10 = New TextBox
        Me.Button1 = New Button : Me.Button2 = New Button : Me.Button3 = New Button : Me.Button4 = New Button : Me.Button5 = New Button
        Dim put As Action(Of Control, Integer, Integer, Integer, String) =
            Sub(c, x, y, w, t)
                c.Location = New Point(x, y) : c.Width = w
                If t IsNot Nothing Then c.Text = t
                Me.Panel2.Controls.Add(c)
            End Sub
        Dim lab As Action(Of Integer, Integer, String) = Sub(x, y, t) put(New Label With {.AutoSize = True}, x, y + 3, 0, t)
        lab(10, 12, "客户名称") : put(Me.TextBox1, 69, 12, 140, Nothing)
        lab(215, 12, "目的地") : put(Me.TextBox2, 262, 12, 100, Nothing)
        lab(370, 12, "下标") : put(Me.TextBox3, 405, 12, 50, Nothing)
        lab(462, 12, "上标") : put(Me.TextBox4, 497, 12, 50, Nothing)
        lab(555, 12, "首重费用") : put(Me.TextBox5, 614, 12, 60, Nothing)
        lab(10, 45, "递增点") : put(Me.TextBox7, 69, 45, 140, Nothing)
        lab(215, 45, "递增量") : put(Me.TextBox8, 262, 45, 60, Nothing)
        lab(330, 45, "递增价格") : put(Me.TextBox9, 389, 45, 60, Nothing)
        lab(455, 45, "附加单价") : put(Me.TextBox10, 514, 45, 60, Nothing)
        lab(10, 80, "序  号：") : put(Me.TextBox6, 69, 80, 140, Nothing)
        put(Me.Button5, 230, 78, 75, "查询") : put(Me.Button3, 315, 78, 75, "编辑") : put(Me.Button2, 400, 78, 75, "增加")
        put(Me.Button4, 485, 78, 75, "删除") : put(Me.Button1, 570, 78, 104, "制作模板")
        Me.Label4 = New Label With {.Location = New Point(3, 6), .Size = New Size(143, 25), .Text = "0", .TextAlign = ContentAlignment.MiddleLeft}
        Me.Panel3.Controls.Add(Me.Label4)
        Me.MyProgress1 = New 快递出账易.MyProgress With {.Size = New Size(380, 120), .Visible = False}
        Me.DataGridView1 = New DataGridView With {.AllowDrop = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .BackgroundColor = Color.White, .ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable, .Dock = DockStyle.Fill, .ReadOnly = True}
        Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
        Me.Panel4.Controls.Add(Me.MyProgress1)
        Me.Panel4.Controls.Add(Me.DataGridView1)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker3 = New System.ComponentModel.BackgroundWorker()
        '
        '自定义计价表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 562)
        Me.Controls.AddRange(New Control() {Me.Panel4, Me.Panel3, Me.Panel2, Me.Panel1})
        Me.Name = "自定义计价表"
        Me.Text = "自定义计价表"
    End Sub
    Friend WithEvents Panel1, Panel2, Panel3, Panel4 As Panel
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 删除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox1, TextBox2 As ComboBox
    Friend WithEvents TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10 As TextBox
    Friend WithEvents Button1, Button2, Button3, Button4, Button5 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents MyProgress1 As 快递出账易.MyProgress
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents BackgroundWorker1, BackgroundWorker2, BackgroundWorker3 As System.ComponentModel.BackgroundWorker
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 省份地区对应表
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
        Me.Panel2 = New Panel With {.Dock = DockStyle.Top, .Height = 85}
        Me.Panel3 = New Panel With {.Dock = DockStyle.Bottom, .Height = 35}
        Me.Panel4 = New Panel With {.Dock = DockStyle.Fill}
        Me.ListView1 = New ListView With {.Dock = DockStyle.Fill, .FullRowSelect = True, .View = View.Details}
        Me.ListView1.Columns.Add("省份", 144)
        Me.Panel1.Controls.Add(Me.ListView1)
        Me.TextBox1 = New TextBox : Me.TextBox2 = New TextBox : Me.TextBox3 = New TextBox : Me.TextBox4 = New TextBox : Me.TextBox6 = New TextBox With {.ReadOnly = True}
        Me.Button1 = New Button : Me.Button2 = New Button : Me.Button3 = New Button : Me.Button4 = New Button : Me.Button5 = New Button
        Dim put As Action(Of Control, Integer, Integer, Integer, String) =
            Sub(c, x, y, w, t)
                c.Location = New Point(x, y) : c.Width = w
                If t IsNot Nothing Then c.Text = t
                Me.Panel2.Controls.Add(c)
            End Sub
        Dim lab As Action(Of Integer, Integer, String) = Sub(x, y, t) put(New Label With {.AutoSize = True}, x, y + 3, 0, t)
        lab(10, 12, "区域划分") : put(Me.TextBox1, 69, 12, 140, Nothing)
        lab(220, 12, "省") : put(Me.TextBox2, 245, 12, 110, Nothing)
        lab(365, 12, "市") : put(Me.TextBox3, 390, 12, 110, Nothing)
        lab(510, 12, "县") : put(Me.TextBox4, 535, 12, 110, Nothing)
        lab(10, 50, "序  号：") : put(Me.TextBox6, 69, 50, 140, Nothing)
        put(Me.Button5, 230, 48, 75, "全部") : put(Me.Button3, 315, 48, 75, "编辑") : put(Me.Button2, 400, 48, 75, "增加")
        put(Me.Button4, 485, 48, 75, "删除") : put(Me.Button1, 570, 48, 75, "清空")
        Me.Label4 = New Label With {.Location = New Point(3, 6), .Size = New Size(143, 25), .Text = "0", .TextAlign = ContentAlignment.MiddleLeft}
        Me.Panel3.Controls.Add(Me.Label4)
        Me.MyProgress1 = New 快递出账易.MyProgress With {.Size = New Size(380, 120), .Visible = False}
        Me.DataGridView1 = New DataGridView With {.AllowDrop = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .BackgroundColor = Color.White, .ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable, .Dock = DockStyle.Fill, .ReadOnly = True}
        Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(192, 255, 192)
        Me.Panel4.Controls.Add(Me.MyProgress1)
        Me.Panel4.Controls.Add(Me.DataGridView1)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        '
        '省份地区对应表
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 562)
        Me.Controls.AddRange(New Control() {Me.Panel4, Me.Panel3, Me.Panel2, Me.Panel1})
        Me.Name = "省份地区对应表"
        Me.Text = "省份地区对应表"
    End Sub
    Friend WithEvents Panel1, Panel2, Panel3, Panel4 As Panel
    Friend WithEvents ListView1 As ListView
    Friend WithEvents TextBox1, TextBox2, TextBox3, TextBox4, TextBox6 As TextBox
    Friend WithEvents Button1, Button2, Button3, Button4, Button5 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents MyProgress1 As 快递出账易.MyProgress
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents BackgroundWorker1, BackgroundWorker2 As System.ComponentModel.BackgroundWorker
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 检查更新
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(检查更新))
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.ListView1 = New System.Windows.Forms.ListView()
    Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.Button2 = New System.Windows.Forms.Button()
    Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
    Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Panel2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel2
    '
    Me.Panel2.Controls.Add(Me.Label3)
    Me.Panel2.Controls.Add(Me.Label2)
    Me.Panel2.Controls.Add(Me.Label1)
    Me.Panel2.Controls.Add(Me.Button1)
    Me.Panel2.Controls.Add(Me.ProgressBar1)
    Me.Panel2.Controls.Add(Me.ListView1)
    Me.Panel2.Controls.Add(Me.Button2)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel2.Location = New System.Drawing.Point(155, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(372, 291)
    Me.Panel2.TabIndex = 1
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Location = New System.Drawing.Point(13, 250)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(174, 17)
    Me.Label2.TabIndex = 20
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Location = New System.Drawing.Point(13, 187)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(201, 17)
    Me.Label1.TabIndex = 17
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Button1
    '
    Me.Button1.Enabled = False
    Me.Button1.Location = New System.Drawing.Point(279, 240)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(80, 36)
    Me.Button1.TabIndex = 15
    Me.Button1.Text = "开始更新"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(15, 207)
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(344, 18)
    Me.ProgressBar1.TabIndex = 19
    '
    'ListView1
    '
    Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
    Me.ListView1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.ListView1.Location = New System.Drawing.Point(15, 12)
    Me.ListView1.Name = "ListView1"
    Me.ListView1.Size = New System.Drawing.Size(344, 166)
    Me.ListView1.TabIndex = 18
    Me.ListView1.UseCompatibleStateImageBehavior = False
    Me.ListView1.View = System.Windows.Forms.View.Details
    '
    'ColumnHeader1
    '
    Me.ColumnHeader1.Text = "源名称"
    Me.ColumnHeader1.Width = 148
    '
    'ColumnHeader2
    '
    Me.ColumnHeader2.Text = "状态"
    Me.ColumnHeader2.Width = 94
    '
    'ColumnHeader3
    '
    Me.ColumnHeader3.Text = "进度"
    Me.ColumnHeader3.Width = 89
    '
    'Button2
    '
    Me.Button2.Location = New System.Drawing.Point(193, 240)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(80, 36)
    Me.Button2.TabIndex = 16
    Me.Button2.Text = "检查更新"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'Panel1
    '
    Me.Panel1.BackgroundImage = Global.快递出账易.My.Resources.Resources.leftpic2
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(155, 291)
    Me.Panel1.TabIndex = 0
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Location = New System.Drawing.Point(241, 187)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(117, 17)
    Me.Label3.TabIndex = 21
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    '检查更新
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(527, 291)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "检查更新"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "检查更新"
    Me.Panel2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
  Friend WithEvents ListView1 As System.Windows.Forms.ListView
  Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
  Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
  Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
End Class

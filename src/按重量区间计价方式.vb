''' <summary>
''' Weight-band rules (按重量计价): a rule (规则名称, chosen as 重量区间 in 客户信息) has bands
''' 下表 &lt;= weight &lt; 上表, each with its own 计价类型 and 计价模板 (listed by type as in 客户信息).
''' </summary>
Public Class 按重量区间计价方式
    Private strGuiZe(), strMoBan() As String
    Private KeYiZhiXing, IsMoBan As Boolean
    Private CurrName_customer, jijialeixing As String

    Private Sub 按重量区间计价方式_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.anzhongliangduan_mdi = False
    End Sub

    Private Sub 按重量区间计价方式_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub 按重量区间计价方式_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

#Region "列表"
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        KeYiZhiXing = anzhongliangjijiaDBO.GetOneVal(strGuiZe)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear()
        TextBox1.Items.Clear()
        If KeYiZhiXing Then
            For Each s As String In strGuiZe
                ListView1.Items.Add(s)
            Next
            TextBox1.Items.AddRange(strGuiZe)
        End If
    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = MouseButtons.Left AndAlso ListView1.SelectedItems.Count > 0 Then JiaZai(ListView1.SelectedItems(0).Text)
    End Sub

    Private Sub JiaZai(ByVal name As String)
        CurrName_customer = name
        If Not BackgroundWorker2.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "规则列表数据加载中，请稍等."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Invoke(New EventHandler(AddressOf JuBuChuLiShuJu2), anzhongliangjijiaDBO.GetTableData(CurrName_customer), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub JuBuChuLiShuJu2(ByVal dt As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = dt
        Label4.Text = "共计" & DataGridView1.RowCount - 1
    End Sub
#End Region

#Region "计价模板"
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Not BackgroundWorker3.IsBusy Then
            jijialeixing = ComboBox1.Text
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Select Case jijialeixing
            Case "时重时金额"
                IsMoBan = ShiZhongDBO.GetOneVal(strMoBan)
            Case "统一重量"
                IsMoBan = TongPiaoDBO.GetOneVal(strMoBan)
            Case "自定义重量"
                IsMoBan = ZiDingYiDBO.GetOneVal(strMoBan)
            Case "首重续重"
                IsMoBan = ShouZhongXuZhongDBO.GetOneVal(strMoBan)
        End Select
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        Dim t As String = ComboBox2.Text
        ComboBox2.Items.Clear()
        If IsMoBan And e.Error Is Nothing Then ComboBox2.Items.AddRange(strMoBan)
        ComboBox2.Text = t
    End Sub
#End Region

#Region "增加 编辑 删除"
    Private Function GetCustomer() As anzhongliangjijia
        Dim c As New anzhongliangjijia
        c.kehuming = TextBox1.Text
        c.xiabiao = Val(TextBox2.Text)
        c.shangbiao = Val(TextBox3.Text)
        c.jijialeixing = ComboBox1.Text
        c.jijiamoban = ComboBox2.Text
        c.xuhao = Val(TextBox4.Text)
        Return c
    End Function

    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentCell Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        TextBox1.Text = r.Cells("规则名称").Value & ""
        TextBox2.Text = r.Cells("下表").Value & ""
        TextBox3.Text = r.Cells("上表").Value & ""
        ComboBox1.Text = r.Cells("计价类型").Value & ""
        ComboBox2.Text = r.Cells("计价模板").Value & ""
        TextBox4.Text = r.Cells("序号").Value & ""
    End Sub

    Private Sub ShuZi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox3.KeyPress
        Dim t As String = sender.Text
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or (e.KeyChar = "." And t <> "" And InStr(t, ".") = 0))
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim c As anzhongliangjijia = GetCustomer()
        If c.kehuming = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then
            Call New 提示("请保证规则名称、下表和上表不为空.").ShowDialog()
        ElseIf anzhongliangjijiaDBO.Isnothing(c) Then
            Call New 提示("该重量区间已经存在,不可重复增加.").ShowDialog()
        ElseIf anzhongliangjijiaDBO.Addonedata(c) Then
            If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
            JiaZai(c.kehuming)
            Call New 提示("新增重量区间成功.").ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If anzhongliangjijiaDBO.Editonedata1(GetCustomer()) Then
            JiaZai(TextBox1.Text)
            Call New 提示("修改重量区间成功.").ShowDialog()
        Else
            Call New 提示("修改重量区间失败.").ShowDialog()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim c As anzhongliangjijia = GetCustomer()
        If anzhongliangjijiaDBO.Isnothing(c) AndAlso anzhongliangjijiaDBO.DeleteOneDanHao(c) Then
            If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
            JiaZai(c.kehuming)
            Call New 提示("删除重量区间成功.").ShowDialog()
        Else
            Call New 提示("没有指定删除信息.").ShowDialog()
        End If
    End Sub
#End Region

End Class

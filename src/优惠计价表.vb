Public Class 优惠计价表
    Private strKehuMingCheng(), strMuDiDi(), strMuBanMingCheng() As String
    Private CurrName_customer, CurrMuDi, CurrLeiXing As String

    Private Sub 优惠计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.youhuijijiabiao_mdi = False
    End Sub

    Private Sub 优惠计价表_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        LieBiao()
    End Sub

    Private Sub 优惠计价表_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

#Region "客户名称"
    Private Sub LieBiao()
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        strMuBanMingCheng = Nothing : strKehuMingCheng = Nothing : strMuDiDi = Nothing
        YouHuiDBO.GetOneVal(strMuBanMingCheng)
        KeHuXinXiDBO.GetOneVal(strKehuMingCheng)
        YouHuiMoBanDBO.GetOneVal(strMuDiDi)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear() : TextBox1.Items.Clear() : TextBox2.Items.Clear()
        If strMuBanMingCheng IsNot Nothing Then ListView1.Items.AddRange(Array.ConvertAll(strMuBanMingCheng, Function(s) New ListViewItem(s)))
        If strKehuMingCheng IsNot Nothing Then TextBox1.Items.AddRange(strKehuMingCheng)
        If strMuDiDi IsNot Nothing Then TextBox2.Items.AddRange(strMuDiDi.Distinct().ToArray())
    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = MouseButtons.Left AndAlso ListView1.SelectedItems.Count > 0 Then BiaoGe(ListView1.SelectedItems(0).Text, "")
    End Sub

    '按客户名称（和目的地）查询
    Private Sub chaxun_Click(sender As Object, e As EventArgs) Handles Button5.Click
        BiaoGe(TextBox1.Text, TextBox2.Text)
    End Sub

    Private Sub BiaoGe(ByVal kehuming As String, ByVal mudidi As String)
        CurrName_customer = kehuming : CurrMuDi = mudidi
        If Not BackgroundWorker2.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "客户名称列表数据加载中，请稍等."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub ShuaXin(ByVal kehuming As String)
        LieBiao()
        BiaoGe(kehuming, "")
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        e.Result = If(CurrMuDi = "", YouHuiDBO.GetTableData(CurrName_customer), YouHuiDBO.GetTableData(CurrName_customer, CurrMuDi))
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
        DataGridView1.DataSource = e.Result
        Label4.Text = "共计" & DataGridView1.RowCount
    End Sub
#End Region

    '顺序同表格列：客户名称,目的地,下标,上标,优惠类型,优惠值,序号
    Private Function KuangS() As Control()
        Return {TextBox1, TextBox2, TextBox3, TextBox4, ComboBox1, TextBox5, TextBox6}
    End Function

    Private Function GetCustomer() As YouHui
        Return New YouHui With {.kehuming = TextBox1.Text, .mudidi = TextBox2.Text, .xiabiao = TextBox3.Text, .shangbiao = TextBox4.Text, .youhuileixing = ComboBox1.Text, .youhuizhi = TextBox5.Text, .xuhao = Val(TextBox6.Text)}
    End Function

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        For i As Integer = 0 To 6
            KuangS()(i).Text = "" & DataGridView1.CurrentRow.Cells(i).Value
        Next
    End Sub

    Private Sub ZengJiaShuJu_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim c As YouHui = GetCustomer()
        If c.kehuming = "" Or c.mudidi = "" Then
            Call New 提示("请保证客户名称和目的地不为空.").ShowDialog()
        ElseIf YouHuiDBO.Isnothing(c.kehuming, c.mudidi, c.xiabiao, c.shangbiao) Then
            Call New 提示("该优惠区间已经存在,不可重复增加.").ShowDialog()
        ElseIf YouHuiDBO.Addonedata(c) Then
            ShuaXin(c.kehuming)
            Call New 提示("新增优惠信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub bianjikehu_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If YouHuiDBO.Editonedata1(GetCustomer()) Then
            ShuaXin(TextBox1.Text)
            Call New 提示("修改优惠信息成功.").ShowDialog()
        Else
            Call New 提示("修改优惠信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub shanchukehu_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim c As YouHui = GetCustomer()
        If YouHuiDBO.Isnothing(c.kehuming, c.mudidi, c.xiabiao, c.shangbiao) AndAlso YouHuiDBO.DeleteOneDanHao(c.kehuming, c.mudidi, c.xiabiao, c.shangbiao) Then
            ShuaXin(c.kehuming)
            Call New 提示("删除优惠信息成功.").ShowDialog()
        Else
            Call New 提示("没有指定删除信息.").ShowDialog()
        End If
    End Sub

#Region "制作模板"
    Private Sub ZhiZuoMoBan_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CurrName_customer = TextBox1.Text : CurrLeiXing = ComboBox1.Text
        If Trim(CurrName_customer) = "" Or CurrLeiXing = "" Then
            Call New 提示("请输入模板名称(客户名称)并选择优惠类型.").ShowDialog()
        ElseIf Not YouHuiDBO.Isnothing_kehuming(CurrName_customer) OrElse New 确认提示("已有此模板信息,再次制作，原有信息将会消失,是否覆盖原有模板信息?").ShowDialog() = DialogResult.OK Then
            If Not BackgroundWorker3.IsBusy Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "正在制作模板."
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                BackgroundWorker3.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        YouHuiDBO.ShengChengMoBan(CurrName_customer, CurrLeiXing)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        MyProgress1.Visible = False
        ShuaXin(CurrName_customer)
    End Sub
#End Region

    '限制输入：数字、退格和一个小数点
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress
        Dim t As String = sender.Text
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = t = "0" And e.KeyChar = "0"
        Else
            e.Handled = Not (e.KeyChar = "."c And t.Length > 0 And InStr(t, ".") = 0)
        End If
    End Sub
End Class

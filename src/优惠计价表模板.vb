Public Class 优惠计价表模板
    Private strMuDiDi() As String

    Private Sub 优惠计价表模板_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.youhuijijiabiaomoban_mdi = False
    End Sub

    Private Sub 优惠计价表模板_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        ShuaXin()
    End Sub

    Private Sub 优惠计价表模板_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

    Private Sub ShuaXin()
        If Not BackgroundWorker1.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "模板数据加载中，请稍等."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        strMuDiDi = Nothing
        YouHuiMoBanDBO.GetOneVal(strMuDiDi)
        e.Result = YouHuiMoBanDBO.GetAllTableData()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        MyProgress1.Visible = False
        TextBox2.Items.Clear()
        If strMuDiDi IsNot Nothing Then TextBox2.Items.AddRange(strMuDiDi.Distinct().ToArray())
        DataGridView1.DataSource = e.Result
        Label4.Text = "共计" & DataGridView1.RowCount
    End Sub

    '顺序同表格列：手工单号(目的地),下标,商标(上标),优惠券类型,优惠券值,序号
    Private Function KuangS() As Control()
        Return {TextBox2, TextBox3, TextBox4, ComboBox1, TextBox5, TextBox6}
    End Function

    Private Function GetCustomer() As YouHui
        Return New YouHui With {.mudidi = TextBox2.Text, .xiabiao = TextBox3.Text, .shangbiao = TextBox4.Text, .youhuileixing = ComboBox1.Text, .youhuizhi = TextBox5.Text, .xuhao = Val(TextBox6.Text)}
    End Function

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        For i As Integer = 0 To 5
            KuangS()(i).Text = "" & DataGridView1.CurrentRow.Cells(i).Value
        Next
    End Sub

    '同一目的地可有多个优惠区间
    Private Sub ZengJiaShuJu_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If TextBox2.Text = "" Then
            Call New 提示("请保证目的地不为空.").ShowDialog()
        ElseIf YouHuiMoBanDBO.Addonedata(GetCustomer()) Then
            ShuaXin()
            Call New 提示("新增模板信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub bianjikehu_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If YouHuiMoBanDBO.Editonedata1(GetCustomer()) Then
            ShuaXin()
            Call New 提示("修改模板信息成功.").ShowDialog()
        Else
            Call New 提示("修改模板信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub shanchukehu_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Not YouHuiMoBanDBO.Isnothing(TextBox2.Text) Then
            Call New 提示("没有指定删除信息.").ShowDialog()
        ElseIf New 确认提示("确定要删除目的地""" & TextBox2.Text & """的全部模板信息吗？").ShowDialog() = DialogResult.OK AndAlso YouHuiMoBanDBO.DeleteOneDanHao(TextBox2.Text) Then
            ShuaXin()
            Call New 提示("删除模板信息成功.").ShowDialog()
        End If
    End Sub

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

Public Class 自定义计价表
    Private strKehuMingCheng(), strMuDiDi(), strMuBanMingCheng() As String
    Private CurrName_customer, CurrMuDi As String
    Private DaoRuZhong As Boolean

    Private Sub 自定义计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.zidingyijijiabiao_mdi = False
    End Sub

    Private Sub 自定义计价表_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        LieBiao()
    End Sub

    Private Sub 自定义计价表_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

#Region "客户名称"
    Private Sub LieBiao()
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        strMuBanMingCheng = Nothing : strKehuMingCheng = Nothing : strMuDiDi = Nothing
        ZiDingYiDBO.GetOneVal(strMuBanMingCheng)
        KeHuXinXiDBO.GetOneVal(strKehuMingCheng)
        ZiDingYiMoBanDBO.GetOneVal(strMuDiDi)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear() : TextBox1.Items.Clear() : TextBox2.Items.Clear()
        If strMuBanMingCheng IsNot Nothing Then ListView1.Items.AddRange(Array.ConvertAll(strMuBanMingCheng, Function(s) New ListViewItem(s)))
        If strKehuMingCheng IsNot Nothing Then TextBox1.Items.AddRange(strKehuMingCheng)
        If strMuDiDi IsNot Nothing Then TextBox2.Items.AddRange(strMuDiDi)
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
        e.Result = If(CurrMuDi = "", ZiDingYiDBO.GetTableData(CurrName_customer), ZiDingYiDBO.GetTableData_mudi(CurrName_customer, CurrMuDi))
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' While an import reads its rows from the grid, a load that comes meanwhile is skipped.
        If DaoRuZhong Then Exit Sub
        MyProgress1.Visible = False
        DataGridView1.DataSource = e.Result
        Label4.Text = "共计" & DataGridView1.RowCount
    End Sub
#End Region

#Region "文本框和DataGridView"
    '顺序同表格列：序号,客户名称,目的地,下标,上标,首重费用,递增点,递增量,递增价格,附加单价
    Private Function KuangS() As Control()
        Return {TextBox6, TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox7, TextBox8, TextBox9, TextBox10}
    End Function

    Private Function GetCustomer(ByVal v As Func(Of Integer, String)) As ZiDingYi
        Return New ZiDingYi With {.xuhao = v(0), .kehuming = v(1), .mudidi = v(2), .xiabiao = v(3), .shangbiao = v(4), .shoufei = v(5), .dizengdian = v(6), .dizengliang = v(7), .dizengjiage = v(8), .fujiadanjia = v(9)}
    End Function

    Private Function GetCustomer() As ZiDingYi
        Return GetCustomer(Function(i) KuangS()(i).Text)
    End Function

    Private Function GetCustomer(ByVal index As Long) As ZiDingYi
        Return GetCustomer(Function(i) "" & DataGridView1.Rows(index).Cells(i).Value)
    End Function

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        For i As Integer = 0 To 9
            KuangS()(i).Text = "" & DataGridView1.CurrentRow.Cells(i).Value
        Next
    End Sub
#End Region

    Private Sub ZengJiaShuJu_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim customer As ZiDingYi = GetCustomer()
        If customer.kehuming = "" Or customer.mudidi = "" Then
            Call New 提示("请保证客户名称和目的地不为空.").ShowDialog()
        ElseIf ZiDingYiDBO.Isnothing(customer.kehuming, customer.mudidi, customer.xiabiao, customer.shangbiao) Then
            Call New 提示("该重量区间已经存在,不可重复增加.").ShowDialog()
        ElseIf ZiDingYiDBO.Addonedata(customer) Then
            ShuaXin(customer.kehuming)
            Call New 提示("新增客户信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub bianjikehu_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ZiDingYiDBO.Editonedata1(GetCustomer()) Then
            ShuaXin(TextBox1.Text)
            Call New 提示("修改客户信息成功.").ShowDialog()
        Else
            Call New 提示("修改客户信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub shanchukehu_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim c As ZiDingYi = GetCustomer()
        If ZiDingYiDBO.Isnothing(c.kehuming, c.mudidi, c.xiabiao, c.shangbiao) AndAlso ZiDingYiDBO.DeleteOneDanHao(c.kehuming, c.mudidi, c.xiabiao, c.shangbiao) Then
            ShuaXin(c.kehuming)
            Call New 提示("删除客户信息成功.").ShowDialog()
        Else
            Call New 提示("没有指定删除信息.").ShowDialog()
        End If
    End Sub

#Region "制作模板"
    Private Sub ZhiZuoMoBan_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CurrName_customer = TextBox1.Text
        If Trim(CurrName_customer) = "" Then
            Call New 提示("请输入模板名称(客户名称).").ShowDialog()
        ElseIf Not ZiDingYiDBO.Isnothing_kehuming(CurrName_customer) OrElse New 确认提示("已有此模板信息,再次制作，原有信息将会消失,是否覆盖原有模板信息?").ShowDialog() = DialogResult.OK Then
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
        ZiDingYiDBO.ShengChengMoBan(CurrName_customer)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        MyProgress1.Visible = False
        ShuaXin(CurrName_customer)
    End Sub
#End Region

    Private Sub BatchDelete(sender As Object, e As EventArgs) Handles 删除ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim MyCustomerName As String = ListView1.SelectedItems(0).Text
        If New 确认提示("确定要删除""" & MyCustomerName & """的全部客户信息吗？").ShowDialog() = DialogResult.OK Then
            If ZiDingYiDBO.Delete(MyCustomerName) Then
                ShuaXin(MyCustomerName)
                Call New 提示("删除该客户信息成功.").ShowDialog()
            Else
                Call New 提示("删除该客户信息失败，无该客户信息.").ShowDialog()
            End If
        End If
    End Sub

#Region "Excel文档的导入"
    Private Sub DataGridView1_DragEnter(sender As Object, e As DragEventArgs) Handles DataGridView1.DragEnter
        e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Copy, DragDropEffects.None)
    End Sub

    Private Sub DataGridView1_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridView1.DragDrop
        Dim Filename() As String = e.Data.GetData(DataFormats.FileDrop, False)
        If Filename.Length > 1 OrElse DaoRuZhong OrElse Not myExcel.DaoRuExcel(DataGridView1, Filename(0)) Then Exit Sub
        Label4.Text = "共计" & DataGridView1.RowCount
        If New 确认提示("导入信息成功，正在加入进数据库，是否覆盖原有记录？").ShowDialog() = DialogResult.OK Then
            If Not ExcelToDatabase() Then
                Call New 提示("请选择自定义计价表格式的报表.").ShowDialog()
            ElseIf DataGridView1.RowCount = 0 Then
                Call New 提示("没有数据，仅读取到标题.除去标题页没有数据.").ShowDialog()
            Else
                MyProgress1.SetLeiXing = 1
                MyProgress1.SetName = "正在导入Excel"
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                Dim AllCount As Long = DataGridView1.RowCount - 1
                DaoRuZhong = True
                Try
                    For i As Long = 0 To AllCount
                        Application.DoEvents()
                        MyProgress1.SetJinDu(i, AllCount)
                        Dim c As ZiDingYi = GetCustomer(i)
                        MyProgress1.SetNeiRong = "正在导入客户 - " & c.kehuming & " - 到 " & c.mudidi & " ，第 " & i & "条，共计" & AllCount
                        If c.kehuming <> "" Then
                            If ZiDingYiDBO.Isnothing(c.kehuming, c.mudidi, c.xiabiao, c.shangbiao) Then
                                ZiDingYiDBO.Editonedata(c)
                            Else
                                ZiDingYiDBO.Addonedata(c)
                            End If
                        End If
                    Next
                Finally
                    DaoRuZhong = False
                End Try
                MyProgress1.Visible = False
                LieBiao()
                Call New 提示("导入数据信息完毕.").ShowDialog()
            End If
        End If
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        Label4.Text = "0"
    End Sub

    ''标题符合标准
    Private Function ExcelToDatabase() As Boolean
        Dim biaoti() As String = {"序号", "客户名称", "目的地", "下标", "上标", "首重费用", "递增点", "递增量", "递增价格", "附加单价"}
        If DataGridView1.ColumnCount < biaoti.Length Then Return False
        For i As Integer = 0 To biaoti.Length - 1
            If DataGridView1.Columns(i).HeaderText <> biaoti(i) Then Return False
        Next
        Return True
    End Function
#End Region

    '限制输入：数字、退格和一个小数点
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress, TextBox10.KeyPress
        Dim t As String = sender.Text
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = t = "0" And e.KeyChar = "0"
        Else
            e.Handled = Not (e.KeyChar = "."c And t.Length > 0 And InStr(t, ".") = 0)
        End If
    End Sub
End Class

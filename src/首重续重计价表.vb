''' <summary>
''' 首重续重 rates per template name (ShouZhongXuZhongBiao.快递名称). The fields are labelled by
''' what ShouZhongXuZhongDBO.JiSuanFeiYong does with them: 首重 = first-weight price, 首重价 = first weight,
''' 续重 = step price, 续重价 = step weight, 续费重量/续费价 = fine step weight/price.
''' </summary>
Public Class 首重续重计价表
    Private strKehuMingCheng(), strKeHu(), strMuDiDi() As String
    Private KeYiZhiXing(2) As Boolean
    Private CurrName_customer As String

    Private Sub 首重续重计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shouzhongxuzhongjijiabiao_mdi = False
    End Sub

    Private Sub 首重续重计价表_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub 首重续重计价表_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

#Region "列表"
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        KeYiZhiXing(0) = ShouZhongXuZhongDBO.GetOneVal(strKehuMingCheng)
        KeYiZhiXing(1) = KeHuXinXiDBO.GetOneVal(strKeHu)
        KeYiZhiXing(2) = ShouZhongXuZhongMoBanDBO.GetOneVal(strMuDiDi)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear()
        TextBox1.Items.Clear()
        TextBox2.Items.Clear()
        If KeYiZhiXing(0) Then
            For Each s As String In strKehuMingCheng
                ListView1.Items.Add(s)
            Next
        End If
        If KeYiZhiXing(1) Then TextBox1.Items.AddRange(strKeHu)
        If KeYiZhiXing(2) Then TextBox2.Items.AddRange(strMuDiDi)
    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = MouseButtons.Left AndAlso ListView1.SelectedItems.Count > 0 Then JiaZai(ListView1.SelectedItems(0).Text)
    End Sub

    Private Sub JiaZai(ByVal name As String)
        CurrName_customer = name
        If Not BackgroundWorker2.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "客户名称列表数据加载中，请稍等."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Invoke(New EventHandler(AddressOf JuBuChuLiShuJu2), ShouZhongXuZhongDBO.GetTableData(CurrName_customer), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub JuBuChuLiShuJu2(ByVal dt As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = dt
        Label4.Text = "共计" & DataGridView1.RowCount - 1
        For Each h As String In {"首重|首重价格", "续重|续重价格", "首重价|首重重量", "续重价|续重重量", "续费重量|细分重量", "续费价|细分金额"}
            If DataGridView1.Columns.Contains(Split(h, "|")(0)) Then DataGridView1.Columns(Split(h, "|")(0)).HeaderText = Split(h, "|")(1)
        Next
    End Sub
#End Region

#Region "文本框和DataGridView"
    Private Function GetCustomer() As ShouZhongXuZhong
        Dim c As New ShouZhongXuZhong
        c.kehuming = TextBox1.Text
        c.mudidi = TextBox2.Text
        c.shouzhong = Val(TextBox3.Text)
        c.xuzhong = Val(TextBox4.Text)
        c.shouzhongzhi = Val(TextBox5.Text)
        c.xuzhongzhi = Val(TextBox6.Text)
        c.xifenzhongliang = Val(TextBox7.Text)
        c.xifenjine = Val(TextBox8.Text)
        c.xuhao = Val(TextBox9.Text)
        Return c
    End Function

    ''' <summary>Reads grid row index by column name (the grid is select * of ShouZhongXuZhongBiao, or an imported sheet with the same headers).</summary>
    Private Function GetCustomer(ByVal index As Long) As ShouZhongXuZhong
        Dim c As New ShouZhongXuZhong
        Dim r As DataGridViewRow = DataGridView1.Rows(index)
        c.xuhao = Val(r.Cells("序号").Value & "")
        c.kehuming = r.Cells("快递名称").Value & ""
        c.mudidi = r.Cells("目的地").Value & ""
        c.shouzhong = Val(r.Cells("首重").Value & "")
        c.xuzhong = Val(r.Cells("续重").Value & "")
        c.shouzhongzhi = Val(r.Cells("首重价").Value & "")
        c.xuzhongzhi = Val(r.Cells("续重价").Value & "")
        c.xifenzhongliang = Val(r.Cells("续费重量").Value & "")
        c.xifenjine = Val(r.Cells("续费价").Value & "")
        Return c
    End Function

    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentCell Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        Dim c As ShouZhongXuZhong = GetCustomer(DataGridView1.CurrentCell.RowIndex)
        TextBox1.Text = c.kehuming
        TextBox2.Text = c.mudidi
        TextBox3.Text = c.shouzhong
        TextBox4.Text = c.xuzhong
        TextBox5.Text = c.shouzhongzhi
        TextBox6.Text = c.xuzhongzhi
        TextBox7.Text = c.xifenzhongliang
        TextBox8.Text = c.xifenjine
        TextBox9.Text = c.xuhao
    End Sub

    Private Sub ShuZi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress
        Dim t As String = sender.Text
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or (e.KeyChar = "." And t <> "" And InStr(t, ".") = 0))
    End Sub
#End Region

#Region "查询 增加 编辑 删除"
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        JiaZai(TextBox1.Text)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim c As ShouZhongXuZhong = GetCustomer()
        If c.kehuming = "" Or c.mudidi = "" Then
            Call New 提示("请保证客户名称和目的地不为空.").ShowDialog()
        ElseIf ShouZhongXuZhongDBO.Isnothing(c.kehuming, c.mudidi) Then
            Call New 提示("客户信息已经存在,不可重复增加.").ShowDialog()
        ElseIf ShouZhongXuZhongDBO.Addonedata(c) Then
            If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
            JiaZai(c.kehuming)
            Call New 提示("新增客户信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ShouZhongXuZhongDBO.Editonedata1(GetCustomer()) Then
            JiaZai(TextBox1.Text)
            Call New 提示("修改客户信息成功.").ShowDialog()
        Else
            Call New 提示("修改客户信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ShouZhongXuZhongDBO.Isnothing(TextBox1.Text, TextBox2.Text) AndAlso ShouZhongXuZhongDBO.DeleteOneDanHao(TextBox1.Text, TextBox2.Text) Then
            JiaZai(TextBox1.Text)
            Call New 提示("删除客户信息成功.").ShowDialog()
        Else
            Call New 提示("没有指定删除信息.").ShowDialog()
        End If
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim name As String = ListView1.SelectedItems(0).Text
        If New 确认提示("确定要删除""" & name & """的全部客户信息吗？").ShowDialog() = DialogResult.OK Then
            If ShouZhongXuZhongDBO.Delete(name) Then
                DataGridView1.DataSource = Nothing
                If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
                Call New 提示("删除该客户信息成功.").ShowDialog()
            Else
                Call New 提示("删除该客户信息失败，无该客户信息.").ShowDialog()
            End If
        End If
    End Sub
#End Region

#Region "制作模板"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CurrName_customer = Trim(TextBox1.Text)
        If CurrName_customer = "" Then
            Call New 提示("请输入模板名称(客户名称).").ShowDialog()
        ElseIf Not ShouZhongXuZhongDBO.Isnothing_kehuming(CurrName_customer) OrElse New 确认提示("已有此模板信息,再次制作，原有信息将会消失,是否覆盖原有模板信息?").ShowDialog() = DialogResult.OK Then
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
        ShouZhongXuZhongDBO.ShengChengMoBan(CurrName_customer)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        MyProgress1.Visible = False
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
        JiaZai(CurrName_customer)
    End Sub
#End Region

#Region "Excel文档的导入"
    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter
        e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Move, DragDropEffects.None)
    End Sub

    ''' <summary>The sheet needs the grid's headers: 序号,快递名称,目的地,首重,续重,首重价,续重价,续费重量,续费价.</summary>
    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop
        Dim Filename() As String = e.Data.GetData(DataFormats.FileDrop, False)
        If Filename.Length > 1 OrElse Not myExcel.DaoRuExcel(DataGridView1, Filename(0)) Then Exit Sub
        Label4.Text = "共计" & DataGridView1.RowCount - 1
        If New 确认提示("导入信息成功，正在加入进数据库，是否覆盖原有记录？").ShowDialog() = DialogResult.OK Then
            Try
                Dim AllCount As Long = DataGridView1.RowCount - 1
                MyProgress1.SetLeiXing = 1
                MyProgress1.SetName = "正在导入Excel"
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                For i As Long = 0 To AllCount
                    If DataGridView1.Rows(i).IsNewRow Then Continue For
                    Application.DoEvents()
                    MyProgress1.SetJinDu(i, AllCount)
                    Dim c As ShouZhongXuZhong = GetCustomer(i)
                    If c.kehuming <> "" Then
                        If ShouZhongXuZhongDBO.Isnothing(c.kehuming, c.mudidi) Then ShouZhongXuZhongDBO.Editonedata(c) Else ShouZhongXuZhongDBO.Addonedata(c)
                    End If
                Next
                MyProgress1.Visible = False
                If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
                Call New 提示("导入数据信息完毕.").ShowDialog()
            Catch ex As Exception
                MyProgress1.Visible = False
                Call New 提示("请选择首重续重计价表格式的报表.").ShowDialog()
            End Try
        End If
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        Label4.Text = "0"
    End Sub
#End Region

End Class

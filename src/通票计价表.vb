''' <summary>通票 rates per template name (统票码单价.客户名): one 金额 per destination.</summary>
Public Class 通票计价表
    Private strKehuMingCheng(), strKeHu(), strMuDiDi() As String
    Private KeYiZhiXing(2) As Boolean
    Private CurrName_customer As String

    Private Sub 通票计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.tongpiaojijiabiao_mdi = False
    End Sub

    Private Sub 通票计价表_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub 通票计价表_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

#Region "列表"
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        KeYiZhiXing(0) = TongPiaoDBO.GetOneVal(strKehuMingCheng)
        KeYiZhiXing(1) = KeHuXinXiDBO.GetOneVal(strKeHu)
        KeYiZhiXing(2) = TongPiaoMoBanDBO.GetOneVal(strMuDiDi)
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
        Invoke(New EventHandler(AddressOf JuBuChuLiShuJu2), TongPiaoDBO.GetTableData(CurrName_customer), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub JuBuChuLiShuJu2(ByVal dt As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = dt
        Label4.Text = "共计" & DataGridView1.RowCount - 1
        If DataGridView1.Columns.Contains("000根6则收费3镑") Then DataGridView1.Columns("000根6则收费3镑").HeaderText = "金额"
    End Sub
#End Region

#Region "文本框和DataGridView"
    Private Function GetCustomer() As TongPiao
        Dim c As New TongPiao
        c.kehuming = TextBox1.Text
        c.mudidi = TextBox2.Text
        c.jine = Val(TextBox3.Text)
        c.xuhao = Val(TextBox4.Text)
        Return c
    End Function

    ''' <summary>Reads grid row index by column name (the grid of TongPiaoDBO.GetTableData, or an imported sheet with the same headers).</summary>
    Private Function GetCustomer(ByVal index As Long) As TongPiao
        Dim c As New TongPiao
        Dim r As DataGridViewRow = DataGridView1.Rows(index)
        c.xuhao = Val(r.Cells("序号").Value & "")
        c.kehuming = r.Cells("客户名").Value & ""
        c.mudidi = r.Cells("目的地").Value & ""
        c.jine = Val(r.Cells("000根6则收费3镑").Value & "")
        Return c
    End Function

    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentCell Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        Dim c As TongPiao = GetCustomer(DataGridView1.CurrentCell.RowIndex)
        TextBox1.Text = c.kehuming
        TextBox2.Text = c.mudidi
        TextBox3.Text = c.jine
        TextBox4.Text = c.xuhao
    End Sub

    Private Sub ShuZi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        Dim t As String = sender.Text
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or (e.KeyChar = "." And t <> "" And InStr(t, ".") = 0))
    End Sub
#End Region

#Region "查询 增加 编辑 删除"
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        JiaZai(TextBox1.Text)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim c As TongPiao = GetCustomer()
        If c.kehuming = "" Or c.mudidi = "" Then
            Call New 提示("请保证客户名称和目的地不为空.").ShowDialog()
        ElseIf TongPiaoDBO.Isnothing(c.kehuming, c.mudidi) Then
            Call New 提示("客户信息已经存在,不可重复增加.").ShowDialog()
        ElseIf TongPiaoDBO.Addonedata(c) Then
            If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
            JiaZai(c.kehuming)
            Call New 提示("新增客户信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TongPiaoDBO.Editonedata1(GetCustomer()) Then
            JiaZai(TextBox1.Text)
            Call New 提示("修改客户信息成功.").ShowDialog()
        Else
            Call New 提示("修改客户信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        If TongPiaoDBO.Isnothing(TextBox1.Text, TextBox2.Text) AndAlso TongPiaoDBO.DeleteOneDanHao(TextBox1.Text, TextBox2.Text) Then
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
            If TongPiaoDBO.Delete(name) Then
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
        ElseIf Not TongPiaoDBO.Isnothing_kehuming(CurrName_customer) OrElse New 确认提示("已有此模板信息,再次制作，原有信息将会消失,是否覆盖原有模板信息?").ShowDialog() = DialogResult.OK Then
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
        TongPiaoDBO.ShengChengMoBan(CurrName_customer)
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

    ''' <summary>The sheet needs the grid's headers: 序号,客户名,目的地,000根6则收费3镑.</summary>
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
                    Dim c As TongPiao = GetCustomer(i)
                    If c.kehuming <> "" Then
                        If TongPiaoDBO.Isnothing(c.kehuming, c.mudidi) Then TongPiaoDBO.Editonedata(c) Else TongPiaoDBO.Addonedata(c)
                    End If
                Next
                MyProgress1.Visible = False
                If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
                Call New 提示("导入数据信息完毕.").ShowDialog()
            Catch ex As Exception
                MyProgress1.Visible = False
                Call New 提示("请选择通票计价表格式的报表.").ShowDialog()
            End Try
        End If
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        Label4.Text = "0"
    End Sub
#End Region

End Class

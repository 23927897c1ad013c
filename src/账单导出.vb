Public Class 账单导出
    Dim kehuming() As String
    Dim youkehu As Boolean
    Dim dangqiankehu As String = ""

    Private Sub 账单导出_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.zhangdandaochu_mdi = False
    End Sub

    Private Sub 账单导出_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        DateTimePicker2.Value = Format(DateTimePicker2.Value, "yyyy-MM") & "-01"
        DateTimePicker3.Value = DateTimePicker2.Value.AddMonths(1).AddDays(-1)
        Button3_Click(Button3, e)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If BackgroundWorker1.IsBusy <> True Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "数据读取中"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            dangqiankehu = ""
            ReDim kehuming(0)
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        youkehu = ZhangDanDaoChuDBO.GetOneVal(kehuming, DateTimePicker2, DateTimePicker3)
        Me.Invoke(New EventHandler(AddressOf ShowTableData), ZhangDanDaoChuDBO.GetAllTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear()
        If youkehu = True Then
            For i As Long = 0 To UBound(kehuming)
                Dim itm As New ListViewItem(kehuming(i))
                itm.SubItems.Add(ZhangDanDaoChuDBO.GetKeHuPiaoShu(kehuming(i), DateTimePicker2, DateTimePicker3))
                ListView1.Items.Add(itm)
            Next
        End If
        MyProgress1.Visible = False
    End Sub

    Private Sub ShowTableData(ByVal table As System.Data.DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = table
        Label4.Text = "共有数据：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 And BackgroundWorker2.IsBusy <> True Then
            dangqiankehu = ListView1.SelectedItems(0).SubItems(0).Text
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "数据读取中"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Me.Invoke(New EventHandler(AddressOf ShowTableData), ZhangDanDaoChuDBO.GetAllTableData(DateTimePicker2, DateTimePicker3, dangqiankehu), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    '导出当前表格（选中客户的账单）
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        myExcel.DaoChuExcel(DataGridView1, dangqiankehu & "账单")
    End Sub

    '每个客户导出一个文件，保存位置和格式由对话框选择
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If ListView1.Items.Count = 0 Then
            Dim x1 As New 提示("没有数据需要导出", "提示")
            x1.ShowDialog()
            Exit Sub
        End If
        Dim saveDialog As New SaveFileDialog With {.Filter = "Excel文件(*.xls)|*.xls|Excel文件(*.xlsx)|*.xlsx", .Title = "批量导出：选择保存位置和格式", .FileName = "客户账单"}
        If saveDialog.ShowDialog = DialogResult.OK Then PiLiangDaoChu(saveDialog.FileName)
    End Sub

    Friend Sub PiLiangDaoChu(ByVal lujing As String)
        Dim mulu As String = IO.Path.GetDirectoryName(lujing)
        Dim kuozhan As String = IO.Path.GetExtension(lujing)
        Dim zongshu As Long = ListView1.Items.Count
        MyProgress1.SetLeiXing = 1
        MyProgress1.SetName = "批量导出"
        MyProgress1.GengXinWeiZhi()
        MyProgress1.Visible = True
        For i As Integer = 0 To zongshu - 1
            Application.DoEvents()
            dangqiankehu = ListView1.Items(i).Text
            MyProgress1.SetJinDu(i, zongshu)
            MyProgress1.SetNeiRong = "正在导出：" & dangqiankehu & "  " & i + 1 & "/" & zongshu
            ShowTableData(ZhangDanDaoChuDBO.GetAllTableData(DateTimePicker2, DateTimePicker3, dangqiankehu), Nothing)
            myExcel.DaoChuExcel_Path(DataGridView1, IO.Path.Combine(mulu, dangqiankehu & kuozhan))
        Next
        MyProgress1.Visible = False
        Dim x2 As New 提示("共导出" & zongshu & "个客户的账单到：" & mulu, "提示")
        x2.ShowDialog()
    End Sub

    Private Sub 账单导出_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

Public Class 面单已使用明细
    Dim kehu() As String
    Dim _chazhao As Boolean
    Dim _kehu As String

    Private Sub 面单已使用明细_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.miandanyishiyong_mdi = False
    End Sub

    Private Sub 面单已使用明细_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        Dim dd As Date = Format(DateTimePicker2.Value, "yyyy-MM-dd")
        DateTimePicker2.Value = dd & " 00:00:00"
        DateTimePicker3.Value = dd & " 23:59:59"
        Button3_Click(Nothing, Nothing)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If BackgroundWorker1.IsBusy = False Then
            ReDim kehu(0)
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "请稍后...."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        _chazhao = KeHuXinXiDBO.GetOneVal(kehu)
        Me.Invoke(New EventHandler(AddressOf 插入数据), MianDanYiShiYongDBO.GetAllTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If _chazhao = True Then
            ListView1.Items.Clear()
            For i As Long = 0 To UBound(kehu)
                ListView1.Items.Add(New ListViewItem({kehu(i), CStr(MianDanYiShiYongDBO.GetKeHuPiaoShu(kehu(i), DateTimePicker2, DateTimePicker3))}))
            Next
        End If
        MyProgress1.Visible = False
    End Sub

    Private Sub 插入数据(ByVal dt As DataTable, ByVal e As EventArgs)
        DataGridView1.DataSource = dt
        Label4.Text = "共计：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 AndAlso BackgroundWorker2.IsBusy = False Then
            _kehu = ListView1.SelectedItems(0).SubItems(0).Text
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "请稍后...."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Me.Invoke(New EventHandler(AddressOf 插入数据), MianDanYiShiYongDBO.GetAllTableData(DateTimePicker2, DateTimePicker3, _kehu), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        myExcel.DaoChuExcel(DataGridView1, "面单已使用明细")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGridView1.RowCount - 1 > 0 Then
            If New 确认提示("确实要删除所有的面单吗？", "请核对所有的信息。").ShowDialog = Windows.Forms.DialogResult.OK Then
                MyProgress1.SetLeiXing = 1
                MyProgress1.SetName = "正在删除..."
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                Dim i As Long = DataGridView1.RowCount - 1
                For j As Long = 0 To i - 1
                    Application.DoEvents()
                    MyProgress1.SetJinDu(j + 1, i)
                    MianDanYiShiYongDBO.DeleteOneData(DataGridView1.Rows(j).Cells(3).Value)
                Next
                MyProgress1.Visible = False
                Button3.PerformClick()
            End If
        Else
            Dim fffa As New 提示("意外错误！", "未发现可以删除信息！")
            fffa.ShowDialog()
        End If
    End Sub

    Private Sub 面单已使用明细_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

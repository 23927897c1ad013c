Public Class 客户月结款统计
    Private kh() As String
    Private _kehu As String
    Private y1, y2 As String

    Private Sub 客户月结款统计_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.yuejiekuantongji_mdi = False
    End Sub

    Private Sub 客户月结款统计_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        Button1.PerformClick()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.BackgroundWorker1.IsBusy <> True Then
            y1 = Format(DateTimePicker1.Value, "yyyy-MM")
            y2 = Format(DateTimePicker2.Value, "yyyy-MM")
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在统计月结账款"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        If Not KeHuYueJieKuanChaXunDBO.GetOneVal1(kh, y1, y2, "") Then kh = New String() {}
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {TongJi(kh), EventArgs.Empty})
    End Sub

    '每个客户的账面总额、核对总额、已支付总额、未支付总额
    Private Function TongJi(ByVal kehu() As String) As DataTable
        Dim t As New DataTable("客户月结款统计")
        For Each c As String In {"客户名称", "账面总额", "核对总额", "已支付总额", "未支付总额"}
            t.Columns.Add(c)
        Next
        For Each k As String In kehu
            Dim s As YueJieKuanTongJi = KeHuYueJieKuanTongJiDBO.GetTableZongJinE(k, y1, y2)
            s.weizhifuzonge = KeHuYueJieKuanTongJiDBO.GetTableWeiZhiFuZongJinE(k, y1, y2)
            t.Rows.Add(k, s.zhangmianzonge, s.heduizonge, s.yizhifuzonge, s.weizhifuzonge)
        Next
        Return t
    End Function

    Private Sub LoadDataGridView1(ByVal _biao As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = _biao
        Label4.Text = "客户数：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        MyProgress1.Visible = False
        ListView1.Items.Clear()
        For Each k As String In kh
            ListView1.Items.Add(k)
        Next
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 AndAlso Me.BackgroundWorker2.IsBusy <> True Then
            _kehu = ListView1.SelectedItems(0).Text
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在统计月结账款"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {TongJi(New String() {_kehu}), EventArgs.Empty})
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        myExcel.DaoChuExcel(DataGridView1, "客户月结款统计表")
    End Sub

    Private Sub 客户月结款统计_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

Public Class 月结款查询
    Private kh() As String
    Private _chazhao As Boolean
    Private _kehu As String
    Private y1, y2, tj As String

    Private Sub 月结款查询_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.yuejiekuanchaxun_mdi = False
    End Sub

    Private Sub 月结款查询_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        ComboBox1.SelectedIndex = 0
        Button1.PerformClick()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.BackgroundWorker1.IsBusy <> True Then
            y1 = Format(DateTimePicker1.Value, "yyyy-MM")
            y2 = Format(DateTimePicker2.Value, "yyyy-MM")
            tj = If(ComboBox1.Text = "全部", "", " and 是否完结='" & ComboBox1.Text & "'")
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查找月结账款信息"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {KeHuYueJieKuanChaXunDBO.GetyuejiekuanTableData1(y1, y2, tj), EventArgs.Empty})
        _chazhao = KeHuYueJieKuanChaXunDBO.GetOneVal1(kh, y1, y2, tj)
    End Sub

    Private Sub LoadDataGridView1(ByVal _biao As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = _biao
        Label4.Text = "总记录数：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        MyProgress1.Visible = False
        ListView1.Items.Clear()
        If _chazhao Then
            For Each k As String In kh
                ListView1.Items.Add(k)
            Next
        End If
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 AndAlso Me.BackgroundWorker2.IsBusy <> True Then
            _kehu = ListView1.SelectedItems(0).Text
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查找月结账款信息"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {KeHuYueJieKuanChaXunDBO.GetyuejiekuanTableData1(_kehu, y1, y2, tj), EventArgs.Empty})
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        myExcel.DaoChuExcel(DataGridView1, "月结款查询")
    End Sub

    Private Sub 月结款查询_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

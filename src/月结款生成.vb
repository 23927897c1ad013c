Public Class 月结款生成
    Private kh() As String
    Private scKh() As String
    Private _chazhao As Boolean
    Private _kehu As String
    Private _jieguo As String

    Private Sub 月结款生成_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.yuejiekuanshengcheng_mdi = False
    End Sub

    Private Sub 月结款生成_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        DateTimePicker1_ValueChanged(Nothing, Nothing)
        Button1.PerformClick()
    End Sub

    '选择账目月份时，账期为该月第一天到最后一天
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        DateTimePicker2.Value = New Date(DateTimePicker1.Value.Year, DateTimePicker1.Value.Month, 1)
        DateTimePicker3.Value = DateTimePicker2.Value.AddMonths(1).AddDays(-1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.BackgroundWorker1.IsBusy <> True Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查找收件记录"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        _chazhao = KeHuYueJieKuanDBO.GetOneVal(kh, DateTimePicker2, DateTimePicker3)
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {KeHuYueJieKuanDBO.GetzhangdanTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty})
    End Sub

    Private Sub LoadDataGridView1(ByVal _biao As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = _biao
        Label4.Text = "总记录数：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear()
        If _chazhao Then
            For Each k As String In kh
                ListView1.Items.Add(k).SubItems.Add(KeHuYueJieKuanDBO.GetKeHuPiaoShu(k, DateTimePicker2, DateTimePicker3))
            Next
        End If
        MyProgress1.Visible = False
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 AndAlso Me.BackgroundWorker2.IsBusy <> True Then
            _kehu = ListView1.SelectedItems(0).Text
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查找收件记录"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {KeHuYueJieKuanDBO.GetzhangdanTableData(DateTimePicker2, DateTimePicker3, _kehu), EventArgs.Empty})
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    '生成全部 / 生成选中客户
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click
        If sender Is Button3 Then
            If ListView1.SelectedItems.Count = 0 Then
                Dim b As New 提示("请选择一个客户", "提示")
                b.ShowDialog()
                Return
            End If
            scKh = New String() {ListView1.SelectedItems(0).Text}
        Else
            scKh = (From i As ListViewItem In ListView1.Items Select i.Text).ToArray()
        End If
        If Me.BackgroundWorker3.IsBusy <> True Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在生成月结款"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        Dim yuefen As String = Format(DateTimePicker1.Value, "yyyy-MM")
        Dim r As New Random()
        Dim n, m As Long
        For Each k As String In scKh
            '已生成该月月结款的客户不重复生成
            If KeHuYueJieKuanDBO.Isnothing(yuefen, k) Then
                m = m + 1
                Continue For
            End If
            Dim t As DataTable = KeHuYueJieKuanDBO.GetzhangdanTableData(DateTimePicker2, DateTimePicker3, k)
            Dim y As New KeHuYueJieKuan
            y.zhangmuyuefen = yuefen
            y.kuhumingcheng = k
            y.qishiriqi = DateTimePicker2.Value.Date
            y.jieshuriqi = DateTimePicker3.Value.Date
            y.fuzeyewuyuan = KeHuXinXiDBO.GetOneKeHuXinXi(k).yewuyuan
            y.yuejiekuanzhangdanhaoma = "" & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & Now.Millisecond.ToString & r.Next(10000000, 99999999).ToString
            Dim jine As Double = 0
            For Each row As DataRow In t.Rows
                jine = jine + Val(row("jine") & "")
            Next
            y.zhangmianjine = Math.Round(jine, 2)
            If KeHuYueJieKuanDBO.Addonedata(y) Then
                For Each row As DataRow In t.Rows
                    KeHuYueJieKuanDBO.Editonedata_ShengChengZD(row("danhao") & "", Now, y.yuejiekuanzhangdanhaoma)
                Next
                n = n + 1
            End If
        Next
        _jieguo = "月结款生成完成：生成" & n & "个客户，" & m & "个客户该月已生成"
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        MyProgress1.Visible = False
        Dim b As New 提示(If(e.Error Is Nothing, _jieguo, "月结款生成失败：" & e.Error.Message), "提示")
        b.ShowDialog()
        Button1.PerformClick()
    End Sub

    Private Sub 月结款生成_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

' Shows rows from MianDanWeiShiYongDBO for the day range set in DateTimePicker2 and
' DateTimePicker3, alongside a per-customer count list. Loading the form or pressing Button3 runs
' BackgroundWorker1, which loads customer names into kehu, hands the full table to the grid
' through 插入数据, and then fills ListView1 with each name and its count. Clicking a list entry runs
' BackgroundWorker2 to reload the grid for that customer only. The grid can be exported to Excel,
' or its rows deleted one by one by the value in their fourth column after confirmation.
Imports CreatingData_kdczy
Public Class 面单未使用明细

    ''' <summary>
    ''' Reset to one element before each BackgroundWorker1 run and passed to KeHuXinXiDBO.GetOneVal;
    ''' its entries become the rows of ListView1.
    ''' </summary>
    Dim kehu() As String
    ''' <summary>
    ''' Result of GetOneVal; ListView1 is rebuilt only when it is True.
    ''' </summary>
    Dim _chazhao As Boolean
    Dim chulijindu As String
    ''' <summary>
    ''' Customer name taken from the clicked list entry and read by BackgroundWorker2.
    ''' </summary>
    Dim _kehu As String


    Private Sub 面单未使用明细_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.miandanweishiyong_mdi = False
    End Sub

    Private Sub 面单未使用明细_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binds the progress overlay to Panel3; Resize calls GengXinWeiZhi to keep it positioned.
        MyProgress1.Setobject(Panel3)
        ' Drops the time part so the range covers the whole day: a picker showing 14:30 becomes
        ' 00:00:00 to 23:59:59 of the same date.
        Dim dd As Date = Format(DateTimePicker2.Value, "yyyy-MM-dd")
        DateTimePicker2.Value = dd & " 00:00:00"
        DateTimePicker3.Value = dd & " 23:59:59"

        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        If BackgroundWorker1.IsBusy = False Then
            ReDim kehu(0)
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs off the UI thread, so the grid is set through Invoke rather than directly.
        _chazhao = KeHuXinXiDBO.GetOneVal(kehu)
        Me.Invoke(New EventHandler(AddressOf 插入数据), MianDanWeiShiYongDBO.GetAllTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub


    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If _chazhao = True Then
            ListView1.Items.Clear()
            ' Runs on the UI thread after DoWork and makes one count query per customer in kehu.
            For i As Long = 0 To UBound(kehu)
                Dim item As New ListViewItem(kehu(i))
                item.SubItems.Add(CStr(MianDanWeiShiYongDBO.GetKeHuPiaoShu(kehu(i), DateTimePicker2, DateTimePicker3)))
                ListView1.Items.Add(item)
            Next
        End If
        MyProgress1.Visible = False
    End Sub
    Private Sub 插入数据(ByVal dt As DataTable, ByVal e As EventArgs)
        DataGridView1.DataSource = dt
        ' RowCount includes the new-row placeholder, so 10 data rows give RowCount 11 and the
        ' label shows 10.
        Label4.Text = "共计：" & DataGridView1.RowCount - 1
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        If BackgroundWorker1.IsBusy = False Then
            ReDim kehu(0)

            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "请稍后...."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        ' While BackgroundWorker2 is busy, clicks are ignored so runs never overlap.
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
        ' Same grid fill as BackgroundWorker1, but the query is narrowed to _kehu.
        Me.Invoke(New EventHandler(AddressOf 插入数据), MianDanWeiShiYongDBO.GetAllTableData(DateTimePicker2, DateTimePicker3, _kehu), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        myExcel.DaoChuExcel(DataGridView1, "面单未使用明细")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Uses the same placeholder adjustment as 插入数据, so a grid holding only the placeholder
        ' shows the error prompt.
        If DataGridView1.RowCount - 1 > 0 Then
            Dim ddd As New 确认提示("确实要删除所有的面单吗？", "请核对所有的信息。")
            If ddd.ShowDialog = Windows.Forms.DialogResult.OK Then
                MyProgress1.SetLeiXing = 1
                MyProgress1.SetName = "正在删除..."
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                Dim i As Long = DataGridView1.RowCount - 1
                ' The loop also reaches the placeholder row; its empty fourth cell leaves danhao
                ' empty, so no delete is sent for it.
                For j As Long = 0 To i
                    ' Deletion runs on the UI thread, so DoEvents lets the progress overlay
                    ' repaint between rows.
                    Application.DoEvents()
                    MyProgress1.SetJinDu(j, i)
                    Dim danhao As String
                    Try
                        ' Any failure reading the cell yields an empty number, which skips the
                        ' delete.
                        danhao = DataGridView1.Rows(j).Cells(3).Value
                    Catch ex As Exception
                        danhao = ""
                    End Try
                    MyProgress1.SetNeiRong = "此条数据已变为：" & danhao & " 已变为：" & j & " 共计：" & i
                    ' The grid is not reloaded here; deleted rows stay listed until Button3 or a
                    ' list click refreshes it.
                    If danhao <> "" Then MianDanWeiShiYongDBO.DeleteOneData(danhao)
                Next
                MyProgress1.Visible = False
            End If

        Else
            Dim fffa As New 提示("意外错误！", "未发现可以删除信息！")
            fffa.ShowDialog()
        End If
    End Sub

    Private Sub 面单未使用明细_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

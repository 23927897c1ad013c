''' <summary>
''' Loads month-end account records into a grid for the period typed into two combo boxes, running
''' each query on a background worker and handing the resulting table to the UI thread through
''' Invoke. BackgroundWorker1 loads the whole period. It also calls GetOneVal with kh, and when that
''' returns True the completed handler lists kh's entries in ListView1. Clicking an entry there runs
''' BackgroundWorker2, which reloads the grid filtered by that entry's text. The shared fields cx
''' and _kehu must be set before a worker starts, because DoWork reads them. The context-menu items
''' copy the current grid row into a KeHuYueJieKuan and open it in 客户月结款修改.
''' </summary>
Public Class 月结款核对
    Private _jizhe As Boolean
    Private cx As String
    Private kh() As String
    Private _border As Boolean
    Private _chazhao As Boolean
    Private _kehu As String
    Private Sub 月结款核对_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '关闭窗体时调用
        Form1.yuejiekuanhedui_mdi = False

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The grid is cleared even when the worker is busy; in that case the running query refills
        ' it with its own results.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '开启后台线程
        If Me.BackgroundWorker1.IsBusy <> True Then

            ' Year and month text are joined with no separator, so the month's text form decides
            ' the key; Load writes it as two digits through the "MM" format.
            cx = ComboBox1.Text + ComboBox2.Text
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查找月结账款信息"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True

            Me.BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Invoke blocks until LoadDataGridView1 has bound the table on the UI thread, so the grid
        ' is filled before GetOneVal runs.
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {KeHuYueJieKuanHeDuiDBO.GetyuejiekuanTableData(cx), EventArgs.Empty})
        ' The flag is stored in a field because RunWorkerCompleted, not DoWork, decides from it
        ' whether to rebuild the list.
        _chazhao = KeHuYueJieKuanHeDuiDBO.GetOneVal(kh, cx)
    End Sub
    Private Sub LoadDataGridView1(ByVal _biao As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = _biao
        ' Subtracts one on the assumption that the grid shows a trailing new-row placeholder; for
        ' example, 10 data rows plus the placeholder gives RowCount 11 and the label shows 10.
        ' Both workers use this method.
        Label4.Text = "总记录数：" & DataGridView1.RowCount - 1
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        MyProgress1.Visible = False
        ' When the flag is False, the list keeps whatever items it already had.
        If _chazhao Then
            ListView1.Items.Clear()
            ' kh is walked from index 0 to its upper bound, so it must hold at least one element
            ' whenever _chazhao is true.
            For I As Long = 0 To UBound(kh)
                ListView1.Items.Add(kh(I))
            Next
        End If
    End Sub


    Private Sub 月结款核对_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        Dim _dt As New Date
        _dt = Now
        ' Defaults the period to the current year and month and then starts the same load as
        ' Button1.
        Me.ComboBox1.Text = _dt.Year
        Me.ComboBox2.Text = _dt.ToString("MM")
        cx = ComboBox1.Text + ComboBox2.Text
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '开启后台线程
        If Me.BackgroundWorker1.IsBusy <> True Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查找月结账款信息"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Me.BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub
    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If (ListView1.SelectedItems.Count <> 0) Then
            ' cx is read again so that any period edits since the last search apply to this
            ' filtered load.
            cx = ComboBox1.Text + ComboBox2.Text
            ' The first subitem's text becomes the filter value read by BackgroundWorker2_DoWork.
            _kehu = ListView1.SelectedItems(0).SubItems(0).Text
            Me.BackgroundWorker2.WorkerReportsProgress = True
            Me.BackgroundWorker2.WorkerSupportsCancellation = True
            '开启后台线程
            If Me.BackgroundWorker2.IsBusy <> True Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "正在查找月结账款信息"
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                Me.BackgroundWorker2.RunWorkerAsync()
            End If
        End If

    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Uses the two-argument query overload filtered by _kehu and leaves ListView1 untouched.
        Me.Invoke(New EventHandler(AddressOf LoadDataGridView1), New Object() {KeHuYueJieKuanHeDuiDBO.GetyuejiekuanTableData(cx, _kehu), EventArgs.Empty})
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        ' Pressing Enter in the month box runs the same search as Button1.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Button1.PerformClick()
        End If
    End Sub
    Private Sub 详细信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 详细信息ToolStripMenuItem.Click
        ' Errors from any later statement are suppressed rather than reported.
        On Error Resume Next
        Dim id As Long = -1
        id = DataGridView1.CurrentCell.RowIndex
        ' Passes 3 and a row argument of 0, whereas the edit menu passes 1 and the real row index.
        Dim _xiugai As 客户月结款修改 = New 客户月结款修改(3, 0, GetYueJieKuan(id), Me)
        _xiugai.ShowDialog()

    End Sub
    ''' <summary>
    ''' Copies cells 0 to 16 and 18 by position, so the table's column order and count must match these
    ''' fields.
    ''' </summary>
    Private Function GetYueJieKuan(ByVal id As Long) As KeHuYueJieKuan
        Dim yuejiekuan As New KeHuYueJieKuan
        ' IntLoad is called before any cell values are assigned.
        yuejiekuan.IntLoad()
        yuejiekuan.xuhao = DataGridView1.Rows(id).Cells(0).Value
        yuejiekuan.zhangmuyuefen = DataGridView1.Rows(id).Cells(1).Value
        yuejiekuan.kuhumingcheng = DataGridView1.Rows(id).Cells(2).Value
        yuejiekuan.qishiriqi = DataGridView1.Rows(id).Cells(3).Value
        yuejiekuan.jieshuriqi = DataGridView1.Rows(id).Cells(4).Value
        yuejiekuan.zhifuleixing = DataGridView1.Rows(id).Cells(5).Value
        yuejiekuan.zhangmianjine = DataGridView1.Rows(id).Cells(6).Value
        yuejiekuan.heduijinge = DataGridView1.Rows(id).Cells(7).Value
        yuejiekuan.dayinfapiaoshijian = DataGridView1.Rows(id).Cells(8).Value
        yuejiekuan.fapiaosongchuren = DataGridView1.Rows(id).Cells(9).Value
        yuejiekuan.fapiaoquerenjieshou = DataGridView1.Rows(id).Cells(10).Value
        yuejiekuan.yujizhifushijian = DataGridView1.Rows(id).Cells(11).Value
        yuejiekuan.kehuzhifujine = DataGridView1.Rows(id).Cells(12).Value
        yuejiekuan.kehuzhifushijian = DataGridView1.Rows(id).Cells(13).Value
        yuejiekuan.shifouwanjie = DataGridView1.Rows(id).Cells(14).Value
        yuejiekuan.beizhu = DataGridView1.Rows(id).Cells(15).Value
        yuejiekuan.fuzeyewuyuan = DataGridView1.Rows(id).Cells(16).Value
        yuejiekuan.yuejiekuanzhangdanhaoma = DataGridView1.Rows(id).Cells(18).Value
        Return yuejiekuan
    End Function
    Private Sub 修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        On Error Resume Next
        Dim id As Long = -1
        id = DataGridView1.CurrentCell.RowIndex
        ' The row index is passed along with the copied record and this form.
        Dim _xiugai As 客户月结款修改 = New 客户月结款修改(1, id, GetYueJieKuan(id), Me)
        _xiugai.ShowDialog()
    End Sub

    Private Sub 月结款核对_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the progress indicator positioned when the form is resized.
        MyProgress1.GengXinWeiZhi()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Exports the grid's current contents, either a full period or a filtered view, under a
        ' fixed title.
        myExcel.DaoChuExcel(DataGridView1, "月结账款统计表")
    End Sub
End Class

' Lets the user review bill records in DataGridView1 for the range set by DateTimePicker2 and
' DateTimePicker3, with a per-customer list in ListView1. Four BackgroundWorkers fetch data
' through ZhangDanHeDuiDBO: worker 1 loads the whole range, worker 3 applies the checkbox
' conditions, worker 2 filters by the customer clicked in the list, and worker 4 searches by one
' number. Each worker hands its DataTable to ShowTableData on the UI thread. Workers 1 and 3 share
' kehuming and youkehu, and BoolTiaoJian with ChaXunTiaoJian carries the last conditional search
' into later list clicks. Deletes and edits go through ShouJianJiLuDBO and read the number from
' grid column 2.
Partial Public Class 账单核对

    ''' <summary>
    ''' Customer names for ListView1. Each run of worker 1 or worker 3 resets the array to one
    ''' element and fills it during the run. youkehu holds GetOneVal's result, and the list is
    ''' filled from the array only when that result is True.
    ''' </summary>
    Dim kehuming As String()
    Dim youkehu As Boolean
    ''' <summary>
    ''' These three strings are copied from the UI before a worker starts, so each DoWork reads
    ''' fixed values rather than live control text.
    ''' </summary>
    Dim ChaXunNeiRong As String
    Dim ChaXunTiaoJian As String
    Dim ChaXunDanHao As String

    ''' <summary>
    ''' Set to True by a Button6 search and to False by a Button3 reload. It decides whether a later
    ''' list click also applies ChaXunTiaoJian. Because it starts False, clicks made before any
    ''' conditional search use only the date range and the customer name.
    ''' </summary>
    Dim BoolTiaoJian As Boolean = False

    Private Sub 账单核对_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.zhangdanhedui_mdi = False
    End Sub
    Private Sub 账单核对_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        '给进度条赋值
        MyProgress1.Setobject(Panel3)

        '将日期格式化为00:00:00
        Dim da As Date = Format(Me.DateTimePicker2.Value, "yyyy-MM-dd")
        '将日期格式化为00:00:00
        Me.DateTimePicker2.Value = da & " 00:00:00"
        '将日期格式化为23:59:59
        Me.DateTimePicker3.Value = da & " 23:59:59"

        '能运行取消
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        '运行结束
        If BackgroundWorker1.IsBusy <> True Then
            ReDim kehuming(0)
            BackgroundWorker1.RunWorkerAsync()  ' 开始执行后台操作
        End If

    End Sub

    '开始将账单data表显示在DataGridView1
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' GetOneVal is handed kehuming together with both pickers. Its Boolean result is kept so
        ' the completed handler knows whether to read the array at all.
        youkehu = ZhangDanHeDuiDBO.GetOneVal(kehuming, DateTimePicker2, DateTimePicker3)
        ' Invoke runs ShowTableData on the UI thread, which owns DataGridView1. The fetched table
        ' travels in the sender slot of the EventHandler.
        Me.Invoke(New EventHandler(AddressOf ShowTableData), ZhangDanHeDuiDBO.GetAllTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub

    '结束将账单data表显示在DataGridView1
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear()
        If youkehu = True Then
            ' The loop runs from 0 to UBound, so even the one-element array left by ReDim yields
            ' one list entry whenever youkehu is True.
            For kkk As Long = 0 To UBound(kehuming)
                Dim itm As New ListViewItem(kehuming(kkk))
                ' The second column comes from one GetKeHuPiaoShu call per name. These calls run
                ' on the UI thread, so the progress indicator stays up until every name has been
                ' counted.
                itm.SubItems.Add(ZhangDanHeDuiDBO.GetKeHuPiaoShu(kehuming(kkk), DateTimePicker2, DateTimePicker3))
                ListView1.Items.Add(itm)
            Next

        End If
        MyProgress1.Visible = False
    End Sub
    Private Sub ShowTableData(ByVal table As System.Data.DataTable, ByVal e As System.EventArgs)
        ' The DataSource is replaced on every search, so whatever the grid showed before,
        ' including rows removed by a delete, gives way to the new table.
        Me.DataGridView1.DataSource = table
        ' Shows RowCount minus one. The delete-all check in Button2_Click uses the same "RowCount
        ' - 1 > 0" rule, so both must change together.
        Me.Label4.Text = "共有数据：" & DataGridView1.RowCount - 1
    End Sub


    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 Then

            ' Column 0 of the list holds the customer name added by the completed handlers. Worker
            ' 2 uses it as the filter value.
            ChaXunNeiRong = ListView1.SelectedItems.Item(0).SubItems(0).Text
            '能运行取消
            BackgroundWorker2.WorkerReportsProgress = True
            BackgroundWorker2.WorkerSupportsCancellation = True
            '运行结束
            If BackgroundWorker2.IsBusy <> True Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "提示"
                '给提示更新位置
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                BackgroundWorker2.RunWorkerAsync() ' 开始执行后台操作
            End If
        End If

    End Sub

    '开始将按照条件查询账单data表，并显示在DataGridView1
    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' For example, after a Button6 search with only CheckBox1 ticked, a click on a customer
        ' queries with "按照客户名称" plus that name. After a Button3 reload, the same click passes only
        ' the range and the name.
        If BoolTiaoJian Then
            Me.Invoke(New EventHandler(AddressOf ShowTableData), ZhangDanHeDuiDBO.GetAllTableData_tiaojian(DateTimePicker2, DateTimePicker3, ChaXunTiaoJian, ChaXunNeiRong), EventArgs.Empty)
        Else
            Me.Invoke(New EventHandler(AddressOf ShowTableData), ZhangDanHeDuiDBO.GetAllTableData(DateTimePicker2, DateTimePicker3, ChaXunNeiRong), EventArgs.Empty)
        End If
    End Sub

    '结束将按照条件查询账单data表，并显示在DataGridView1
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    ''' <summary>
    ''' Builds the condition text from the ticked boxes in a fixed order. For example, with
    ''' CheckBox1 and CheckBox3 ticked, s1 becomes "客户名称", then "客户名称,源账单号码", and the function
    ''' returns "按照客户名称,源账单号码".
    ''' </summary>
    Private Function CheckBoxTiaoJian() As String
        Dim s1 As String = ""
        If Me.CheckBox1.Checked = True Then
            If s1 = "" Then
                s1 = "客户名称"
            Else
                s1 = s1 + ", 客户名称"
            End If
        End If
        If Me.CheckBox4.Checked = True Then
            If s1 = "" Then
                s1 = "关联单号"
            Else
                s1 = s1 + ", 关联单号"
            End If
        End If
        If Me.CheckBox2.Checked = True Then
            If s1 = "" Then
                s1 = "目的地地称"
            Else
                s1 = s1 + ",目的地地称"
            End If
        End If
        If Me.CheckBox3.Checked = True Then
            If s1 = "" Then
                s1 = "源账单号码"
            Else
                s1 = s1 + ",源账单号码"
            End If
        End If
        ' With no box ticked the result stays empty, with no "按照" prefix.
        If s1 <> "" Then
            s1 = "按照" + s1
        End If
        Return s1
    End Function

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        '能运行取消
        BackgroundWorker3.WorkerReportsProgress = True
        BackgroundWorker3.WorkerSupportsCancellation = True
        '运行结束
        If Not (BackgroundWorker1.IsBusy Or BackgroundWorker3.IsBusy) Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "提示"
            '给提示更新位置
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            ' The condition is captured before the worker starts. BoolTiaoJian is set so that
            ' later list clicks keep filtering by it.
            ChaXunTiaoJian = CheckBoxTiaoJian()
            BoolTiaoJian = True
            ReDim kehuming(0)
            BackgroundWorker3.RunWorkerAsync() ' 开始执行后台操作
        End If
    End Sub

    '开始将按照条件查询账单data表，并显示在DataGridView1
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' Same flow as worker 1, but both the customer list and the table are narrowed by
        ' ChaXunTiaoJian.
        youkehu = ZhangDanHeDuiDBO.GetOneVal(kehuming, DateTimePicker2, DateTimePicker3, ChaXunTiaoJian)
        Me.Invoke(New EventHandler(AddressOf ShowTableData), ZhangDanHeDuiDBO.GetAllTableData_tiaojian(DateTimePicker2, DateTimePicker3, ChaXunTiaoJian), EventArgs.Empty)
    End Sub

    '结束将按照条件查询账单data表，并显示在DataGridView1
    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ListView1.Items.Clear()
        If youkehu = True Then
            For kkk As Long = 0 To UBound(kehuming)
                Dim itm As New ListViewItem(kehuming(kkk))
                ' Counts use the _tiaojian call with the same condition, so each customer's figure
                ' matches the filtered grid.
                itm.SubItems.Add(ZhangDanHeDuiDBO.GetKeHuPiaoShu_tiaojian(kehuming(kkk), DateTimePicker2, DateTimePicker3, ChaXunTiaoJian))
                ListView1.Items.Add(itm)
            Next

        End If
        MyProgress1.Visible = False
    End Sub


    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        '能运行取消
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        '运行结束
        If Not (BackgroundWorker1.IsBusy Or BackgroundWorker3.IsBusy) Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "提示"
            '给提示更新位置
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            ' Clearing the flag makes list clicks after this unfiltered reload ignore the last
            ' checkbox condition.
            BoolTiaoJian = False
            ReDim kehuming(0)
            BackgroundWorker1.RunWorkerAsync() ' 开始执行后台操作
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Reuses the Enter-key path by passing a made-up Cr KeyPress, so the button and the Enter
        ' key search in the same way.
        TextBox1_KeyPress(TextBox1, New KeyPressEventArgs(ControlChars.Cr))
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If (Me.DataGridView1.RowCount - 1 > 0) Then

            Dim x0 As New 确认提示("确定删除所有数据吗？", "提示")
            If x0.ShowDialog() = Windows.Forms.DialogResult.OK Then
                MyProgress1.SetLeiXing = 1
                MyProgress1.SetName = "正在删除，请稍候..."
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                Dim s1 As String
                ' hang2 is RowCount minus one, and the loop runs 0 To hang2 inclusive. A row whose
                ' column-2 read throws or is empty is skipped, and it is not counted as a failure.
                Dim hang2 As Long = Me.DataGridView1.RowCount - 1
                Dim shibai As Long = 0
                ' Rows are collected here and removed only after the loop, so the indices used by
                ' Rows(kk) do not shift while the loop is running.
                Dim yishan As New List(Of DataRowView)
                For kk = 0 To hang2
                    ' The loop runs on the UI thread. DoEvents lets the progress display repaint
                    ' between deletions.
                    Application.DoEvents()
                    MyProgress1.SetJinDu(kk, hang2)
                    Try
                        s1 = DataGridView1.Rows(kk).Cells(2).Value
                    Catch ex As Exception
                        s1 = ""
                    End Try
                    MyProgress1.SetNeiRong = "正在删除单号：" & s1 & "  " & kk & "/" & hang2
                    If (s1 <> "") Then
                        If ShouJianJiLuDBO.DeleteOneDanHao(s1) Then
                            yishan.Add(DataGridView1.Rows(kk).DataBoundItem)
                        Else
                            shibai = shibai + 1
                        End If
                    End If
                Next
                ' Only the rows deleted from the database leave the grid.
                DataGridView1.CurrentCell = Nothing
                For Each hang As DataRowView In yishan
                    ' Delete only marks the DataRow as deleted. AcceptChanges then commits it, so
                    ' the row leaves the table instead of staying as a pending deletion.
                    hang.Delete()
                    hang.Row.AcceptChanges()
                Next
                Me.Label4.Text = "共有数据：" & DataGridView1.RowCount - 1

                MyProgress1.Visible = False
                ' For example, if ten rows have numbers and two deletions return False, eight rows
                ' leave the grid and the message reads "删除失败2条！".
                Dim x1 As New 提示(If(shibai = 0, "删除账单数据库成功！", "删除失败" & shibai & "条！"), "提示")
                x1.ShowDialog()

            End If
        Else
            Dim x1 As New 提示("无数据可删！", "提示")
            x1.ShowDialog()
        End If

    End Sub
    '开始将按照单号查询账单data表，并显示在DataGridView1
    Private Sub BackgroundWorker4_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        ' The search uses only ChaXunDanHao: the date pickers are not passed, and BoolTiaoJian is
        ' left unchanged.
        Me.Invoke(New EventHandler(AddressOf ShowTableData), ZhangDanHeDuiDBO.GetAllTableData_danhao(ChaXunDanHao), EventArgs.Empty)
    End Sub

    '结束将按照单号查询账单data表，并显示在DataGridView1
    Private Sub BackgroundWorker4_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub


    '复制单号
    Private Sub 复制单号ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制单号ToolStripMenuItem.Click
        Dim danhao As String
        ' Stays -1 when no cell is current. Rows(-1) then throws, the exception is caught, and
        ' nothing is copied.
        Dim xuhao As Long = -1
        If Me.DataGridView1.CurrentCell IsNot Nothing Then
            xuhao = Me.DataGridView1.CurrentCell.RowIndex
        End If
        Try
            danhao = Me.DataGridView1.Rows(xuhao).Cells(2).Value
        Catch ex As Exception
            danhao = ""
        End Try
        ' Clipboard.SetText rejects an empty string, so the copy is attempted only when a number
        ' was found.
        If danhao <> "" Then
            Clipboard.SetText(danhao)
        End If
    End Sub
    '删除
    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        ' On Error Resume Next makes any failing statement in this handler fall through to the
        ' next one instead of raising.
        On Error Resume Next
        Dim xuhao As Long = -1
        xuhao = Me.DataGridView1.CurrentCell.RowIndex
        Dim s1 As String = DataGridView1.Rows(xuhao).Cells(2).Value
        Dim x1 As New 确认提示("是否删除单号：" & Trim(s1), "提示")
        If x1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The number is trimmed for both the prompt and the delete. The grid row is removed
            ' only after the database delete returns True.
            Dim shanchu As Boolean = ShouJianJiLuDBO.DeleteOneDanHao(Trim(s1))
            If shanchu Then
                Me.DataGridView1.Rows.RemoveAt(xuhao)
                Dim x2 As New 提示("删除成功！", "提示")
                x2.ShowDialog()
            Else
                Dim x2 As New 提示("删除失败！", "提示")
                x2.ShowDialog()
            End If
        End If
    End Sub
    '点击显示菜单栏
    Private Sub DataGridView1_CellMouseDown(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        On Error Resume Next
        ' Only a right-click on a data cell counts, because header cells report index -1. Making
        ' the clicked cell current lets the menu handlers, which read CurrentCell.RowIndex, act on
        ' the row under the mouse.
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex > -1 And e.ColumnIndex > -1 Then
            Me.DataGridView1.ClearSelection()
            Me.DataGridView1.CurrentRow.Selected = False
            Me.DataGridView1.Rows(e.RowIndex).Selected = True
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)
        End If
    End Sub

    '得到修改的值
    Private Function XiuGaiValou(xuhao As Long) As ShouJianJiLu
        ' Copies grid row xuhao into a ShouJianJiLu by column position, 0 through 22, so the
        ' column order of the DBO tables must match. Each cell has its own Try, so a bad index or
        ' a value that cannot be assigned falls back to a default. With xuhao = -1 every read
        ' fails and danhao ends up "".
        Dim x As New ShouJianJiLu
        Try
            ' Val reads the leading number in the text: "12.5kg" gives 12.5, and text with no
            ' leading digits gives 0.
            x.xuhao = Val(DataGridView1.Rows(xuhao).Cells(0).Value)
        Catch ex As Exception
            x.xuhao = 0
        End Try
        Try
            x.shoujianriqi = DataGridView1.Rows(xuhao).Cells(1).Value
        Catch ex As Exception
            ' Date fields fall back to Now, not to an empty value.
            x.shoujianriqi = Now
        End Try
        Try
            x.danhao = DataGridView1.Rows(xuhao).Cells(2).Value
        Catch ex As Exception
            x.danhao = ""
        End Try
        Try
            x.mudidi = DataGridView1.Rows(xuhao).Cells(3).Value
        Catch ex As Exception
            x.mudidi = ""
        End Try
        Try
            x.mudidishengfen = DataGridView1.Rows(xuhao).Cells(4).Value
        Catch ex As Exception
            x.mudidishengfen = ""
        End Try
        Try
            x.zhongliang = Val(DataGridView1.Rows(xuhao).Cells(5).Value)
        Catch ex As Exception
            x.zhongliang = "0"
        End Try
        Try
            x.jine = Val(DataGridView1.Rows(xuhao).Cells(6).Value)
        Catch ex As Exception
            x.jine = "0"
        End Try
        Try
            x.jineleixing = DataGridView1.Rows(xuhao).Cells(7).Value
        Catch ex As Exception
            ' This field and shifoushengchengyjk fall back to fixed words, "支出" and "否", rather
            ' than to an empty string.
            x.jineleixing = "支出"
        End Try
        Try
            x.kehumingcheng = DataGridView1.Rows(xuhao).Cells(8).Value
        Catch ex As Exception
            x.kehumingcheng = ""
        End Try
        Try
            x.kehudianhua = DataGridView1.Rows(xuhao).Cells(9).Value
        Catch ex As Exception
            x.kehudianhua = ""
        End Try
        Try
            x.kehudizhi = DataGridView1.Rows(xuhao).Cells(10).Value
        Catch ex As Exception
            x.kehudizhi = ""
        End Try
        Try
            x.shoujianrenmingcheng = DataGridView1.Rows(xuhao).Cells(11).Value
        Catch ex As Exception
            x.shoujianrenmingcheng = ""
        End Try
        Try
            x.shoujianrendianhua = DataGridView1.Rows(xuhao).Cells(12).Value
        Catch ex As Exception
            x.shoujianrendianhua = ""
        End Try
        Try
            x.shoujianrendizhi = DataGridView1.Rows(xuhao).Cells(13).Value
        Catch ex As Exception
            x.shoujianrendizhi = ""
        End Try
        Try
            x.yewuyuanxingming = DataGridView1.Rows(xuhao).Cells(14).Value
        Catch ex As Exception
            x.yewuyuanxingming = ""
        End Try
        Try
            x.yewuyuangonghao = DataGridView1.Rows(xuhao).Cells(15).Value
        Catch ex As Exception
            x.yewuyuangonghao = ""
        End Try

        Try
            x.shifoushengchengzd = DataGridView1.Rows(xuhao).Cells(16).Value
        Catch ex As Exception
            x.shifoushengchengzd = ""
        End Try
        Try
            x.shengchengzdriqi = DataGridView1.Rows(xuhao).Cells(17).Value
        Catch ex As Exception
            x.shengchengzdriqi = Now
        End Try
        Try
            x.zhangdanhaoma = DataGridView1.Rows(xuhao).Cells(18).Value
        Catch ex As Exception
            x.zhangdanhaoma = ""
        End Try
        Try
            x.beizhu = DataGridView1.Rows(xuhao).Cells(19).Value
        Catch ex As Exception
            x.beizhu = ""
        End Try
        Try
            x.shifoushengchengyjk = DataGridView1.Rows(xuhao).Cells(20).Value
        Catch ex As Exception
            x.shifoushengchengyjk = "否"
        End Try
        Try
            x.shengchengyjkriqi = DataGridView1.Rows(xuhao).Cells(21).Value
        Catch ex As Exception
            x.shengchengyjkriqi = Now
        End Try
        Try
            x.yjkzhangdanhaoma = DataGridView1.Rows(xuhao).Cells(22).Value
        Catch ex As Exception
            x.yjkzhangdanhaoma = ""
        End Try
        Return x
    End Function
    '修改
    Private Sub 修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        Dim xuhao As Long = -1
        Dim jilu As New ShouJianJiLu
        If Me.DataGridView1.CurrentCell IsNot Nothing Then
            xuhao = Me.DataGridView1.CurrentCell.RowIndex
        End If
        jilu = XiuGaiValou(xuhao)
        ' An empty number means no row was selected or column 2 was empty, so the editor is not
        ' opened.
        If jilu.danhao <> "" Then
            ' The editor receives the record, this form and the row index.
            Dim x As New 账单单号编辑(jilu, Me, xuhao)
            x.ShowDialog()
        Else
            Dim x2 As New 提示("请先选择一条数据进行修改！", "提示")
            x2.ShowDialog()
        End If

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' ControlChars.Cr is the Enter key. Any other key just types into the box.
        If e.KeyChar = ControlChars.Cr Then
            BackgroundWorker4.WorkerReportsProgress = True
            BackgroundWorker4.WorkerSupportsCancellation = True
            ' Only worker 4 is checked here. The number is copied from TextBox1 before the worker
            ' starts.
            If BackgroundWorker4.IsBusy <> True Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "提示"
                '给提示更新位置
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                ChaXunDanHao = TextBox1.Text
                BackgroundWorker4.RunWorkerAsync() ' 开始执行后台操作
            End If
        End If

    End Sub

    Private Sub 账单核对_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Repositions the progress indicator whenever the form resizes, the same call each search
        ' makes before showing it.
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

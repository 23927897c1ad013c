''' <summary>
''' Shows shipment records for a date range in DataGridView1 and a per-customer count list in
''' ListView1, and lets the user fill in customers, destination provinces and fares row by row.
''' Queries run on background workers. Each DoWork hands its DataTable to ShowTableData through
''' Me.Invoke, fills kehulist and ifcunzai_kehu, and leaves the matching RunWorkerCompleted to
''' rebuild the list on the UI thread. Button3 and Button6 set jieguo_tiaojian and
''' yunfei_zhuantai_value, and those two fields decide which query a later customer click runs. The
''' bulk edit loops run on the UI thread, reading grid cells by fixed column position and writing
''' each change both to the database calls and back into the grid.
''' </summary>
Public Class 运费计算
    ''' <summary>
    ''' 客户名称列表
    ''' </summary>
    Private kehulist() As String
    ''' <summary>
    ''' 判断客户是否存在，True为存在
    ''' </summary>
    Private ifcunzai_kehu As Boolean

    ''' <summary>
    ''' 客户名称值
    ''' </summary>
    Private keyongvalue_tiaojian As String


    ''' <summary>
    ''' Clears Form1.yunfeijisuan_mdi on every close, whatever the close reason.
    ''' </summary>
    Private Sub 运费计算_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.yunfeijisuan_mdi = False
    End Sub

    ''' <summary>
    ''' Widens the range to the whole year of DateTimePicker2's current value, so year Y becomes
    ''' Y-1-1 through Y-12-31, then runs the unfiltered query without showing the progress panel.
    ''' </summary>
    Private Sub 运费计算_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        Dim nian As String = Format(DateTimePicker2.Value, "yyyy")
        DateTimePicker2.Value = nian & "-1-1"
        DateTimePicker3.Value = nian & "-12-31"
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        If Not BackgroundWorker1.IsBusy Then
            ' kehulist is reset before each run because GetOneVal receives it in DoWork and
            ' RunWorkerCompleted reads it back afterwards.
            ReDim kehulist(0)
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The Boolean from GetOneVal is kept in ifcunzai_kehu, and RunWorkerCompleted reads
        ' kehulist only when it is True.
        ifcunzai_kehu = YunFeiJiSuanDBO.GetOneVal(kehulist, DateTimePicker2, DateTimePicker3)
        ' The table is passed through Me.Invoke, so the grid is bound on the UI thread and not on
        ' the worker thread. The DataTable goes to ShowTableData as the sender, with EventArgs.Empty as e.
        Me.Invoke(New EventHandler(AddressOf ShowTableData), YunFeiJiSuanDBO.GetAllTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. It rebuilds ListView1 with one item per kehulist entry
    ''' from index 0 to UBound, and the second column holds the count from GetKeHuPiaoShu for the
    ''' same date range, which costs one call per customer.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear()
        If ifcunzai_kehu Then
            For I = 0 To UBound(kehulist)
                Dim llitem As New ListViewItem(kehulist(I))
                llitem.SubItems.Add(YunFeiJiSuanDBO.GetKeHuPiaoShu(kehulist(I), DateTimePicker2, DateTimePicker3))
                ListView1.Items.Add(llitem)
            Next
        End If
        ' Hides the panel, which Button3 showed before the run.
        MyProgress1.Visible = False
    End Sub

    ''' <summary>
    ''' 填充表格数据
    ''' </summary>
    ''' <param name="_datatable">表数据</param>
    Private Sub ShowTableData(ByVal _datatable As DataTable, ByVal e As EventArgs)
        ' Reached only through Me.Invoke from the workers, with the DataTable arriving as the
        ' sender argument.
        Me.DataGridView1.DataSource = _datatable
        ' Subtracts one for the grid's trailing new-row line, so a table of 10 records shown with
        ' 11 grid rows reports 10.
        Label4.Text = "总行数：" & Me.DataGridView1.RowCount - 1
    End Sub

    ''' <summary>
    ''' Unfiltered query; skipped entirely when BackgroundWorker1 is still running.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        If Not BackgroundWorker1.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查询数据..."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            ' With this flag False, a later customer click in ListView1 queries that customer
            ' without the status filter.
            jieguo_tiaojian = False
            ReDim kehulist(0)
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub


    ''' <summary>
    ''' The customer name is taken from the first column of the clicked item and stored before the
    ''' busy check, so a click during a running query still changes keyongvalue_tiaojian but starts
    ''' nothing.
    ''' </summary>
    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 Then
            keyongvalue_tiaojian = ListView1.SelectedItems(0).SubItems(0).Text
            BackgroundWorker2.WorkerReportsProgress = True
            BackgroundWorker2.WorkerSupportsCancellation = True
            If Not BackgroundWorker2.IsBusy Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "正在查询数据..."
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                BackgroundWorker2.RunWorkerAsync()
            End If
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' True after Button6, so the customer's rows also pass through the clause captured in
        ' yunfei_zhuantai_value. False after Button3 or before any button, so only the date range
        ' and the customer apply.
        If jieguo_tiaojian Then
            Me.Invoke(New EventHandler(AddressOf ShowTableData), YunFeiJiSuanDBO.GetAllTableData_tiaojian(DateTimePicker2, DateTimePicker3, yunfei_zhuantai_value, keyongvalue_tiaojian), EventArgs.Empty)
        Else
            Me.Invoke(New EventHandler(AddressOf ShowTableData), YunFeiJiSuanDBO.GetAllTableData(DateTimePicker2, DateTimePicker3, keyongvalue_tiaojian), EventArgs.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Only hides the panel, because the grid was already bound inside DoWork.
    ''' </summary>
    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    ''' <summary>
    ''' Right-clicking selects the clicked row and makes the clicked cell current, so the
    ''' context-menu items that read CurrentCell act on that row. Header clicks carry index -1 and
    ''' are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        ' Any failing statement in this handler is skipped and execution moves to the next line.
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Right And e.RowIndex > -1 And e.ColumnIndex > -1 Then
            Me.DataGridView1.ClearSelection()
            Me.DataGridView1.CurrentRow.Selected = False
            Me.DataGridView1.Rows(e.RowIndex).Selected = True
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)
        End If
    End Sub

    ''' <summary>
    ''' Column 2 holds the shipment number (单号). It is trimmed for both the prompt and
    ''' ShouJianJiLuDBO.DeleteOneDanHao, and the grid row is removed only when that call returns
    ''' True.
    ''' </summary>
    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        ' Errors are not raised here; each failing statement is skipped and the next one runs.
        On Error Resume Next
        Dim num As Long = -1
        Dim danhao As String
        num = Me.DataGridView1.CurrentCell.RowIndex
        danhao = DataGridView1.Rows(num).Cells(2).Value
        Dim tishiqueren As New 确认提示("你是否确认要删除单号为" & Trim(danhao) & "的数据。", "删除")
        If tishiqueren.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim shanchu As Boolean = ShouJianJiLuDBO.DeleteOneDanHao(Trim(danhao))
            If shanchu Then
                ' Through the bound row, with no current cell: under Mono, Rows.RemoveAt leaves the
                ' DataTable row in place, and a current cell on a deleted row breaks the next binding.
                Dim hang As DataRowView = Me.DataGridView1.Rows(num).DataBoundItem
                Me.DataGridView1.CurrentCell = Nothing
                ' Delete marks the bound DataRow as deleted, and AcceptChanges then removes it
                ' from the DataTable, so the grid drops the row and the table keeps no pending
                ' deletion.
                hang.Delete()
                hang.Row.AcceptChanges()
                Dim tishiform As New 提示("删除数据成功！", "提示")
                tishiform.ShowDialog()
            Else
                Dim tishiform As New 提示("删除数据失败，请检查数据库文件。", "提示")
                tishiform.ShowDialog()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds a ShouJianJiLu from the current row and passes it, this form and the row index to
    ''' 收件信息编辑. An empty shipment number in column 2 is treated as no row selected.
    ''' </summary>
    Private Sub 修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        Dim num As Long = -1
        Dim shoujianjilu As New ShouJianJiLu
        num = Me.DataGridView1.CurrentCell.RowIndex
        shoujianjilu = Me.DataGridView1L2Jilu(num)
        If shoujianjilu.danhao <> "" Then
            Dim xiugai As New 收件信息编辑(shoujianjilu, Me, num)
            xiugai.ShowDialog()
        Else
            Dim tishiform As New 提示("请选择要修改的行。", "提示")
            tishiform.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The check on danhao is needed because Clipboard.SetText throws on an empty string. A cell
    ''' that cannot be read as a string also ends as "" through the Catch.
    ''' </summary>
    Private Sub 复制单号ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制单号ToolStripMenuItem.Click
        Dim num As Long = -1
        Dim danhao As String
        num = Me.DataGridView1.CurrentCell.RowIndex
        Try
            danhao = DataGridView1.Rows(num).Cells(2).Value
        Catch ex As Exception
            danhao = ""
        End Try
        If danhao <> "" Then
            Clipboard.SetText(danhao)
        End If
    End Sub


    ''' <summary>
    ''' Maps grid columns 0 to 19 by position onto the record's fields, so the column order of every
    ''' query bound to DataGridView1 has to match this layout.
    ''' </summary>
    Private Function DataGridView1L2Jilu(ByVal hang As Long) As ShouJianJiLu
        Dim shoujianjilu As New ShouJianJiLu
        ' Each field has its own Try, so one unreadable cell takes its default (0, Now, "" or
        ' "到付") without losing the others; for example, a DBNull text cell fails the string
        ' conversion and becomes "".
        Try
            shoujianjilu.xuhao = Val(Me.DataGridView1.Rows(hang).Cells(0).Value)
        Catch ex As Exception
            shoujianjilu.xuhao = 0
        End Try
        Try
            shoujianjilu.shoujianriqi = Me.DataGridView1.Rows(hang).Cells(1).Value
        Catch ex As Exception
            shoujianjilu.shoujianriqi = Now
        End Try
        Try
            shoujianjilu.danhao = Me.DataGridView1.Rows(hang).Cells(2).Value
        Catch ex As Exception
            shoujianjilu.danhao = ""
        End Try
        Try
            shoujianjilu.mudidi = Me.DataGridView1.Rows(hang).Cells(3).Value
        Catch ex As Exception
            shoujianjilu.mudidi = ""
        End Try
        Try
            shoujianjilu.mudidishengfen = Me.DataGridView1.Rows(hang).Cells(4).Value
        Catch ex As Exception
            shoujianjilu.mudidishengfen = ""
        End Try
        Try
            ' Val reads the leading number from the text, so "12.5kg" gives 12.5 and non-numeric
            ' text gives 0.
            shoujianjilu.zhongliang = Val(Me.DataGridView1.Rows(hang).Cells(5).Value)
        Catch ex As Exception
            shoujianjilu.zhongliang = "0"
        End Try
        Try
            shoujianjilu.jine = Val(Me.DataGridView1.Rows(hang).Cells(6).Value)
        Catch ex As Exception
            shoujianjilu.jine = "0"
        End Try
        Try
            shoujianjilu.jineleixing = Me.DataGridView1.Rows(hang).Cells(7).Value
        Catch ex As Exception
            shoujianjilu.jineleixing = "到付"
        End Try
        Try
            shoujianjilu.kehumingcheng = Me.DataGridView1.Rows(hang).Cells(8).Value
        Catch ex As Exception
            shoujianjilu.kehumingcheng = ""
        End Try
        Try
            shoujianjilu.kehudianhua = Me.DataGridView1.Rows(hang).Cells(9).Value
        Catch ex As Exception
            shoujianjilu.kehudianhua = ""
        End Try
        Try
            shoujianjilu.kehudizhi = Me.DataGridView1.Rows(hang).Cells(10).Value
        Catch ex As Exception
            shoujianjilu.kehudizhi = ""
        End Try
        Try
            shoujianjilu.shoujianrenmingcheng = Me.DataGridView1.Rows(hang).Cells(11).Value
        Catch ex As Exception
            shoujianjilu.shoujianrenmingcheng = ""
        End Try
        Try
            shoujianjilu.shoujianrendianhua = Me.DataGridView1.Rows(hang).Cells(12).Value
        Catch ex As Exception
            shoujianjilu.shoujianrendianhua = ""
        End Try
        Try
            shoujianjilu.shoujianrendizhi = Me.DataGridView1.Rows(hang).Cells(13).Value
        Catch ex As Exception
            shoujianjilu.shoujianrendizhi = ""
        End Try
        Try
            shoujianjilu.yewuyuanxingming = Me.DataGridView1.Rows(hang).Cells(14).Value
        Catch ex As Exception
            shoujianjilu.yewuyuanxingming = ""
        End Try
        Try
            shoujianjilu.yewuyuangonghao = Me.DataGridView1.Rows(hang).Cells(15).Value
        Catch ex As Exception
            shoujianjilu.yewuyuangonghao = ""
        End Try
        Try
            shoujianjilu.shifoushengchengzd = Me.DataGridView1.Rows(hang).Cells(16).Value
        Catch ex As Exception
            shoujianjilu.shifoushengchengzd = ""
        End Try
        Try
            shoujianjilu.shengchengzdriqi = Me.DataGridView1.Rows(hang).Cells(17).Value
        Catch ex As Exception
            shoujianjilu.shengchengzdriqi = Now
        End Try
        Try
            shoujianjilu.zhangdanhaoma = Me.DataGridView1.Rows(hang).Cells(18).Value
        Catch ex As Exception
            shoujianjilu.zhangdanhaoma = ""
        End Try
        Try
            shoujianjilu.beizhu = Me.DataGridView1.Rows(hang).Cells(19).Value
        Catch ex As Exception
            shoujianjilu.beizhu = ""
        End Try
        Return shoujianjilu
    End Function

    ''' <summary>
    ''' Refills the customer name of every row from MianDanLingYongDBO.GetKeHuName, looked up by
    ''' shipment number, after a confirmation prompt. Rows with no number or no customer found are
    ''' left alone.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGridView1.RowCount - 1 > 0 Then
            Dim tishiqueren As New 确认提示("更新客户需要数分钟时间，您是否确认要更新。", "删除")
            If tishiqueren.ShowDialog = Windows.Forms.DialogResult.OK Then
                MyProgress1.SetLeiXing = 1
                MyProgress1.SetName = "正在更新客户..."
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                ' HangShu is the row count minus one, and the loop runs from 0 through HangShu
                ' inclusive.
                Dim HangShu As Long = Me.DataGridView1.RowCount - 1
                Dim tmp_danhao As String
                For i = 0 To HangShu
                    ' The loop runs on the UI thread, so DoEvents lets the progress panel repaint.
                    ' It also lets other clicks and events run while the loop is still going.
                    System.Windows.Forms.Application.DoEvents()
                    MyProgress1.SetJinDu(i, HangShu)
                    Try
                        tmp_danhao = Me.DataGridView1.Rows(i).Cells(2).Value
                    Catch ex As Exception
                        tmp_danhao = ""
                    End Try
                    MyProgress1.SetNeiRong = "正在更新第" & tmp_danhao & "条（" & i & "）/共" & HangShu
                    If tmp_danhao <> "" Then
                        Dim kehu As String = MianDanLingYongDBO.GetKeHuName(tmp_danhao)
                        If kehu <> "" Then
                            ' The whole record is rebuilt from the grid with only the customer
                            ' replaced, because Editonedata1 takes a full ShouJianJiLu.
                            Dim jilu As ShouJianJiLu = DataGridView1L2Jilu(i)
                            jilu.kehumingcheng = kehu
                            ' Cell 8, the customer column, changes only when the database write
                            ' returns True, so grid and database stay matched for this field.
                            If YunFeiJiSuanDBO.Editonedata1(jilu) Then DataGridView1.Rows(i).Cells(8).Value = kehu
                        End If
                    End If
                Next
                MyProgress1.Visible = False

                Dim tishiform As New 提示("更新客户完成！", "提示")
                tishiform.ShowDialog()

            End If

        Else
            Dim tishiform As New 提示("无数据。", "提示")
            tishiform.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Fills in missing destination provinces from the destination text (column 3) via
    ''' ShengFenDiQuDBO.GetMuDiShenFen.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If DataGridView1.RowCount - 1 > 0 Then
            MyProgress1.SetLeiXing = 1
            MyProgress1.SetName = "正在更新目的地省份..."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            Dim chenggong As Long = 0
            Dim shibai As Long = 0
            Dim yixian As Long = 0
            Dim HangShu As Long = Me.DataGridView1.RowCount - 1
            Dim danhao As String, mudidi As String, mudidishengfen As String
            ' This loop stops at HangShu - 1, one row before the upper bound the other loops use.
            For i = 0 To HangShu - 1
                System.Windows.Forms.Application.DoEvents()
                MyProgress1.SetJinDu(i, HangShu)
                Try
                    danhao = DataGridView1.Rows(i).Cells(2).Value
                Catch ex As Exception
                    danhao = ""
                End Try
                Try
                    mudidi = DataGridView1.Rows(i).Cells(3).Value
                Catch ex As Exception
                    mudidi = ""
                End Try
                Try
                    mudidishengfen = DataGridView1.Rows(i).Cells(4).Value
                Catch ex As Exception
                    mudidishengfen = ""
                End Try
                MyProgress1.SetNeiRong = "正在更新第" & danhao & "条（" & i & "）/共" & HangShu
                ' A row qualifies only with a number, a destination and an empty province; for
                ' example, number present, destination present and province "" is looked up, while
                ' a row that already has a province is skipped and counted nowhere.
                If danhao <> "" And mudidi <> "" And mudidishengfen = "" Then
                    yixian = yixian + 1
                    mudidishengfen = ShengFenDiQuDBO.GetMuDiShenFen(mudidi)
                    If mudidishengfen <> "" Then
                        DataGridView1.Rows(i).Cells(4).Value = mudidishengfen
                        ' chenggong counts database writes that returned True. shibai counts
                        ' failed lookups, failed writes and rows with an empty province but no
                        ' number or destination. Only chenggong reaches the message.
                        If YunFeiJiSuanDBO.Editonedata_mudishengfen(danhao, mudidishengfen) Then
                            chenggong = chenggong + 1
                        Else
                            shibai = shibai + 1
                        End If
                    Else
                        shibai = shibai + 1
                    End If
                ElseIf mudidishengfen = "" Then
                    shibai = shibai + 1
                End If
            Next
            MyProgress1.Visible = False
            Dim tishiform As New 提示("更新完成，共成功更新" & chenggong, "提示")
            tishiform.ShowDialog()

        Else
            Dim tishiform As New 提示("无数据。", "提示")
            tishiform.ShowDialog()
        End If
    End Sub

 
    ''' <summary>
    ''' Loads a data set through GetAllTableData_ojine on BackgroundWorker4, whose completion then
    ''' prices the freshly bound rows.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        BackgroundWorker4.WorkerReportsProgress = True
        BackgroundWorker4.WorkerSupportsCancellation = True
        If Not BackgroundWorker4.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查询数据..."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker4.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker4_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        Me.Invoke(New EventHandler(AddressOf ShowTableData), YunFeiJiSuanDBO.GetAllTableData_ojine(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub
    Private Sub BackgroundWorker4_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        MyProgress1.Visible = False
        ' Runs after the grid is bound, on the UI thread, so JiSuanYunFei sees the rows this query
        ' returned.
        JiSuanYunFei()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        JiSuanYunFei()
    End Sub

    ''' <summary>
    ''' Prices rows through YunFeiJiSuanDBO.JiSuanFeiYong from customer, province and weight. Called
    ''' by Button2 on the grid as shown, and by BackgroundWorker4's completion on the rows it just
    ''' loaded.
    ''' </summary>
    Private Sub JiSuanYunFei()
        If DataGridView1.RowCount - 1 > 0 Then
            MyProgress1.SetLeiXing = 1
            MyProgress1.SetName = "正在计算运费..."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True

            Dim HangShu As Long = Me.DataGridView1.RowCount - 1
            Dim mudidishengfen As String
            Dim yuanjine As String
            Dim jineleixing As String
            Dim zhongliang As String
            Dim danhao As String
            Dim kehumingcheng As String
            For i = 0 To HangShu
                System.Windows.Forms.Application.DoEvents()
                MyProgress1.SetJinDu(i, HangShu)
                Try
                    danhao = Me.DataGridView1.Rows(i).Cells(2).Value
                Catch ex As Exception
                    danhao = ""
                End Try
                Try
                    mudidishengfen = Me.DataGridView1.Rows(i).Cells(4).Value
                Catch ex As Exception
                    mudidishengfen = ""
                End Try
              
                Try
                    zhongliang = Me.DataGridView1.Rows(i).Cells(5).Value
                Catch ex As Exception
                    zhongliang = ""
                End Try

                Try
                    yuanjine = Me.DataGridView1.Rows(i).Cells(6).Value
                Catch ex As Exception
                    yuanjine = ""
                End Try
                Try
                    jineleixing = Me.DataGridView1.Rows(i).Cells(7).Value
                Catch ex As Exception
                    jineleixing = ""
                End Try
                Try
                    kehumingcheng = Me.DataGridView1.Rows(i).Cells(8).Value
                Catch ex As Exception
                    kehumingcheng = ""
                End Try
                MyProgress1.SetNeiRong = "正在计算第" & danhao & "条（" & i & "）/共" & HangShu
                ' All four fields must be non-empty. The And operator evaluates every condition,
                ' which is harmless here because they are plain string compares.
                If danhao <> "" And mudidishengfen <> "" And zhongliang <> "" And kehumingcheng <> "" Then
                    ' Rows without an amount are priced; with CheckBox5 ticked, priced rows other than 到付 are recomputed too.
                    If Val(yuanjine) = 0 Or (Me.CheckBox5.Checked And jineleixing <> "到付") Then
                        Dim jine As String = YunFeiJiSuanDBO.JiSuanFeiYong(kehumingcheng, mudidishengfen, zhongliang)
                        ' An empty result (customer without pricing type) leaves the row unchanged.
                        If jine <> "" Then
                            ' The amount and the type 现付 are written to the database first and
                            ' then copied into cells 6 and 7, so a later run with CheckBox5 ticked
                            ' will price this row again.
                            YunFeiJiSuanDBO.Editonedata_SetJinE(danhao, jine)
                            YunFeiJiSuanDBO.Editonedata_SetJinELeiXing(danhao, "现付")
                            Me.DataGridView1.Rows(i).Cells(6).Value = jine
                            Me.DataGridView1.Rows(i).Cells(7).Value = "现付"
                        End If
                    End If

                End If
            Next
            MyProgress1.Visible = False
            Dim tishiform As New 提示("计算运费完成。", "提示")
            tishiform.ShowDialog()
        Else
            Dim tishiform As New 提示("无数据。", "提示")
            tishiform.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Ticking asks for confirmation, and only a No answer unticks the box. Unticking raises this
    ''' handler again with Checked False, which does nothing, and any other dialog result leaves the
    ''' box ticked.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked Then
            Dim tishiqueren As New 确认提示("注意，该功能会重新计算所有““现付””金额，请谨慎使用。你是否确定要选中此功能？", "删除")
            If tishiqueren.ShowDialog = Windows.Forms.DialogResult.No Then
                CheckBox5.Checked = False
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the progress panel placed relative to the resized form.
    ''' </summary>
    Private Sub 运费计算_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub


    ''' <summary>
    ''' Set True by Button6 and False by Button3. BackgroundWorker2 reads it to choose between the
    ''' filtered and the plain per-customer query.
    ''' </summary>
    Private jieguo_tiaojian As Boolean = False
    ''' <summary>
    ''' The clause is captured when Button6 is clicked, so ticking boxes afterwards affects nothing
    ''' until Button6 is clicked again.
    ''' </summary>
    Private yunfei_zhuantai_value As String
    ''' <summary>
    ''' Same steps as BackgroundWorker1 but with the captured clause passed to both the customer
    ''' list and the table query.
    ''' </summary>
    Private Sub BackgroundWorker3_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ifcunzai_kehu = YunFeiJiSuanDBO.GetOneVal(kehulist, DateTimePicker2, DateTimePicker3, yunfei_zhuantai_value)
        Me.Invoke(New EventHandler(AddressOf ShowTableData), YunFeiJiSuanDBO.GetAllTableData_tiaojian(DateTimePicker2, DateTimePicker3, yunfei_zhuantai_value), EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Same list rebuild as BackgroundWorker1, but each count comes from GetKeHuPiaoShu_tiaojian
    ''' with the same captured clause, so counts match the filtered grid.
    ''' </summary>
    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ListView1.Items.Clear()
        If ifcunzai_kehu Then
            For I = 0 To UBound(kehulist)
                Dim llitem As New ListViewItem(kehulist(I))
                llitem.SubItems.Add(YunFeiJiSuanDBO.GetKeHuPiaoShu_tiaojian(kehulist(I), DateTimePicker2, DateTimePicker3, yunfei_zhuantai_value))
                ListView1.Items.Add(llitem)
            Next
        End If
        MyProgress1.Visible = False
    End Sub

    ''' <summary>
    ''' One condition for each ticked box, joined with " or ", as " and (...)"; "" with none ticked.
    ''' 已归档 and 已发货 have no column in ShouJianJilu and are left out.
    ''' </summary>
    Private Function yunfei_zhuantai() As String
        Dim tiaojian As New List(Of String)
        If Me.CheckBox1.Checked Then tiaojian.Add("(jine=0 or jine is null)")
        If Me.CheckBox3.Checked Then tiaojian.Add("(shifoushengchengzd='是')")
        ' Nothing ticked gives "", so the filtered queries receive no extra clause.
        If tiaojian.Count = 0 Then Return ""
        ' With both boxes ticked this gives " and ((jine=0 or jine is null) or
        ' (shifoushengchengzd='是'))", and with only CheckBox1 it gives " and ((jine=0 or jine is
        ' null))".
        Return " and (" & Join(tiaojian.ToArray(), " or ") & ")"
    End Function

    ''' <summary>
    ''' Builds the filter clause, marks later customer clicks as filtered, then runs the filtered
    ''' query on BackgroundWorker3.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        BackgroundWorker3.WorkerReportsProgress = True
        BackgroundWorker3.WorkerSupportsCancellation = True
        If Not BackgroundWorker3.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查询数据..."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            yunfei_zhuantai_value = yunfei_zhuantai()
            jieguo_tiaojian = True
            ReDim kehulist(0)
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Exports the grid as currently shown. The success prompt appears only when DaoChuExcel
        ' returns True, and a False result shows nothing.
        If myExcel.DaoChuExcel(Me.DataGridView1, "导出Excel") Then
            Dim tishiform As New 提示("数据导出成功！", "提示")
            tishiform.ShowDialog()
        End If
    End Sub

End Class

' Drives a billing screen with three list queries: all receipts, billed and unbilled. Each fills a
' customer list and the grid, a click on a customer reloads the grid for that customer, and two
' stamping runs write one bill number and bill date onto each waybill in the grid. Six
' BackgroundWorkers do the database reads, and each hands its DataTable to ShowTableData through
' Invoke, while list filling and stamping happen in RunWorkerCompleted on the UI thread. The
' workers share customerNames, hasCustomers, billMode, currentCustomer and billIndex, so a list
' query must run before a customer click or a generate button has anything to act on. The
' all-customers run chains itself, one customer per worker pass, until billIndex passes the end of
' customerNames.
Imports NPOI.HSSF.UserModel
Imports MdiTabControl
Imports System.Web
Imports System.Windows.Forms.Control
''' <summary>
''' Billing form. A date-range query fills ListView1 with customers and their receipt counts. Clicking
''' a customer loads its receipts into the grid, and the generate buttons stamp a bill number and bill
''' date on each receipt row. billMode records which query (all, billed or unbilled) last filled
''' the list, and the later handlers follow it.
''' </summary>
Public Class 账单生成

    ''' <summary>
    ''' Runs on each close and never cancels it, so the flag on Form1 is reset whenever this form
    ''' goes.
    ''' </summary>
    Private Sub 账单生成_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Form1.zhangdanshengcheng_mdi = False
    End Sub

    ''' <summary>
    ''' Sets the range to the whole month holding DateTimePicker2's current value. On the 17th of a
    ''' 30-day month, pickers 1 and 2 move to the 1st, and picker 3 moves to the 30th by adding one
    ''' month to the 1st and stepping back a day. It then starts the all-receipts query without
    ''' showing the progress control, which BackgroundWorker1_RunWorkerCompleted hides anyway.
    ''' </summary>
    Private Sub 账单生成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        Dim dt As String = Format(DateTimePicker2.Value, "yyyy-MM")
        DateTimePicker1.Value = dt + "-01"
        DateTimePicker2.Value = dt + "-01"
        DateTimePicker3.Value = DateTimePicker2.Value.AddMonths(1).AddDays(-1)
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        If BackgroundWorker1.IsBusy <> True Then
            ' Gives customerNames one element before the worker fills it, so UBound works before the
            ' query returns.
            ReDim customerNames(0)
            ' billMode must be set before the list fills, because the customer click and both
            ' generate runs pick their query from it.
            billMode = "账单生成"
            BackgroundWorker1.RunWorkerAsync()


        End If


    End Sub

    ''' <summary>
    ''' 客户名称数组
    ''' </summary>
    ''' <remarks></remarks>
    Dim customerNames() As String
    ''' <summary>
    ''' 账单生成的 客户名称数组customerNames初始化（账单生成时候，客户名称从数据库获取的名字记录在其中）
    ''' </summary>
    ''' <remarks></remarks>
    Dim hasCustomers As Boolean
    ''' <summary>
    ''' Runs off the UI thread. hasCustomers takes the query's result flag and customerNames
    ''' receives the names, and both are read later by RunWorkerCompleted and Button1. The grid
    ''' table goes to ShowTableData through Invoke because the DataGridView may only be touched on
    ''' the thread that created it.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        '得到根据时间条件查询的记录
        hasCustomers = ZhangDanShengChengDBO.GetOneVal(customerNames, Me.DateTimePicker2, Me.DateTimePicker3)
        Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData(Me.DateTimePicker2, Me.DateTimePicker3), EventArgs.Empty})
    End Sub



    ''' <summary>
    ''' 进度条-账单name名称
    ''' </summary>
    ''' <remarks></remarks>
    Dim billMode As String = ""
    ''' <summary>
    ''' Walks customerNames from index 0 to UBound, so a list of three names adds rows 0, 1 and 2,
    ''' each with that name's receipt count for the current date range as its second column.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear() '清空

        ' When no customer names were found the list stays empty.
        If hasCustomers = True Then

            Dim startIndex As Int64 = 0
            Dim endIndex As Int64 = Microsoft.VisualBasic.UBound(customerNames)
            For i As Int64 = startIndex To endIndex
                Dim item As New ListViewItem(customerNames(i))
                ' One count lookup per customer name. It runs on the UI thread, so a long list blocks
                ' the form while it loads.
                item.SubItems.Add(ZhangDanShengChengDBO.GetKeHuPiaoShu(customerNames(i), Me.DateTimePicker2, Me.DateTimePicker3))
                ListView1.Items.Add(item)
            Next
        End If

        MyProgress1.Visible = False

    End Sub


    ''' <summary>
    ''' Every worker that reloads the grid calls this through Invoke, so the grid shows whichever
    ''' table was loaded last. Because &amp; binds looser than -, the label shows RowCount minus
    ''' one: a grid with 11 rows reports 10.
    ''' </summary>
    Private Sub ShowTableData(ByVal table As DataTable, ByVal e As EventArgs)
        DataGridView1.DataSource = table
        Label4.Text = "当前表格行数是：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click '查询按键
        '进度条
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        ' The three list loaders share customerNames, hasCustomers and billMode, so none starts
        ' while any of them is running. BackgroundWorker2, 5 and 6 are not part of this check.
        If Not (BackgroundWorker1.IsBusy Or BackgroundWorker3.IsBusy Or BackgroundWorker4.IsBusy) Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "数据读取中"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True


            ' Clearing currentCustomer makes Button6 refuse to stamp until a customer is clicked
            ' in the new list.
            currentCustomer = ""
            billMode = "账单生成"
            ReDim customerNames(0)
            Me.BackgroundWorker1.RunWorkerAsync()

        End If
    End Sub

    '查询每个客户的账单数据
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 Then
            ' Column 0 holds the customer name. Which query loads its records depends on billMode from
            ' the last list load.
            currentCustomer = ListView1.SelectedItems(0).SubItems(0).Text

            BackgroundWorker2.WorkerReportsProgress = True
            BackgroundWorker2.WorkerSupportsCancellation = True
            ' A click while a customer load is still running starts no second load, and the grid
            ' shows whatever the running load returns.
            If BackgroundWorker2.IsBusy <> True Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "数据读取中"
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                BackgroundWorker2.RunWorkerAsync()
            End If


        End If
    End Sub

    ''' <summary>
    ''' 客户名称
    ''' </summary>
    ''' <remarks></remarks>
    Dim currentCustomer As String
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Each mode pairs with one table query that takes the customer name. If billMode held any
        ' other value the grid would stay unchanged, but the worker still completes and hides the
        ' progress control.
        Select Case billMode
            Case "账单生成"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
            Case "诺成生成账单"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdysc(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
            Case "诺成生成账单_未 付账单"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdwsc(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
        End Select
    End Sub


    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    '已生成账单列表
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        BackgroundWorker3.WorkerReportsProgress = True
        BackgroundWorker3.WorkerSupportsCancellation = True
        If Not (BackgroundWorker1.IsBusy Or BackgroundWorker3.IsBusy Or BackgroundWorker4.IsBusy) Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "数据读取中"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True

            '对客户名称进行初始化，为生成账单的结果保存在数组customerNames中
            currentCustomer = ""
            ' This mode string is matched exactly by the Select Case blocks in BackgroundWorker2,
            ' 5 and 6, so it must stay identical in all of them.
            billMode = "诺成生成账单"
            ReDim customerNames(0)
            BackgroundWorker3.RunWorkerAsync()

        End If
    End Sub

    ''' <summary>
    '''  诺成生成账单-进度条开始处
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' Same pattern as BackgroundWorker1_DoWork, but both the name list and the grid come from
        ' the _zdysc queries.
        hasCustomers = ZhangDanShengChengDBO.GetOneVal_zdysc(customerNames, Me.DateTimePicker2, Me.DateTimePicker3)
        Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdysc(Me.DateTimePicker2, Me.DateTimePicker3), EventArgs.Empty})
    End Sub
    ''' <summary>
    ''' 诺成生成账单-进度条结束处
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BackgroundWorker3_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        ' Matches the BackgroundWorker1 list fill, except that the counts come from
        ' GetKeHuPiaoShu_zdysc and so agree with the billed-only mode.
        ListView1.Items.Clear() '清空
        If hasCustomers = True Then
            Dim startIndex As Int64 = 0
            Dim endIndex As Int64 = Microsoft.VisualBasic.UBound(customerNames)
            For i As Int64 = startIndex To endIndex
                Dim item As New ListViewItem(customerNames(i))
                item.SubItems.Add(ZhangDanShengChengDBO.GetKeHuPiaoShu_zdysc(customerNames(i), Me.DateTimePicker2, Me.DateTimePicker3))
                ListView1.Items.Add(item)
            Next
        End If

        MyProgress1.Visible = False

    End Sub

    '未生成账单列表
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        BackgroundWorker4.WorkerReportsProgress = True
        BackgroundWorker4.WorkerSupportsCancellation = True
        If Not (BackgroundWorker1.IsBusy Or BackgroundWorker3.IsBusy Or BackgroundWorker4.IsBusy) Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "数据读取中"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True

            currentCustomer = ""
            ' This string contains a space and is compared exactly in the three mode dispatches,
            ' so any edit must be made in every copy.
            billMode = "诺成生成账单_未 付账单"
            ReDim customerNames(0)
            BackgroundWorker4.RunWorkerAsync()

        End If
    End Sub


    Private Sub BackgroundWorker4_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        ' Same pattern again, using the _zdwsc queries for the names and for the grid.
        hasCustomers = ZhangDanShengChengDBO.GetOneVal_zdwsc(customerNames, Me.DateTimePicker2, Me.DateTimePicker3)
        Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdwsc(Me.DateTimePicker2, Me.DateTimePicker3), EventArgs.Empty})
    End Sub

    Private Sub BackgroundWorker4_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
        ' Counts here come from GetKeHuPiaoShu_zdwsc, matching the unbilled mode the grid was
        ' loaded in.
        ListView1.Items.Clear() '清空
        If hasCustomers = True Then
            Dim startIndex As Int64 = 0
            Dim endIndex As Int64 = Microsoft.VisualBasic.UBound(customerNames)
            For i As Int64 = startIndex To endIndex
                Dim item As New ListViewItem(customerNames(i))
                item.SubItems.Add(ZhangDanShengChengDBO.GetKeHuPiaoShu_zdwsc(customerNames(i), Me.DateTimePicker2, Me.DateTimePicker3))
                ListView1.Items.Add(item)
            Next
        End If

        MyProgress1.Visible = False

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged '自动生成账单提示
        If CheckBox1.Checked Then
            ' Only a No result reverts the box. Setting Checked to False raises this handler
            ' again, but the If then fails, so no second dialog appears. Both stamping runs read
            ' the box's state.
            Dim ck As New 确认提示("开启后系统将在每天0点后生成第二天的账单，如果您是因为系统原因或者电脑问题长时间关电脑导致未生成账单请在开机后的2小时内重新开启即可生成当前时刻该账单状态，如果长时间没有开启，那么关闭后开启将不能生成未生成的账单。", "确认开启自动生成账单功能？")
            If ck.ShowDialog = Windows.Forms.DialogResult.No Then
                CheckBox1.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-customer run. BackgroundWorker5 first reloads the grid with currentCustomer's rows in
    ''' the current billMode, and its RunWorkerCompleted then stamps those rows, so the stamps apply
    ''' to what that reload put in the grid.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click '客户账单生成
        If currentCustomer = "" Then
            Dim tip As New 提示("请选择一个客户", "提示")
            tip.ShowDialog()
        Else
            BackgroundWorker5.WorkerReportsProgress = True
            BackgroundWorker5.WorkerSupportsCancellation = True
            If BackgroundWorker5.IsBusy <> True Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "数据读取中"
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                BackgroundWorker5.RunWorkerAsync()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same mode dispatch as BackgroundWorker2_DoWork. The rows are read again here, so stamping
    ''' always follows a fresh load rather than whatever the grid held before.
    ''' </summary>
    Private Sub BackgroundWorker5_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker5.DoWork
        Select Case billMode
            Case "账单生成"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
            Case "诺成生成账单"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdysc(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
            Case "诺成生成账单_未 付账单"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdwsc(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
        End Select
    End Sub

    Private Sub BackgroundWorker5_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker5.RunWorkerCompleted
        '循环修改时间
        Dim billDate As Date
        Dim r As New Random()
        ' One bill number per run, shared by every stamped row. It joins the current year, month,
        ' day, hour, minute, second and millisecond with no zero padding, then appends a random
        ' value from Next(10000000, 99999999), whose upper bound is exclusive, giving 10000000 to
        ' 99999998. A month of 3 adds "3" and a month of 11 adds "11", so the number's length
        ' varies.
        Dim billNo As String = "" & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & Now.Millisecond.ToString & r.Next(10000000, 99999999).ToString
        Dim lastRow As Long = DataGridView1.RowCount - 1
        ' CheckBox2 chooses a fixed bill date from DateTimePicker1 instead of the current time.
        ' CheckBox2_CheckedChanged enables that picker only while the box is ticked.
        If CheckBox2.Checked Then
            billDate = DateTimePicker1.Value
        Else
            billDate = Now
        End If
        ' Type 1, with SetJinDu(rowIndex, lastRow) called on each pass, makes the progress control
        ' follow the row loop.
        MyProgress1.SetLeiXing = 1
        MyProgress1.SetName = "更新客户信息"
        MyProgress1.GengXinWeiZhi()
        MyProgress1.Visible = True
        ' The loop runs on the UI thread once per grid row, from 0 to RowCount - 1. DoEvents lets
        ' the form repaint the progress between rows, which also lets other clicks be handled in
        ' the middle of the loop.
        For rowIndex As Long = 0 To lastRow
            Application.DoEvents()
            MyProgress1.SetJinDu(rowIndex, lastRow)

            Dim danhao As String
            Try
                ' Cell 2 is the waybill number. A missing or unconvertible value falls back to ""
                ' and the row is skipped.
                danhao = DataGridView1.Rows(rowIndex).Cells(2).Value
            Catch ex As Exception
                danhao = ""
            End Try
            MyProgress1.SetNeiRong = "获取（编号：" & danhao & ")的账单显示结果" & rowIndex & "共" & lastRow
            If danhao <> "" Then
                ' With CheckBox1 ticked every waybill is stamped. Otherwise only waybills for
                ' which Isnothing returns False are stamped.
                If CheckBox1.Checked = True Then
                    'Checkbox1 为自动账单生成按键  勾中后为自动生成账单
                    ZhangDanShengChengDBO.Editonedata_ShengChengZD(danhao, billDate, billNo)
                Else
                    'Checkbox1未勾中，则生成账单
                    If ZhangDanShengChengDBO.Isnothing(danhao) = False Then
                        ZhangDanShengChengDBO.Editonedata_ShengChengZD(danhao, billDate, billNo)
                    End If
                End If
            End If

        Next
        MyProgress1.Visible = False
        Dim doneTip As 提示 = New 提示("账单生成完成～！（真实的请您在查询页面自己查看～⊙o⊙~）", "提示")
        doneTip.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts the all-customers run at customerNames(0). hasCustomers is the only gate, so this
    ''' needs a list query that found names, not a selected row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click '生成全部客户账单
        If Not hasCustomers Then
            Dim tip As 提示 = New 提示("请先点击一条客户账单", "提示")
            tip.ShowDialog()
            Exit Sub
        End If




        billIndex = 0
        currentCustomer = customerNames(billIndex)
        BackgroundWorker6.WorkerReportsProgress = True
        BackgroundWorker6.WorkerSupportsCancellation = True
        If BackgroundWorker6.IsBusy <> True Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "数据读取中"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker6.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' 计数
    ''' </summary>
    ''' <remarks></remarks>
    Dim billIndex As Int64
    ''' <summary>
    ''' Loads the grid for whichever customer billIndex currently points at, in the mode of the last
    ''' list load.
    ''' </summary>
    Private Sub BackgroundWorker6_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker6.DoWork
        Select Case billMode
            Case "账单生成"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
            Case "诺成生成账单"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdysc(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
            Case "诺成生成账单_未 付账单"
                Me.Invoke(New EventHandler(AddressOf ShowTableData), New Object() {ZhangDanShengChengDBO.GetAllTableData_zdwsc(Me.DateTimePicker2, Me.DateTimePicker3, currentCustomer), EventArgs.Empty})
        End Select
    End Sub

    Private Sub BackgroundWorker6_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker6.RunWorkerCompleted
        '循环修改时间
        Dim billDate As Date
        Dim r As New Random()
        ' A new bill number is built on each pass, so each customer in the chain gets its own
        ' number, while rows of one customer share it.
        Dim billNo As String = "" & Now.Year.ToString & Now.Month.ToString & Now.Day.ToString & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & Now.Millisecond.ToString & r.Next(10000000, 99999999).ToString
        ' The same placeholder-row rule applies here: a Nothing waybill number compares equal to
        ' "" and is skipped.
        Dim lastRow As Long = DataGridView1.RowCount - 1
        If CheckBox2.Checked Then
            billDate = DateTimePicker1.Value
        Else
            billDate = Now
        End If
        MyProgress1.SetLeiXing = 1
        MyProgress1.SetName = "更新客户信息"
        MyProgress1.GengXinWeiZhi()
        MyProgress1.Visible = True
        For rowIndex As Long = 0 To lastRow
            Application.DoEvents()
            MyProgress1.SetJinDu(rowIndex, lastRow)

            Dim danhao As String
            Try
                danhao = DataGridView1.Rows(rowIndex).Cells(2).Value
            Catch ex As Exception
                danhao = ""
            End Try
            MyProgress1.SetNeiRong = "获取（编号：" & danhao & ")的账单显示结果" & rowIndex & "共" & lastRow
            If danhao <> "" Then
                If CheckBox1.Checked = True Then
                    'Checkbox1 为自动账单生成按键  勾中后为自动生成账单
                    ZhangDanShengChengDBO.Editonedata_ShengChengZD(danhao, billDate, billNo)
                Else
                    'Checkbox1未勾中，则生成账单
                    If ZhangDanShengChengDBO.Isnothing(danhao) = False Then
                        ZhangDanShengChengDBO.Editonedata_ShengChengZD(danhao, billDate, billNo)
                    End If
                End If
            End If

        Next
        ' Moves to the next name. With three names, billIndex becomes 1, 2, then 3, and at 3 it
        ' exceeds UBound 2, so the done message shows. Otherwise the next customer's load starts.
        billIndex = billIndex + 1

        If billIndex > Microsoft.VisualBasic.UBound(customerNames) Then
            MyProgress1.Visible = False
            Dim doneTip As 提示 = New 提示("账单生成完成～！（真实的请您在查询页面自己查看～⊙o⊙~）", "提示")
            doneTip.ShowDialog()

        Else
            currentCustomer = customerNames(billIndex)
            BackgroundWorker6.WorkerReportsProgress = True
            BackgroundWorker6.WorkerSupportsCancellation = True
            ' IsBusy is already False inside RunWorkerCompleted, so this restarts the same worker
            ' for the next customer, and each pass reloads the grid and re-enters this handler.
            If BackgroundWorker6.IsBusy <> True Then
                MyProgress1.SetLeiXing = 0
                MyProgress1.SetNeiRong = "数据读取中"
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                BackgroundWorker6.RunWorkerAsync()
            End If
        End If
    End Sub
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            DateTimePicker1.Enabled = True
        Else

            DateTimePicker1.Enabled = False
        End If
    End Sub

    Private Sub 账单生成_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Recomputes the progress control's position, as each handler also does before showing it,
        ' so it stays placed after the form changes size.
        MyProgress1.GengXinWeiZhi()
    End Sub


End Class

' Keeps price entries for each customer and destination, shown in a grid. BackgroundWorker1 loads
' the template list and the two combo lists. BackgroundWorker2 reloads the grid for one name, and
' BackgroundWorker3 builds a template and then reruns both loads. The edit buttons copy the text
' boxes into a ShiZhong record for ShiZhongDBO to add, edit or delete. Dropping an Excel file
' fills the grid, checks its headers and writes each row on the UI thread. CurrName_customer is
' the shared input of the grid load and is set before every start of BackgroundWorker2; DaoRuZhong
' marks a running import.
Imports 模板.数据类.CreatingData_kdczy
Imports 快递出账易.设置基本信息

Public Class 实重计价表
    Sub New()

        ' 注意：以下过程是 Windows 窗体设计器所必需的
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    ''' <summary>
    ''' JuBuChuLiLieBiao reads these three arrays only when the matching KeYiZhiXing flag is True.
    ''' </summary>
    Private strMuBanMingCheng() As String
    Private strKehuMingCheng() As String
    Private strMuDiDi() As String
    ''' <summary>
    ''' Three flags, indices 0 to 2: index 0 guards the ListView1 names, 1 the TextBox1 items and 2
    ''' the TextBox2 items.
    ''' </summary>
    Private KeYiZhiXing(2) As Boolean
    ''' <summary>
    ''' Set True just before the row import loop and reset in its Finally block. While it is True,
    ''' drops are ignored and grid loads do not replace the DataSource.
    ''' </summary>
    Private DaoRuZhong As Boolean
    Private Sub 实重计价表_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Resets this Boolean on Form1 whenever this form closes, whatever the reason for closing.
        Form1.shizhongjijiabiao_mdi = False

    End Sub
    Private Sub 实重计价表_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The progress overlay is attached to Panel4 before any worker can show it.
        MyProgress1.Setobject(Panel4)
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        ' RunWorkerAsync throws InvalidOperationException on a worker that is still running, so
        ' every start in this form checks IsBusy first.
        If Not BackgroundWorker1.IsBusy = True Then
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

#Region "客户名称"
    ''' <summary>
    ''' Runs on a thread-pool thread, so it only fills fields and touches no control. The lists are
    ''' filled in RunWorkerCompleted, which is raised back on the UI thread.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        KeYiZhiXing(0) = ShiZhongDBO.GetOneVal(strMuBanMingCheng)
        KeYiZhiXing(1) = KeHuXinXiDBO.GetOneVal(strKehuMingCheng)
        KeYiZhiXing(2) = ShiZhongMoBanDBO.GetOneVal(strMuDiDi)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Call JuBuChuLiLieBiao()
    End Sub

    ''' <summary>
    ''' Each control is cleared even when its flag is False, so a failed fetch leaves that list
    ''' empty rather than showing old entries.
    ''' </summary>
    Private Sub JuBuChuLiLieBiao()
        On Error Resume Next
        ListView1.Items.Clear()
        If KeYiZhiXing(0) Then
            ' For three names i runs 0, 1, 2. For a zero-length array UBound is -1, so the body
            ' never runs.
            For i As Long = LBound(strMuBanMingCheng) To UBound(strMuBanMingCheng)
                ListView1.Items.Add(strMuBanMingCheng(i))
            Next
        End If
        TextBox1.Items.Clear()
        If KeYiZhiXing(1) Then
            For i As Long = LBound(strKehuMingCheng) To UBound(strKehuMingCheng)
                TextBox1.Items.Add(strKehuMingCheng(i))
            Next
        End If
        TextBox2.Items.Clear()
        If KeYiZhiXing(2) Then
            For i As Long = LBound(strMuDiDi) To UBound(strMuDiDi)
                TextBox2.Items.Add(strMuDiDi(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Name whose rows the grid loads. It is written on the UI thread before BackgroundWorker2
    ''' starts and read in its DoWork.
    ''' </summary>
    Private CurrName_customer As String
    ''' <summary>
    ''' Only a left click with a selected item starts a load. If BackgroundWorker2 is busy, the
    ''' click still updates CurrName_customer but starts no new load.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            If ListView1.SelectedItems().Count() = 0 Then
                Exit Sub
            Else
                ' Takes the first column text of the first selected item.
                CurrName_customer = ListView1.SelectedItems.Item(0).SubItems(0).Text
                BackgroundWorker2.WorkerReportsProgress = True
                BackgroundWorker2.WorkerSupportsCancellation = True
                If Not BackgroundWorker2.IsBusy = True Then
                    MyProgress1.SetLeiXing = 0
                    MyProgress1.SetNeiRong = "客户名称列表数据加载中，请稍等."
                    MyProgress1.GengXinWeiZhi()
                    MyProgress1.Visible = True
                    BackgroundWorker2.RunWorkerAsync()
                End If
            End If
        Else

        End If

    End Sub
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' GetTableData runs on the worker thread. Invoke runs JuBuChuLiShuJu2 on the UI thread and
        ' blocks until it returns; the table travels as the first Invoke argument.
        Invoke(New EventHandler(AddressOf JuBuChuLiShuJu2), ShiZhongDBO.GetTableData(CurrName_customer), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        ' Also runs for the loads started by the add, edit and delete buttons, which never show
        ' the overlay; hiding it then has no visible effect.
        MyProgress1.Visible = False
    End Sub

    Private Sub JuBuChuLiShuJu2(ByVal dt As DataTable, ByVal e As System.EventArgs)
        ' While an import reads its rows from the grid, a load that comes meanwhile is skipped.
        If DaoRuZhong Then Exit Sub
        DataGridView1.DataSource = dt
        ' One row of RowCount is left out of the count: a grid with RowCount 11 shows 共计10.
        Label4.Text = "共计" & DataGridView1.RowCount - 1
    End Sub
#End Region

#Region "鼠标点击改变文本框和DataGridView的信息"
    ''' <summary>
    ''' Val reads only a leading number: "12.5元" gives 12.5 and an empty box gives 0.
    ''' </summary>
    Private Function GetCustomer() As ShiZhong
        Dim customer As ShiZhong = New ShiZhong
        customer.kehuming = TextBox1.Text
        customer.mudidi = TextBox2.Text
        customer.jine = Val(TextBox3.Text)
        customer.gudingjie = Val(TextBox4.Text)
        customer.zuidingshoufei = Val(TextBox5.Text)
        customer.xuhao = Val(TextBox6.Text)
        Return customer
    End Function

    ''' <summary>
    ''' Mirror of GetCustomer: writes a record back into the same six boxes with the same
    ''' field-to-box mapping.
    ''' </summary>
    Private Sub ShuJuCaoZuo(ByVal customer As ShiZhong)
        TextBox1.Text = customer.kehuming
        TextBox2.Text = customer.mudidi
        TextBox3.Text = customer.jine
        TextBox4.Text = customer.gudingjie
        TextBox5.Text = customer.zuidingshoufei
        TextBox6.Text = customer.xuhao

    End Sub
    '改变文本框内容
    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        ' If the grid has no current cell, reading RowIndex fails and index stays -1. Each
        ' Rows(-1) access then fails and is skipped, so the boxes keep their old text.
        On Error Resume Next
        Dim index As Long = -1
        index = DataGridView1.CurrentCell.RowIndex
        ' Cells 1 and 2 hold name and destination, cells 3 to 5 the three amounts, and cell 0 the
        ' number shown in TextBox6; ExcelToDatabase checks the same column order.
        TextBox1.Text = DataGridView1.Rows(index).Cells(1).Value
        TextBox2.Text = DataGridView1.Rows(index).Cells(2).Value
        TextBox3.Text = DataGridView1.Rows(index).Cells(3).Value
        TextBox4.Text = DataGridView1.Rows(index).Cells(4).Value
        TextBox5.Text = DataGridView1.Rows(index).Cells(5).Value
        TextBox6.Text = DataGridView1.Rows(index).Cells(0).Value
    End Sub
#End Region

#Region "编辑"
    ''' <summary>
    ''' 查询: reloads the grid for the name typed in TextBox1.
    ''' </summary>
    Private Sub chaxun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The grid is reloaded for whatever name is typed, even one that is not in ListView1.
        CurrName_customer = TextBox1.Text
        BackgroundWorker2.WorkerReportsProgress = True
        BackgroundWorker2.WorkerSupportsCancellation = True
        If Not BackgroundWorker2.IsBusy = True Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "编辑客户信息."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If

    End Sub
#End Region

#Region "增加"
    ''' <summary>
    ''' Add needs both name and destination. When Isnothing returns True the pair counts as existing
    ''' and nothing is added. When Addonedata returns False, no message is shown.
    ''' </summary>
    Private Sub ZengJiaShuJu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim customer As ShiZhong
        ' And evaluates both comparisons; either empty box leads to the warning at the bottom.
        If TextBox1.Text <> "" And TextBox2.Text <> "" Then
            customer = GetCustomer()
            If ShiZhongDBO.Isnothing(customer.kehuming, customer.mudidi) Then
                Dim message As New 提示("客户信息已经存在,不可重复增加.")
                message.ShowDialog()
            Else
                Dim Addone = ShiZhongDBO.Addonedata(customer)
                If Addone Then

                    CurrName_customer = TextBox1.Text
                    BackgroundWorker2.WorkerReportsProgress = True
                    BackgroundWorker2.WorkerSupportsCancellation = True
                    ' The reload starts before the modal message. ShowDialog keeps pumping
                    ' messages, so the Invoke from the worker can still update the grid while the
                    ' message is open.
                    If Not BackgroundWorker2.IsBusy = True Then
                        BackgroundWorker2.RunWorkerAsync()
                    End If
                    Dim message As New 提示("新增客户信息成功.")
                    message.ShowDialog()
                End If
            End If
        Else
            Dim message As New 提示("请保证客户名称和目的地不为空.")
            message.ShowDialog()
        End If
    End Sub

#End Region

#Region "修改"
    Private Sub bianjikehu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Edit sends the whole record from the boxes to Editonedata1 without first checking that
        ' the name and destination pair exists.
        Dim customer As ShiZhong = GetCustomer()
        If ShiZhongDBO.Editonedata1(customer) Then
            CurrName_customer = TextBox1.Text
            BackgroundWorker2.WorkerReportsProgress = True
            BackgroundWorker2.WorkerSupportsCancellation = True
            If Not BackgroundWorker2.IsBusy = True Then
                BackgroundWorker2.RunWorkerAsync()
            End If
            Dim message As New 提示("修改客户信息成功.")
            message.ShowDialog()
        Else
            Dim message As New 提示("修改客户信息失败.")
            message.ShowDialog()
        End If
    End Sub
#End Region

#Region "删除"
    Private Sub shanchukehu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim customer As ShiZhong = GetCustomer()
        ' Delete is keyed by the name and destination in the boxes and runs only after Isnothing
        ' reports the pair. When DeleteOneDanHao returns False, no message is shown.
        If ShiZhongDBO.Isnothing(customer.kehuming, customer.mudidi) Then
            If (ShiZhongDBO.DeleteOneDanHao(customer.kehuming, customer.mudidi)) Then

                CurrName_customer = TextBox1.Text
                BackgroundWorker2.WorkerReportsProgress = True
                BackgroundWorker2.WorkerSupportsCancellation = True
                If Not BackgroundWorker2.IsBusy = True Then
                    BackgroundWorker2.RunWorkerAsync()
                End If
                Dim message As New 提示("删除客户信息成功.")
                message.ShowDialog()
            End If
        Else
            Dim message As New 提示("没有指定删除信息.")
            message.ShowDialog()
        End If

    End Sub
#End Region

#Region "制作模板"
    Private Sub ZhiZuoMoBan_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CurrName_customer = TextBox1.Text
        ' Trim makes a name of only spaces count as empty.
        If Not Trim(CurrName_customer) = "" Then
            Dim pp As Boolean = ShiZhongDBO.Isnothing_kehuming(CurrName_customer)
            ' When Isnothing_kehuming returns True the user must confirm overwriting; otherwise
            ' the template is built at once. Both paths start BackgroundWorker3 the same way.
            If pp Then
                Dim message3 As New 确认提示("已有此模板信息,再次制作，原有信息将会消失,是否覆盖原有模板信息?")
                If message3.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    BackgroundWorker3.WorkerReportsProgress = True
                    BackgroundWorker3.WorkerSupportsCancellation = True
                    If Not BackgroundWorker3.IsBusy = True Then
                        MyProgress1.SetLeiXing = 0
                        MyProgress1.SetNeiRong = "正在制作模板."
                        MyProgress1.GengXinWeiZhi()
                        MyProgress1.Visible = True
                        BackgroundWorker3.RunWorkerAsync()
                    End If
                End If
            Else
                BackgroundWorker3.WorkerReportsProgress = True
                BackgroundWorker3.WorkerSupportsCancellation = True
                If Not BackgroundWorker3.IsBusy = True Then
                    MyProgress1.SetLeiXing = 0
                    MyProgress1.SetNeiRong = "正在制作模板."
                    MyProgress1.GengXinWeiZhi()
                    MyProgress1.Visible = True
                    BackgroundWorker3.RunWorkerAsync()
                End If
            End If
        Else
            Dim message As New 提示("请输入模板名称(客户名称).")
            message.ShowDialog()
        End If
    End Sub
    Private Sub BackgroundWorker3_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' Reads CurrName_customer on the worker thread; the value comes from TextBox1 when the
        ' button was clicked.
        ShiZhongDBO.ShengChengMoBan(CurrName_customer)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        MyProgress1.Visible = False
        ' The list load reruns so a newly built template name appears in ListView1.
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        If Not BackgroundWorker1.IsBusy = True Then
            BackgroundWorker1.RunWorkerAsync()
        End If
        ' The grid reloads for the current TextBox1 text, which the user may have changed while
        ' the template was being built.
        CurrName_customer = TextBox1.Text
        BackgroundWorker2.WorkerReportsProgress = True
        BackgroundWorker2.WorkerSupportsCancellation = True
        If Not BackgroundWorker2.IsBusy = True Then
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Each field is read in its own Try. A bad cell gives only that field its default of empty
    ''' text or 0, and the other fields are still read. An index past the last row makes every read
    ''' fail, so the record has an empty name and the import loop skips it.
    ''' </summary>
    Private Function GetCustomer(ByVal index As Long) As ShiZhong
        Dim customer As ShiZhong = New ShiZhong
        Try
            customer.kehuming = Me.DataGridView1.Rows(index).Cells(1).Value
        Catch ex As Exception
            customer.kehuming = ""
        End Try
        Try
            customer.mudidi = Me.DataGridView1.Rows(index).Cells(2).Value
        Catch ex As Exception
            customer.mudidi = ""
        End Try
        Try
            customer.jine = Val(Me.DataGridView1.Rows(index).Cells(3).Value)
        Catch ex As Exception
            customer.jine = "0"
        End Try
        Try
            customer.gudingjie = Val(Me.DataGridView1.Rows(index).Cells(4).Value)
        Catch ex As Exception
            customer.gudingjie = "0"
        End Try
        Try
            customer.zuidingshoufei = Val(Me.DataGridView1.Rows(index).Cells(5).Value)
        Catch ex As Exception
            customer.zuidingshoufei = "0"
        End Try
        Try
            customer.xuhao = Val(Me.DataGridView1.Rows(index).Cells(0).Value)
        Catch ex As Exception
            customer.xuhao = 0
        End Try

        Return customer
    End Function
#Region "Excel文档的导入"
    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop
        ' For a file drop the data is an array of full paths, one per dropped file.
        Dim obj As Object = e.Data.GetData(DataFormats.FileDrop, False)
        Dim Filename() As String = obj
        ' When several files are dropped, or a file while an import is running, the drop is ignored
        ' without any message.
        If Filename.Length > 1 Or DaoRuZhong Then
            Exit Sub
        Else
            ' A True result from myExcel.DaoRuExcel is taken to mean the grid now holds the sheet.
            ' It is then checked and counted before anything is written.
            If myExcel.DaoRuExcel(DataGridView1, Filename(0)) Then

                Label4.Text = "共计" & DataGridView1.RowCount - 1

                ' Cancel clears the grid without writing to the database.
                Dim message2 As New 确认提示("导入信息成功，正在加入进数据库，是否覆盖原有记录？")
                If message2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' A wrong header layout ends the import before DaoRuZhong is set, and the grid
                    ' is cleared so the foreign sheet does not stay shown.
                    If Not ExcelToDatabase() Then
                        Dim message As New 提示("请选择实重计价表格式的报表.")
                        message.ShowDialog()
                        DataGridView1.Columns.Clear()
                        DataGridView1.DataSource = Nothing
                        Label4.Text = "0"
                        Exit Sub
                    End If
                    ' At least one row beyond the count correction must be present, so with
                    ' RowCount 1 only the no-data message appears.
                    If DataGridView1.RowCount - 1 > 0 Then
                        MyProgress1.SetLeiXing = 1
                        MyProgress1.SetName = "正在导入Excel"
                        MyProgress1.GengXinWeiZhi()
                        MyProgress1.Visible = True

                        ' The loop runs from 0 to AllCount inclusive, one pass per grid row:
                        ' RowCount 6 gives AllCount 5 and passes 0 to 5. A row whose name cell is
                        ' empty is skipped at the name check.
                        Dim AllCount As Long = DataGridView1.RowCount - 1
                        ' Set before the loop, so a load or drop arriving through DoEvents is
                        ' ignored. The Finally block clears it even if a database call throws, so
                        ' later loads still work.
                        DaoRuZhong = True
                        Try
                            For i As Long = 0 To AllCount

                                ' DoEvents keeps the progress overlay repainting because this loop
                                ' runs on the UI thread. It also lets clicks and other handlers run in
                                ' the middle of the import; DaoRuZhong keeps them from replacing the grid.
                                Application.DoEvents()
                                MyProgress1.SetJinDu(i, AllCount)
                                Dim customer As ShiZhong = GetCustomer(i)
                                MyProgress1.SetNeiRong = "正在导入客户 - " & customer.kehuming & " - 到 " & customer.mudidi & " ，第 " & i & "条，共计" & AllCount

                                If customer.kehuming <> "" Then
                                    ' An existing name and destination pair is overwritten with
                                    ' Editonedata; any other row is added. This is the overwrite
                                    ' the earlier confirmation asks about.
                                    If ShiZhongDBO.Isnothing(customer.kehuming, customer.mudidi) Then
                                        ShiZhongDBO.Editonedata(customer)
                                    Else
                                        ShiZhongDBO.Addonedata(customer)
                                    End If

                                End If
                            Next
                        Finally
                            DaoRuZhong = False
                        End Try
                        ' Only the lists are reloaded here. The grid still shows the imported
                        ' sheet until it is cleared below.
                        MyProgress1.Visible = False
                        BackgroundWorker1.WorkerReportsProgress = True
                        BackgroundWorker1.WorkerSupportsCancellation = True
                        If Not BackgroundWorker1.IsBusy = True Then
                            BackgroundWorker1.RunWorkerAsync()
                        End If
                        Dim message1 As New 提示("导入数据信息完毕.")
                        message1.ShowDialog()
                    Else
                        Dim message As New 提示("没有数据，仅读取到标题.除去标题页没有数据.")
                        message.ShowDialog()
                    End If

                    ' After an import and after a sheet with no data rows, the grid is emptied and
                    ' the count reset.
                    DataGridView1.Columns.Clear()
                    DataGridView1.DataSource = Nothing
                    Label4.Text = "0"
                Else
                    DataGridView1.Columns.Clear()
                    DataGridView1.DataSource = Nothing
                    Label4.Text = "0"
                End If
            End If
        End If
    End Sub

    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' The dropped file is only read, so it is a copy.
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    ''标题符合标准
    Private Function ExcelToDatabase() As Boolean
        ' The function name is the return value and starts as False. Only headers 0 to 5 matching
        ' the six expected texts in order give True. Columns after the sixth are allowed; a sheet
        ' with fewer than six columns makes Columns(n) throw, which is caught as False.
        ExcelToDatabase = False
        Try
            Dim grid As Long = DataGridView1.ColumnCount - 1
            If DataGridView1.Columns(0).HeaderText = "序号" Then
                If DataGridView1.Columns(1).HeaderText = "客户名称" Then
                    If DataGridView1.Columns(2).HeaderText = "目的地" Then
                        If DataGridView1.Columns(3).HeaderText = "基本价格" Then
                            If DataGridView1.Columns(4).HeaderText = "固定价格" Then
                                If DataGridView1.Columns(5).HeaderText = "最低收费" Then
                                    ExcelToDatabase = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ExcelToDatabase = False
        End Try
    End Function
#End Region

#Region "调整大小"
    Private Sub 实重计价表_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps the progress overlay placed over Panel4 when the form size changes.
        MyProgress1.GengXinWeiZhi()
    End Sub
#End Region

#Region "限制输入"

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Only digits, backspace and the period get through. A second period, a leading
        ' period and a second "0" after a lone "0" are blocked. Because the check looks at the
        ' whole text and not the caret position, "05" is still accepted. Pasting is not seen by
        ' KeyPress; the designer turns shortcuts off for these boxes.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "."c Then
            If e.KeyChar = "."c And InStr(TextBox3.Text, ".") > 0 Then
                e.Handled = True
            Else
                If e.KeyChar = "."c Then
                    If TextBox3.Text.Length > 0 Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If
                ElseIf TextBox3.Text = "0" And e.KeyChar = "0" Then
                    e.Handled = True

                Else
                    e.Handled = False
                End If
            End If
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Same filter as TextBox3_KeyPress, applied to TextBox4: with text "0", a "0" is blocked
        ' but "7" is accepted and gives "07".
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "."c Then
            If e.KeyChar = "."c And InStr(TextBox4.Text, ".") > 0 Then
                e.Handled = True
            Else
                If e.KeyChar = "."c Then
                    If TextBox4.Text.Length > 0 Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If
                ElseIf TextBox4.Text = "0" And e.KeyChar = "0" Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            End If
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Same filter for TextBox5. The three filtered boxes feed the amounts that GetCustomer
        ' reads with Val.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "."c Then
            If e.KeyChar = "."c And InStr(TextBox5.Text, ".") > 0 Then
                e.Handled = True
            Else
                If e.KeyChar = "."c Then
                    If TextBox5.Text.Length > 0 Then
                        e.Handled = False
                    Else
                        e.Handled = True
                    End If
                ElseIf TextBox5.Text = "0" And e.KeyChar = "0" Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            End If
        Else
            e.Handled = True
        End If
    End Sub

#End Region


#Region "批量删除"

    ''' <summary>
    ''' Delete removes every entry for the selected customer name; the lists are reloaded and the
    ''' grid is emptied.
    ''' </summary>
    Private Sub BatchDelete(ByVal sender As Object, ByVal e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        ' With no selection, or a selected item with an empty name, nothing happens and no message
        ' is shown.
        If ListView1.SelectedItems.Count = 0 Then
        Else
            Dim MyCustomerName As String = ListView1.SelectedItems(0).SubItems(0).Text
            If MyCustomerName = "" Then
            Else
                Dim message As New 确认提示("确定要删除""" & MyCustomerName & """的全部客户信息吗？")
                If message.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Removes every entry stored under this name. The grid source is dropped
                    ' because its rows belonged to that name, and reloading the lists removes the
                    ' name from ListView1.
                    If ShiZhongDBO.Delete(MyCustomerName) Then
                        DataGridView1.DataSource = Nothing
                        BackgroundWorker1.WorkerReportsProgress = True
                        BackgroundWorker1.WorkerSupportsCancellation = True
                        If Not BackgroundWorker1.IsBusy = True Then
                            BackgroundWorker1.RunWorkerAsync()
                        End If
                        Dim messageOK As New 提示("删除该客户信息成功.")
                        messageOK.ShowDialog()
                    Else
                        Dim message1 As New 提示("删除该客户信息失败，无该客户信息.")
                        message1.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub
#End Region

End Class

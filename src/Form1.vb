Imports MdiTabControl
Imports System.Drawing.Drawing2D

''' <summary>
''' Main window. Menu clicks open feature pages as tabs in TabControl1, one page per feature.
''' Startup runs a single-instance check, a background database check, and one-shot timers for the
''' upgrade check and the usage agreement. Closing makes a dated copy of the database file.
''' </summary>
Public Class Form1

    '状态栏时间.Tick
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Now.ToString follows the current culture's date and time format. Timer1 ticks every 1000
        ' ms.
        ToolStripStatusLabel1.Text = "当前时间：" & Now.ToString
    End Sub


    '启动系统时，打开功能导航
    Public gongnengdaohang_mdi As Boolean
    Public shengfendiqu_mdi As Boolean
    ''' <summary>
    ''' Each _mdi flag pairs with the _tabpack field below it. The flag says the tab is open, and
    ''' the Object holds the page returned by TabPages.Add. Both are Public, so code outside this
    ''' form can read or change them.
    ''' </summary>
    Public shengfendiqu_mdi_tabpack As Object

    Public shouzhongxuzhongmoban_mdi As Boolean
    Public shouzhongxuzhongmoban_mdi_tabpack As Object

    Public zidingyijijiabiaomoban_mdi As Boolean
    Public zidingyijijiabiaomoban_mdi_tabpack As Object

    Public tongpiaojijiabiaomoban_mdi As Boolean
    Public tongpiaojijiabiaomoban_mdi_tabpack As Object

    Public shizhongjijiabiaomoban_mdi As Boolean
    Public shizhongjijiabiaomoban_mdi_tabpack As Object


    Public shouzhongxuzhongjijiabiao_mdi As Boolean
    Public shouzhongxuzhongjijiabiao_mdi_tabpack As Object

    Public zidingyijijiabiao_mdi As Boolean
    Public zidingyijijiabiao_mdi_tabpack As Object

    Public tongpiaojijiabiao_mdi As Boolean
    Public tongpiaojijiabiao_mdi_tabpack As Object

    Public shizhongjijiabiao_mdi As Boolean
    Public shizhongjijiabiao_mdi_tabpack As Object

    Public miandanlingyong_mdi As Boolean
    Public miandanlingyong_mdi_tabpack As Object

    Public miandanyishiyong_mdi As Boolean
    Public miandanyishiyong_mdi_tabpack As Object

    Public miandanweishiyong_mdi As Boolean
    Public miandanweishiyong_mdi_tabpack As Object

    Public shoujianjiludaoru_mdi As Boolean
    Public shoujianjiludaoru_mdi_tabpack As Object

    Public shoujianjiluluru_mdi As Boolean
    Public shoujianjiluluru_mdi_tabpack As Object

    Public yunfeijisuan_mdi As Boolean
    Public yunfeijisuan_mdi_tabpack As Object

    Public zhangdanshengcheng_mdi As Boolean
    Public zhangdanshengcheng_mdi_tabpack As Object

    Public zhangdanhedui_mdi As Boolean
    Public zhangdanhedui_mdi_tabpack As Object

    Public zhangdandaochu_mdi As Boolean
    Public zhangdandaochu_mdi_tabpack As Object

    Public yuejiekuanshengcheng_mdi As Boolean
    Public yuejiekuanshengcheng_mdi_tabpack As Object

    Public yuejiekuanhedui_mdi As Boolean
    Public yuejiekuanhedui_mdi_tabpack As Object

    Public yuejiekuanchaxun_mdi As Boolean
    Public yuejiekuanchaxun_mdi_tabpack As Object

    Public youhuijijiabiao_mdi As Boolean
    Public youhuijijiabiao_mdi_tabpack As Object

    Public yuejiekuantongji_mdi As Boolean
    Public yuejiekuantongji_mdi_tabpack As Object

    Public youhuijijiabiaomoban_mdi As Boolean
    Public youhuijijiabiaomoban_mdi_tabpack As Object

    Public lingyongjiludaoru_mdi As Boolean
    Public lingyongjiludaoru_mdi_tabpack As Object

    Public anzhongliangduan_mdi As Boolean
    Public anzhongliangduan_mdi_tabpack As Object


    Private Sub 数据库设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 数据库设置ToolStripMenuItem.Click
        数据库设置.ShowDialog()
    End Sub


    ''' <summary>
    ''' Runs once the form has been asked to close. Any exception in these steps is caught by the
    ''' empty Catch. A failed close or copy therefore skips the backup, and the form still closes.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Db.sqlConnection.Close()
            ' Hiding first makes the window disappear while the backup copy runs.
            Me.Hide()
            '当程序关闭后再次打开访问数据库，把数据库文件从临时文件，更新到数据文件夹（数据损坏时使用）

            If Db.Openjhdb Then
                ' The connection is closed again before copying, so the copy runs with no
                ' connection held open by this form.
                Db.sqlConnection.Close()

                Dim str As String = Db.GetDataPath()

                ' The backup name is the fixed file name, then the date, then ".mdb" again. Two
                ' closes on the same day target the same name.
                CopyFile(str, Application.StartupPath & "\data\快递出账易数据库.mdb" & Now.ToString("yyyyMMdd") & ".mdb")

            End If

        Catch ex As Exception
        End Try


    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The count includes this process, so a value above one means another instance with the
        ' same executable name is running. A renamed executable is not counted. End stops the
        ' process at once, so the FormClosing backup does not run for this instance.
        If System.Diagnostics.Process.GetProcessesByName("快递出账易").Length > 1 Then
            End
        End If

        PreventMultiRun()

        '状态栏时间
        Me.ToolStripStatusLabel1.Text = "当前时间：" & Now.ToString


        ' Only the navigation tab is guarded. The home tab below is added on every Load, with no
        ' flag.
        If gongnengdaohang_mdi = False Then


            Dim form As New 功能导航
            Me.TabControl1.TabPages.Add(form)
            gongnengdaohang_mdi = True
        End If

        Dim form2 As New 首页
        Me.TabControl1.TabPages.Add(form2)

        '创建子线程，访问数据库判断是否连接，并将判断结果显示在状态条上
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True

        ' RunWorkerAsync throws InvalidOperationException when the worker is already busy, so this
        ' guard skips the start instead.
        If BackgroundWorker1.IsBusy <> True Then
            ' Start the asynchronous operation.
            BackgroundWorker1.RunWorkerAsync()
        End If

        ' Timer2 ticks about one second later, from the message loop, so the upgrade check runs
        ' after Load has returned rather than inside it.
        Timer2.Enabled = True


    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' If Openjhdb throws, the assignment is skipped and dbcx keeps its default of False. An
        ' error is therefore reported as not connected.
        On Error Resume Next
        '数据库连接判断
        Dim dbcx As Boolean = Db.Openjhdb()
        If dbcx Then
            dataconnect = True
        Else
            dataconnect = False
        End If



    End Sub

    ''' <summary>
    ''' This runs on the UI thread because the worker was started from Load, so setting the status
    ''' label here is allowed. Until it runs, the label keeps its designer text.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If dataconnect Then
            ToolStripStatusLabel2.Text = "数据库已连接"
        Else
            ToolStripStatusLabel2.Text = "数据库未连接"
        End If

    End Sub

    Private Sub ToolStripStatusLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel4.Click
        OpenUrl("http://www.vendor.example/")
    End Sub

    Private Sub 关于出账易ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于出账易ToolStripMenuItem.Click
        关于出账易.ShowDialog()
    End Sub

    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub 访问官网ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 访问官网ToolStripMenuItem.Click
        OpenUrl("http://www.vendor.example/")
    End Sub

    Private Sub 在线帮助LToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线帮助LToolStripMenuItem.Click
        OpenUrl("http://www.vendor.example/help/cloudhelp.php?op=help,quickguide&document_num=product")
    End Sub

    Private Sub 在线检查更新UToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线检查更新UToolStripMenuItem.Click
        检查更新.ShowDialog()
    End Sub

    ''' <summary>
    ''' Written by the worker thread in DoWork and read on the UI thread in RunWorkerCompleted,
    ''' which only runs after DoWork has finished.
    ''' </summary>
    Private dataconnect As Boolean
    Private package As Boolean
    ''' <summary>
    ''' Created together with the form and used only by Timer2 for the upgrade check.
    ''' </summary>
    Private creatingData As New CreatingData_kdczy.CreatingData_kdczy

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick




        ' Disabled before anything else so the tick happens once. ShowDialog below pumps messages,
        ' and a timer left enabled would tick again and re-enter this handler.
        Timer2.Enabled = False

        ' A missing or empty DB key falls back to the default database path. That path starts with
        ' a backslash and is passed to ISUPDATA unchanged.
        Dim str As String = Ini.GetINI("\更新数据库操作记录.ini", "DB", "")

        If str = "" Then
            str = "\data\快递出账易数据库.mdb"
        End If

        ' The upgrade dialog opens only when ISUPDATA returns True.
        If creatingData.ISUPDATA(str) Then

            更新数据库.ShowDialog()


        End If


    End Sub

    Private Sub 省份地区对应表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 省份地区对应表ToolStripMenuItem.Click

        ' Single-tab rule: the first click creates the page and stores it, and later clicks only
        ' bring the stored page to the front. While the flag is True, the stored page must still
        ' belong to TabControl1, since nothing here recreates it.
        If shengfendiqu_mdi = False Then
            Dim show As New 省份地区对应表
            Me.shengfendiqu_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.shengfendiqu_mdi = True
        Else
            ' The stored Object is converted to TabPage at run time. Anything other than a TabPage
            ' in that field throws InvalidCastException.
            Dim tabpakage As MdiTabControl.TabPage = shengfendiqu_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If

    End Sub

    Private Sub 客户信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客户信息ToolStripMenuItem.Click
        客户信息.ShowDialog()
    End Sub

    Private Sub 首重续重计价表按续重ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 首重续重计价表按续重ToolStripMenuItem.Click
        If shouzhongxuzhongjijiabiao_mdi = False Then
            Dim show As New 首重续重计价表
            Me.shouzhongxuzhongjijiabiao_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.shouzhongxuzhongjijiabiao_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = shouzhongxuzhongjijiabiao_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If

    End Sub

    Private Sub 自定义计价表按重量范围ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自定义计价表按重量范围ToolStripMenuItem.Click

        If zidingyijijiabiao_mdi = False Then
            Dim show As New 自定义计价表
            Me.zidingyijijiabiao_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.zidingyijijiabiao_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = zidingyijijiabiao_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If

    End Sub

    Private Sub 通票计价表按票数ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通票计价表按票数ToolStripMenuItem.Click
        If tongpiaojijiabiao_mdi = False Then
            Dim show As New 通票计价表
            Me.tongpiaojijiabiao_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.tongpiaojijiabiao_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = tongpiaojijiabiao_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If

    End Sub

    Private Sub 按实重计价表按重量ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 按实重计价表按重量ToolStripMenuItem.Click

        If shizhongjijiabiao_mdi = False Then
            Dim show As New 实重计价表
            Me.shizhongjijiabiao_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.shizhongjijiabiao_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = shizhongjijiabiao_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If


    End Sub

    Private Sub 面单领用ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 面单领用ToolStripMenuItem.Click
        Call miandanlingyong()
    End Sub

    ''' <summary>
    ''' Public, so other forms can open or focus this tab. The menu handler calls it, so both paths
    ''' share the same single-tab check.
    ''' </summary>
    Public Sub miandanlingyong()
        If miandanlingyong_mdi = False Then
            Dim show As New 面单领用
            Me.miandanlingyong_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.miandanlingyong_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = miandanlingyong_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 面单已使用明细ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 面单已使用明细ToolStripMenuItem.Click
        If miandanyishiyong_mdi = False Then
            Dim show As New 面单已使用明细
            Me.miandanyishiyong_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.miandanyishiyong_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = miandanyishiyong_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If


    End Sub

    Private Sub 面单未使用明细ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 面单未使用明细ToolStripMenuItem.Click
        If miandanweishiyong_mdi = False Then
            Dim show As New 面单未使用明细
            Me.miandanweishiyong_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.miandanweishiyong_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = miandanweishiyong_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If


    End Sub

    Private Sub 收件记录导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收件记录导入ToolStripMenuItem.Click
        Call shoujianjiludaoru()
    End Sub

    Public Sub shoujianjiludaoru()
        If shoujianjiludaoru_mdi = False Then
            Dim show As New 收件记录导入
            Me.shoujianjiludaoru_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.shoujianjiludaoru_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = shoujianjiludaoru_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 收件记录录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 收件记录录入ToolStripMenuItem.Click
        Call shoujianjiluluru()
    End Sub

    Public Sub shoujianjiluluru()
        If shoujianjiluluru_mdi = False Then
            Dim show As New 收件记录录入
            Me.shoujianjiluluru_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.shoujianjiluluru_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = shoujianjiluluru_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 运费计算ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 运费计算ToolStripMenuItem.Click
        Call yunfeijisuan()
    End Sub

    Public Sub yunfeijisuan()
        If yunfeijisuan_mdi = False Then
            Dim show As New 运费计算
            Me.yunfeijisuan_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.yunfeijisuan_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = yunfeijisuan_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 账单生成ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 账单生成ToolStripMenuItem.Click
        Call zhangdanshengcheng()
    End Sub

    Public Sub zhangdanshengcheng()
        If zhangdanshengcheng_mdi = False Then
            Dim show As New 账单生成
            Me.zhangdanshengcheng_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.zhangdanshengcheng_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = zhangdanshengcheng_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 账单核对ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 账单核对ToolStripMenuItem.Click
        Call zhangdanhedui()
    End Sub

    Public Sub zhangdanhedui()
        If zhangdanhedui_mdi = False Then
            Dim show As New 账单核对
            Me.zhangdanhedui_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.zhangdanhedui_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = zhangdanhedui_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 账单导出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 账单导出ToolStripMenuItem.Click
        Call zhangdandaochu()
    End Sub

    Public Sub zhangdandaochu()
        If zhangdandaochu_mdi = False Then
            Dim show As New 账单导出
            Me.zhangdandaochu_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.zhangdandaochu_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = zhangdandaochu_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 月结款生成ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 月结款生成ToolStripMenuItem.Click
        Call yuejiekuanshengcheng()
    End Sub

    Public Sub yuejiekuanshengcheng()
        If yuejiekuanshengcheng_mdi = False Then
            Dim show As New 月结款生成
            Me.yuejiekuanshengcheng_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.yuejiekuanshengcheng_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = yuejiekuanshengcheng_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 月结款核对ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 月结款核对ToolStripMenuItem.Click
        Call yuejiekuanhedui()
    End Sub

    Public Sub yuejiekuanhedui()
        If yuejiekuanhedui_mdi = False Then
            Dim show As New 月结款核对
            Me.yuejiekuanhedui_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.yuejiekuanhedui_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = yuejiekuanhedui_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 月结款查询ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 月结款查询ToolStripMenuItem.Click
        Call yuejiekuanchaxun()
    End Sub

    Public Sub yuejiekuanchaxun()
        If yuejiekuanchaxun_mdi = False Then
            Dim show As New 月结款查询
            Me.yuejiekuanchaxun_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.yuejiekuanchaxun_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = yuejiekuanchaxun_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub





    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Disabled first so the tick runs once and cannot re-enter while the modal prompt is open.
        Timer3.Enabled = False
        Dim form As New 提示("欢迎使用快递出账易", "提示")
        form.ShowDialog()
    End Sub

    Private Sub 打开首重续重计价表模板ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开首重续重计价表模板ToolStripMenuItem1.Click

        On Error Resume Next

        ' Reset so the test below sees only an error raised by Process.Start.
        Err.Number = 0
        ' Process.Start on an .xlsx opens it with the program the shell associates with that
        ' extension. A missing file or a missing association raises an error, which On Error
        ' Resume Next catches and the check below reports.
        Dim str As String = Application.StartupPath & "\首重续重计价表系统模板.xlsx"
        Process.Start(str)
        If Err.Number <> 0 Then
            Dim form As New 提示("请手动打开系统根目录下的首重续重计价表模板", "错误")
            form.ShowDialog()

            Exit Sub
        End If

    End Sub

    Private Sub 打开自定义计价表模板ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开自定义计价表模板ToolStripMenuItem.Click

        On Error Resume Next

        Err.Number = 0

        Dim str As String = Application.StartupPath & "\自定义计价表系统模板.xlsx"
        Process.Start(str)
        If Err.Number <> 0 Then

            Dim form As New 提示("请手动打开系统根目录下的自定义计价表模板", "错误")
            form.ShowDialog()

            Exit Sub
        End If


    End Sub

    Private Sub 打开通票计价表模板ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开通票计价表模板ToolStripMenuItem1.Click

        On Error Resume Next

        Err.Number = 0

        Dim str As String = Application.StartupPath & "\通票计价表系统模板.xlsx"
        Process.Start(str)
        If Err.Number <> 0 Then

            Dim form As New 提示("请手动打开系统根目录下的通票计价表模板", "错误")
            form.ShowDialog()

            Exit Sub
        End If


    End Sub

    Private Sub 打开实重计价表模板ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开实重计价表模板ToolStripMenuItem1.Click
        On Error Resume Next

        Err.Number = 0

        Dim str As String = Application.StartupPath & "\实重计价表系统模板.xlsx"
        Process.Start(str)
        If Err.Number <> 0 Then

            Dim form As New 提示("请手动打开系统根目录下的实重计价表模板", "错误")
            form.ShowDialog()

            Exit Sub
        End If
    End Sub

    Private Sub 首重续重计价表模板ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 首重续重计价表模板ToolStripMenuItem1.Click
        If shouzhongxuzhongmoban_mdi = False Then
            Dim show As New 首重续重计价模板
            Me.shouzhongxuzhongmoban_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.shouzhongxuzhongmoban_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = shouzhongxuzhongmoban_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 自定义计价表模板ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自定义计价表模板ToolStripMenuItem1.Click
        If zidingyijijiabiaomoban_mdi = False Then
            Dim show As New 自定义计价表模板
            Me.zidingyijijiabiaomoban_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.zidingyijijiabiaomoban_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = zidingyijijiabiaomoban_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If

    End Sub

    Private Sub 通票计价表模板ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通票计价表模板ToolStripMenuItem1.Click
        If tongpiaojijiabiaomoban_mdi = False Then
            Dim show As New 通票计价表模板
            Me.tongpiaojijiabiaomoban_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.tongpiaojijiabiaomoban_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = tongpiaojijiabiaomoban_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If


    End Sub

    Private Sub 实重计价表模板ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 实重计价表模板ToolStripMenuItem1.Click
        If shizhongjijiabiaomoban_mdi = False Then
            Dim show As New 实重计价表模板
            Me.shizhongjijiabiaomoban_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.shizhongjijiabiaomoban_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = shizhongjijiabiaomoban_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If

    End Sub

    Private Sub 优惠计价表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 优惠计价表ToolStripMenuItem.Click
        If youhuijijiabiao_mdi = False Then
            Dim show As New 优惠计价表
            Me.youhuijijiabiao_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.youhuijijiabiao_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = youhuijijiabiao_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 客户月结款统计ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 客户月结款统计ToolStripMenuItem.Click
        Call kehuyuejiekuantongji()
    End Sub

    Public Sub kehuyuejiekuantongji()
        If yuejiekuantongji_mdi = False Then
            Dim show As New 客户月结款统计
            Me.yuejiekuantongji_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.yuejiekuantongji_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = yuejiekuantongji_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub


    Private Sub 优惠计价表模板ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 优惠计价表模板ToolStripMenuItem.Click
        If youhuijijiabiaomoban_mdi = False Then
            Dim show As New 优惠计价表模板
            Me.youhuijijiabiaomoban_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.youhuijijiabiaomoban_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = youhuijijiabiaomoban_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub 领用记录导入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 领用记录导入ToolStripMenuItem.Click
        Call lingyongjiludaoru()
    End Sub

    Public Sub lingyongjiludaoru()
        If lingyongjiludaoru_mdi = False Then
            Dim show As New 领用记录导入
            Me.lingyongjiludaoru_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.lingyongjiludaoru_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = lingyongjiludaoru_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub


    Private Sub 数据备份ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 数据备份ToolStripMenuItem.Click
        数据备份.ShowDialog()
    End Sub

    Private Sub 按重量区间计价方式ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 按重量区间计价方式ToolStripMenuItem.Click
        If anzhongliangduan_mdi = False Then
            Dim show As New 按重量区间计价方式
            Me.anzhongliangduan_mdi_tabpack = Me.TabControl1.TabPages.Add(show)

            Me.anzhongliangduan_mdi = True
        Else
            Dim tabpakage As MdiTabControl.TabPage = anzhongliangduan_mdi_tabpack

            Me.TabControl1.TabPages.SetToTabPackShow(tabpakage)

        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        ' Same one-shot pattern as Timer2: the timer is disabled before the modal dialog so the
        ' tick cannot re-enter.
        Timer4.Enabled = False
        Dim str As String = Ini.GetINI("\使用协议.ini", "SYXY", "")

        ' 使用协议 writes SYXY=1 once accepted; until then it is shown at start.
        If str <> "1" Then

            使用协议.ShowDialog()
        End If

    End Sub

    Private Sub 免责声明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 免责声明ToolStripMenuItem.Click
        使用协议.ShowDialog()
    End Sub

End Class

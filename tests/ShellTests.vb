<Collection("db")>
Public Class ShellTests

    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub DatabaseSettingIsWrittenOnlyOnSaveAndItsTestKeepsTheConnection()
        Dim path As String = TestDb.NewDatabase()
        Dim conn As Object = Db.sqlConnection
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 数据库设置
                    f.Show()
                    Assert.True(f.CheckBox1.Checked)
                    f.CheckBox1.Checked = False
                    Assert.Equal("Disable", Ini.GetINI("Database", "MdbEn", ""))
                    f.CheckBox1.Checked = True
                    f.TextBox1.Text = path
                    f.Button2.PerformClick()
                End Using
            End Sub)
        Assert.Contains("已成功连接本地数据库", TestDb.Answered)
        Assert.Same(conn, Db.sqlConnection)
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDatabaseToTheDatedPathItShows()
        TestDb.NewDatabase()
        Dim target As String = Nothing
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 数据备份
                    f.Show()
                    target = f.TextBox1.Text
                    f.Button1.PerformClick()
                End Using
            End Sub)
        Assert.EndsWith("备份数据" & Now.ToString("yyyyMMdd") & ".mdb", target)
        Assert.True(IO.File.Exists(target))
        IO.File.Delete(target)
        Assert.Contains("备份成功！", TestDb.Answered)
        Assert.Equal(ConnectionState.Open, Db.sqlConnection.State)
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowLeavesADatedCopyInData()
        TestDb.NewDatabase()
        Dim copy As String = IO.Path.Combine(Application.StartupPath, "data", "快递出账易数据库.mdb" & Now.ToString("yyyyMMdd") & ".mdb")
        TestDb.OnUi(
            Sub()
                Dim f As New Form1
                f.Show()
                f.Timer2.Enabled = False
                f.Timer4.Enabled = False
                TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy)
                f.Close()
            End Sub)
        Assert.True(IO.File.Exists(copy))
        IO.File.Delete(copy)
        Db.Openjhdb()
    End Sub

    <Fact>
    Public Sub UpdateDownloadsTheNewerFileAndGoesOnToTheUpgrader()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "kdczy-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "1.0"))
        IO.File.WriteAllText(IO.Path.Combine(dir, "1.0", "ServerUpdateInfo.xml"), "<UpdateInfo><NewVersion>1.1</NewVersion><File Path=""tool.exe"" /></UpdateInfo>")
        IO.File.WriteAllText(IO.Path.Combine(dir, "1.0", "TOOL.UPX"), "new")
        Dim free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        free.Start()
        Dim url As String = "http://127.0.0.1:" & CType(free.LocalEndpoint, Net.IPEndPoint).Port & "/"
        free.Stop()
        Dim local As String = IO.Path.Combine(Application.StartupPath, "ServerUpdateInfo.xml")
        Dim tool As String = IO.Path.Combine(Application.StartupPath, "tool.exe")
        ' Without the upgrader beside the tests, the last step fails instead of ending the test run.
        Assert.False(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "快递王升级器.exe")))
        IO.File.WriteAllText(local, "<UpdateInfo><ServersUrl>" & url & "</ServersUrl></UpdateInfo>")
        Dim server As Net.HttpListener = UpdateServer.Start(dir, url)
        Try
            TestDb.OnUi(
                Sub()
                    Using f As New 检查更新
                        f.Show()
                        Assert.Equal("当前版本：1.0", f.Label2.Text)
                        f.Button2.PerformClick()
                        TestDb.WaitFor(Function() f.Label3.Text = "最新版本：1.1")
                        If f.Button1.Enabled Then f.Button1.PerformClick()
                        TestDb.WaitFor(Function() f.Label1.Text = "启动程序失败！")
                    End Using
                End Sub)
            Assert.Equal("new", IO.File.ReadAllText(tool))
            Assert.Contains("<NewVersion>1.1</NewVersion>", IO.File.ReadAllText(local))
        Finally
            server.Stop()
            IO.File.Delete(tool)
            IO.File.Delete(local)
        End Try
    End Sub

    <Fact>
    Public Sub UpdateStopsWhenAFileArrivesCutShort()
        TestDb.NewDatabase()
        ' The server announces ten bytes of tool.exe and sends three, then closes.
        Dim server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        server.Start()
        Dim url As String = "http://127.0.0.1:" & CType(server.LocalEndpoint, Net.IPEndPoint).Port & "/"
        Dim serve As New Threading.Thread(
            Sub()
                Try
                    While True
                        Using c As Net.Sockets.TcpClient = server.AcceptTcpClient(), s As IO.Stream = c.GetStream()
                            Dim r As New IO.StreamReader(s)
                            Dim xml As Boolean = r.ReadLine().Contains("ServerUpdateInfo.xml")
                            While r.ReadLine() <> ""
                            End While
                            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(If(xml, "<UpdateInfo><NewVersion>1.1</NewVersion><File Path=""tool.exe"" /></UpdateInfo>", "new"))
                            Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: " & If(xml, body.Length, 10) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                            s.Write(head, 0, head.Length)
                            s.Write(body, 0, body.Length)
                        End Using
                    End While
                Catch ex As Exception
                End Try
            End Sub) With {.IsBackground = True}
        serve.Start()
        Dim local As String = IO.Path.Combine(Application.StartupPath, "ServerUpdateInfo.xml")
        Dim tool As String = IO.Path.Combine(Application.StartupPath, "tool.exe")
        IO.File.WriteAllText(local, "<UpdateInfo><ServersUrl>" & url & "</ServersUrl></UpdateInfo>")
        Try
            TestDb.OnUi(
                Sub()
                    Using f As New 检查更新
                        f.Show()
                        f.Button2.PerformClick()
                        TestDb.WaitFor(Function() f.Label3.Text = "最新版本：1.1")
                        If f.Button1.Enabled Then f.Button1.PerformClick()
                        TestDb.WaitFor(Function() f.ListView1.Items(0).SubItems(2).Text = "下载失败！")
                        Assert.NotEqual("启动程序失败！", f.Label1.Text)
                    End Using
                End Sub)
            Assert.False(IO.File.Exists(tool))
            Assert.DoesNotContain("1.1", IO.File.ReadAllText(local))
        Finally
            server.Stop()
            IO.File.Delete(tool)
            IO.File.Delete(local)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndAcceptingTheAgreementIsRecordedWhereTimer4Reads()
        Ini.WriteINI("\使用协议.ini", "SYXY", "")
        TestDb.OnUi(
            Sub()
                Using f As New 关于出账易
                    f.Show()
                    Assert.Equal("当前版本：1.0", f.Label2.Text)
                End Using
                Using f As New 使用协议
                    f.Show()
                    f.Button1.PerformClick()
                End Using
            End Sub)
        Assert.Equal("1", Ini.GetINI("\使用协议.ini", "SYXY", ""))
    End Sub

    <Fact>
    Public Sub HelpLinkHandsTheWholeAddressToTheDesktopsXdgOpen()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "kdczy-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim got As String = IO.Path.Combine(dir, "address")
        IO.File.WriteAllText(IO.Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & got & "'" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(dir, "xdg-open")).WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Try
            TestDb.OnUi(
                Sub()
                    Using f As New Form1
                        f.在线帮助LToolStripMenuItem.PerformClick()
                        TestDb.WaitFor(Function() IO.File.Exists(got) AndAlso IO.File.ReadAllText(got) <> "")
                    End Using
                End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Assert.Equal("http://www.vendor.example/help/cloudhelp.php?op=help,quickguide&document_num=product", IO.File.ReadAllText(got))
    End Sub

    <Fact>
    Public Sub GridExportReportsFailureWhereExcelCannotStart()
        TestDb.OnUi(
            Sub()
                Dim t As New DataTable
                t.Columns.Add("客户")
                t.Rows.Add("张三")
                Using f As New Form, g As New DataGridView
                    f.Controls.Add(g)
                    f.Show()
                    g.DataSource = t
                    Assert.False(CommonTools.ExportToExcel(g))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub HomePageStopsItsProgressWithoutABrowserEngine()
        TestDb.OnUi(
            Sub()
                Using f As New 首页
                    f.Show()
                    TestDb.WaitFor(Function() f.WebBrowser1.Visible AndAlso Not f.MyProgress1.Visible)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub HomeAndNavigationTabsRefuseTheUsersCloseButNotApplicationExit()
        Dim closing As Reflection.MethodInfo = GetType(Form).GetMethod("OnFormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        TestDb.OnUi(
            Sub()
                For Each f As Form In {New 首页, New 功能导航}
                    Dim user As New FormClosingEventArgs(CloseReason.UserClosing, False)
                    Dim appExit As New FormClosingEventArgs(CloseReason.ApplicationExitCall, False)
                    closing.Invoke(f, {user})
                    closing.Invoke(f, {appExit})
                    Assert.True(user.Cancel)
                    Assert.False(appExit.Cancel)
                    f.Dispose()
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub NavigationPanelsOpenTheTabsTheirCaptionsName()
        TestDb.NewDatabase()
        TestDb.OnUi(
            Sub()
                Dim main As Form1 = 快递出账易.My.MyProject.Forms.Form1
                Using nav As New 功能导航
                    Click(nav.Panel1)
                    Assert.True(main.shoujianjiluluru_mdi And Not main.shoujianjiludaoru_mdi)
                    Click(nav.Panel2)
                    Assert.True(main.shoujianjiludaoru_mdi)
                    Click(nav.Panel7)
                    Assert.True(main.yuejiekuanshengcheng_mdi And Not main.yuejiekuanchaxun_mdi)
                    Click(nav.Panel9)
                    Assert.True(main.yuejiekuanchaxun_mdi)
                End Using
                快递出账易.My.MyProject.Forms.Form1 = Nothing
            End Sub)
    End Sub
End Class

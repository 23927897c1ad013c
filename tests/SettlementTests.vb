''' <summary>月结款: 生成 from receipts, 核对 and its edit dialog, 查询, 客户月结款统计, and the month keys.</summary>
<Collection("db")>
Public Class SettlementTests
    Private ReadOnly m1 As New Date(Now.Year, Now.Month, 1)
    Private ReadOnly yf As String = Format(Now, "yyyy-MM")

    Private Sub ShouJian(ByVal danhao As String, ByVal kehu As String, ByVal riqi As Date, ByVal jine As String)
        Dim s As New ShouJianJiLu With {.danhao = danhao, .kehumingcheng = kehu, .shoujianriqi = riqi, .jine = jine}
        Assert.True(ShouJianJiLuDBO.Addonedata(s))
    End Sub

    Private Function Cha(ByVal sql As String) As DataTable
        Return KeHuYueJieKuanDBO.GetDataTable(sql, "t", Db.sqlConnection)
    End Function

    ''' <summary>Runs action on the first visible T once it opens (a modal dialog the test cannot reach otherwise).</summary>
    Private Sub OnDialog(Of T As Form)(ByVal action As Action(Of T))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f IsNot Nothing Then
                                    tm.Stop()
                                    action(f)
                                End If
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Two customers' receipts of this month: 月结款生成 lists them, generates two rows and stamps the receipts.</summary>
    Private Sub Generate()
        TestDb.NewDatabase()
        Assert.True(KeHuXinXiDBO.Addonedata(New KeHuXinXi With {.kehumingcheng = "甲", .kehubianma = "K1", .yewuyuan = "张三"}))
        ShouJian("A1", "甲", m1.AddHours(9), "12.5")
        ShouJian("A2", "甲", m1.AddMonths(1).AddMinutes(-1), "7.5")
        ShouJian("B1", "乙", m1.AddDays(3), "30")
        ShouJian("C1", "乙", m1.AddDays(-1), "99")
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                TestDb.Answered.Clear()
                Dim f As New 月结款生成
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 2)
                Assert.Equal(3, CType(f.DataGridView1.DataSource, DataTable).Rows.Count)
                Assert.Equal({"乙 1", "甲 2"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray())
                f.Button2.PerformClick()
                TestDb.WaitFor(Function() TestDb.Answered.Count > 0 AndAlso f.ListView1.Items.Count = 0)
                Assert.Contains("生成2个客户", TestDb.Answered(0))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub GenerationMakesOneRowPerCustomerWithSumsAndStampsReceipts()
        Generate()
        Dim t As DataTable = Cha("select * from ZhangDanYueJieKuan")
        Assert.Equal({"乙30", "甲20"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("客户名称") & r("账面金额")).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray())
        Dim r0 As DataRow = t.Select("客户名称='甲'")(0)
        Assert.Equal(yf, r0("账目月份"))
        Assert.Equal(Format(Now, "yyyyMM"), r0("月份标识"))
        Assert.Equal("张三", r0("负责业务员"))
        Assert.Equal(m1, r0("起始日期"))
        Assert.Equal(m1.AddMonths(1).AddDays(-1), r0("结束日期"))
        Dim s As DataTable = Cha("select danhao, shifoushengchengyjk, yjkzhangdanhaoma from ShouJianJilu order by danhao")
        Assert.Equal({"A1是" & r0("月结款账单号码"), "A2是" & r0("月结款账单号码"), "B1是" & t.Select("客户名称='乙'")(0)("月结款账单号码"), "C1否"},
                     s.Rows.Cast(Of DataRow).Select(Function(r) r(0) & r(1) & r(2)).ToArray())
        Assert.NotEqual("", r0("月结款账单号码"))
    End Sub

    <Fact>
    Public Sub AMonthAlreadyGeneratedForACustomerIsNotGeneratedTwice()
        Generate()
        ShouJian("A3", "甲", m1.AddDays(5), "100")
        TestDb.OnUi(
            Sub()
                TestDb.Answered.Clear()
                Dim f As New 月结款生成
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 1)
                f.ListView1.Items(0).Selected = True
                f.Button3.PerformClick()
                TestDb.WaitFor(Function() TestDb.Answered.Count > 0)
                Assert.Contains("生成0个客户，1个客户该月已生成", TestDb.Answered(0))
                f.Close()
            End Sub)
        Assert.Equal(20.0, CDbl(Cha("select 账面金额 from ZhangDanYueJieKuan where 客户名称='甲'").Rows(0)(0)))
        Assert.Equal(2, Cha("select * from ZhangDanYueJieKuan").Rows.Count)
    End Sub

    <Fact>
    Public Sub CheckShowsTheMonthAndItsEditKeepsSalesmanAndBillNumber()
        Generate()
        Dim haoma As String = Cha("select 月结款账单号码 from ZhangDanYueJieKuan where 客户名称='甲'").Rows(0)(0)
        TestDb.OnUi(
            Sub()
                Dim f As New 月结款核对
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso f.DataGridView1.RowCount >= 2)
                Dim jia As ListViewItem = f.ListView1.FindItemWithText("甲")
                jia.Selected = True
                f.GetType().GetMethod("ListView1_MouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.ListView1, Nothing})
                TestDb.WaitFor(Function() CType(f.DataGridView1.DataSource, DataTable).Rows.Count = 1 AndAlso Not f.BackgroundWorker2.IsBusy)
                Dim title As String = ""
                OnDialog(Of 客户月结款修改)(
                    Sub(d)
                        title = d.Text
                        d.TextBox8.Text = "18"
                        d.TextBox15.Text = "是"
                        d.Button1.PerformClick()
                        d.Close()
                    End Sub)
                f.修改ToolStripMenuItem.PerformClick()
                Assert.Equal("修改", title)
                Assert.Equal(18.0, CDbl(f.DataGridView1.Rows(0).Cells(7).Value))
                f.Close()
            End Sub)
        Assert.Contains("更改成功", TestDb.Answered)
        Dim r As DataRow = Cha("select * from ZhangDanYueJieKuan where 客户名称='甲'").Rows(0)
        Assert.Equal({"18", "是", "张三", haoma}, {CStr(r("核对金额")), r("是否完结"), r("负责业务员"), r("月结款账单号码")})
    End Sub

    <Fact>
    Public Sub QueryListsAMonthRangeFilteredBy是否完结()
        Generate()
        Dim y As New KeHuYueJieKuan With {.zhangmuyuefen = Format(m1.AddMonths(-1), "yyyy-MM"), .kuhumingcheng = "丙", .shifouwanjie = "是"}
        Assert.True(KeHuYueJieKuanDBO.Addonedata(y))
        TestDb.OnUi(
            Sub()
                Dim f As New 月结款查询
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 2)
                f.DateTimePicker1.Value = m1.AddMonths(-1)
                f.Button1.PerformClick()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 3)
                f.ComboBox1.Text = "是"
                f.Button1.PerformClick()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 1)
                Assert.Equal("丙", f.ListView1.Items(0).Text)
                Assert.Equal("丙", CType(f.DataGridView1.DataSource, DataTable).Rows(0)("客户名称"))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub StatisticsTotalsEachCustomerOverTheMonthRange()
        Generate()
        Dim y As New KeHuYueJieKuan With {.zhangmuyuefen = Format(m1.AddMonths(-1), "yyyy-MM"), .kuhumingcheng = "甲",
                                          .zhangmianjine = "100", .heduijinge = "90", .kehuzhifujine = "60"}
        Assert.True(KeHuYueJieKuanDBO.Addonedata(y))
        Assert.True(KeHuYueJieKuanDBO.Addonedata(New KeHuYueJieKuan With {.zhangmuyuefen = Format(m1.AddMonths(-2), "yyyy-MM"), .kuhumingcheng = "甲", .zhangmianjine = "1000"}))
        TestDb.OnUi(
            Sub()
                Dim f As New 客户月结款统计
                f.DateTimePicker1.Value = m1.AddMonths(-1)
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 2)
                Dim t As DataTable = f.DataGridView1.DataSource
                Assert.Equal({"乙 30 0 0 30", "甲 120 90 60 60"}, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray())
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub AnAmountEditOfABilledReceiptMovesItsSettlement()
        Generate()
        Dim haoma As String = Cha("select 月结款账单号码 from ZhangDanYueJieKuan where 客户名称='甲'").Rows(0)(0)
        Dim s As New ShouJianJiLu With {.xuhao = Cha("select xuhao from ShouJianJilu where danhao='A1'").Rows(0)(0), .danhao = "A1", .kehumingcheng = "甲", .jine = "12.5", .yjkzhangdanhaoma = haoma}
        TestDb.OnUi(
            Sub()
                Dim hd As New 账单核对
                hd.DataGridView1.ColumnCount = 23
                hd.DataGridView1.Rows.Add()
                Dim d As New 账单单号编辑(s, hd, 0)
                d.Show()
                d.TextBox7.Text = "17.5"
                d.Button1.PerformClick()
                d.Close()
                hd.Dispose()
            End Sub)
        Assert.Contains("修改账单信息成功！", TestDb.Answered)
        Dim r As DataRow = Cha("select 账面金额, 客户支付金额 from ZhangDanYueJieKuan where 客户名称='甲'").Rows(0)
        Assert.Equal({25.0, 0.0}, {CDbl(r(0)), CDbl(r(1))})
        Assert.Equal(17.5, CDbl(Cha("select jine from ShouJianJilu where danhao='A1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub MonthKeysAreYearAndTwoDigitMonth()
        Assert.Equal("202403", KeHuYueJieKuanDBO.getshijian("2024-03"))
        Assert.Equal("202403", KeHuYueJieKuanChaXunDBO.getshijian("2024-03"))
        Assert.Equal("202411", KeHuYueJieKuanTongJiDBO.getshijian("2024-11"))
        TestDb.NewDatabase()
        TestDb.OnUi(
            Sub()
                Dim f As New 月结款核对
                f.Show()
                Assert.Equal(Format(Now, "yyyyMM"), f.ComboBox1.Text & f.ComboBox2.Text)
                TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy)
                f.Close()
            End Sub)
    End Sub
End Class

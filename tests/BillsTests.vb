<Collection("db")>
Public Class BillsTests

    Private Shared Sub AddReceipts(ByVal kehu As String, ParamArray danhao() As String)
        For Each d As String In danhao
            Assert.True(ShouJianJiLuDBO.Addonedata(New ShouJianJiLu With {.danhao = d, .kehumingcheng = kehu, .jine = "8"}))
        Next
    End Sub

    Private Shared Function Row(ByVal danhao As String) As DataRow
        Dim t As DataTable = ZhangDanShengChengDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today))
        Return t.Select("danhao='" & danhao & "'")(0)
    End Function

    <Fact>
    Public Sub 账单生成StampsEveryListedCustomerAndListsThemAs已生成()
        TestDb.NewDatabase()
        AddReceipts("甲", "A1", "A2")
        AddReceipts("乙", "B1")
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Dim f As New 账单生成
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso Not f.BackgroundWorker1.IsBusy)
                Assert.Equal("2", f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "甲").SubItems(1).Text)
                TestDb.Answered.Clear()
                f.Button1.PerformClick()
                TestDb.WaitFor(Function() TestDb.Answered.Any(Function(a) a.StartsWith("账单生成完成")))
                f.Button2.PerformClick()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso Not f.BackgroundWorker3.IsBusy)
                f.Button4.PerformClick()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 0 AndAlso Not f.BackgroundWorker4.IsBusy)
                f.Dispose()
            End Sub)
        For Each d In {"A1", "A2", "B1"}
            Assert.Equal("是", Row(d)("shifoushengchengzd"))
            Assert.Equal(Today, Row(d)("shengchengzdriqi"))
        Next
        Assert.Equal(Row("A1")("zhangdanhaoma"), Row("A2")("zhangdanhaoma"))
        Assert.NotEqual(Row("A1")("zhangdanhaoma"), Row("B1")("zhangdanhaoma"))
    End Sub

    <Fact>
    Public Sub BillStampingSkipsBilledReceiptsAndCountsFollowTheStatus()
        TestDb.NewDatabase()
        AddReceipts("甲", "A1", "A2")
        Dim p As DateTimePicker = TestDb.Picker(Today)
        Assert.False(ZhangDanShengChengDBO.Isnothing("A1"))
        Assert.True(ZhangDanShengChengDBO.Editonedata_ShengChengZD("A1", Now, "Z1"))
        Assert.True(ZhangDanShengChengDBO.Isnothing("A1"))
        Assert.Equal(2L, ZhangDanShengChengDBO.GetKeHuPiaoShu("甲", p, p))
        Assert.Equal(1L, ZhangDanShengChengDBO.GetKeHuPiaoShu_zdysc("甲", p, p))
        Assert.Equal(1L, ZhangDanShengChengDBO.GetKeHuPiaoShu_zdwsc("甲", p, p))
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Dim f As New 账单生成
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 1 AndAlso Not f.BackgroundWorker1.IsBusy)
                f.ListView1.Items(0).Selected = True
                f.GetType().GetMethod("ListView1_MouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.ListView1, Nothing})
                TestDb.WaitFor(Function() Not f.BackgroundWorker2.IsBusy)
                f.CheckBox2.Checked = True
                f.DateTimePicker1.Value = #1/5/2026#
                TestDb.Answered.Clear()
                f.Button6.PerformClick()
                TestDb.WaitFor(Function() TestDb.Answered.Count > 0)
                f.Dispose()
            End Sub)
        Assert.Equal("Z1", Row("A1")("zhangdanhaoma"))
        Assert.Equal(#1/5/2026#, Row("A2")("shengchengzdriqi"))
        Assert.Equal("是", Row("A2")("shifoushengchengzd"))
    End Sub

    <Fact>
    Public Sub 账单核对单号查询KeepsRowsAndDeleteRemovesOne()
        TestDb.NewDatabase()
        AddReceipts("甲", "A1", "A2")
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Dim f As New 账单核对
                f.Show()
                TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy)
                f.DataGridView1.DataSource = ZhangDanShengChengDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today))
                f.TextBox1.Text = "A1"
                f.Button1.PerformClick()
                TestDb.WaitFor(Function() Not f.BackgroundWorker4.IsBusy)
                f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(2)
                f.删除ToolStripMenuItem.PerformClick()
                f.Dispose()
            End Sub)
        Assert.Contains("删除成功！", TestDb.Answered)
        Assert.Equal(1, ZhangDanShengChengDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today)).Rows.Count)
    End Sub

    <Fact>
    Public Sub 账单核对DeleteAllCountsFailedRowsAndDropsTheDeletedOnes()
        TestDb.NewDatabase()
        AddReceipts("甲", "A1", "A2")
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Dim f As New 账单核对
                f.Show()
                TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy)
                f.DataGridView1.DataSource = ZhangDanShengChengDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today))
                ' A1 was deleted elsewhere after the grid was filled.
                Assert.True(ShouJianJiLuDBO.DeleteOneDanHao("A1"))
                TestDb.Answered.Clear()
                f.Button2.PerformClick()
                Assert.Equal({"确定删除所有数据吗？", "删除失败1条！"}, TestDb.Answered.ToArray())
                Assert.Equal({"A1"}, f.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
                f.Dispose()
            End Sub)
        Assert.Equal(0, ZhangDanShengChengDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today)).Rows.Count)
    End Sub

    <Fact>
    Public Sub 账单单号编辑SavesTheRecordAndTheGridRow()
        TestDb.NewDatabase()
        AddReceipts("甲", "A1")
        Dim kehu As New KeHuXinXi With {.kehumingcheng = "乙", .kehubianma = "K2", .lianxidianhua = "139", .kehudizhi = "北街"}
        Assert.True(KeHuXinXiDBO.Addonedata(kehu))
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Dim hedui As New 账单核对
                hedui.Show()
                TestDb.WaitFor(Function() Not hedui.BackgroundWorker1.IsBusy)
                hedui.DataGridView1.DataSource = ZhangDanShengChengDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today))
                Dim r As DataRow = Row("A1")
                Dim rec As New ShouJianJiLu With {.xuhao = r("xuhao"), .shoujianriqi = r("shoujianriqi"), .danhao = "A1", .kehumingcheng = "甲", .jine = "8"}
                Dim f As New 账单单号编辑(rec, hedui, 0)
                f.Show()
                TestDb.WaitFor(Function() f.TextBox9.Items.Count = 1)
                f.TextBox9.Text = "乙"
                Assert.Equal("139", f.TextBox10.Text)
                f.TextBox7.Text = "12.5"
                TestDb.Answered.Clear()
                f.Button1.PerformClick()
                Assert.Equal({"修改账单信息成功！"}, TestDb.Answered.ToArray())
                Assert.Equal(12.5, CDbl(hedui.DataGridView1.Rows(0).Cells(6).Value))
                f.Dispose()
                hedui.Dispose()
            End Sub)
        Assert.Equal(12.5, CDbl(Row("A1")("jine")))
        Assert.Equal("乙", Row("A1")("kehumingcheng"))
        Assert.Equal("北街", Row("A1")("kehudizhi"))
    End Sub

    <Fact>
    Public Sub 账单导出WritesOneReadableFilePerCustomerInTheChosenFormat()
        TestDb.NewDatabase()
        AddReceipts("甲", "A1", "A2")
        AddReceipts("乙", "B1")
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "kdczy-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Dim f As New 账单导出
                f.Show()
                TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso Not f.BackgroundWorker1.IsBusy)
                Assert.Equal("共有数据：3", f.Label4.Text)
                f.PiLiangDaoChu(IO.Path.Combine(dir, "客户账单.xlsx"))
                f.PiLiangDaoChu(IO.Path.Combine(dir, "客户账单.xls"))
                f.Dispose()
            End Sub)
        For Each kz In {".xls", ".xlsx"}
            Dim ok As Boolean
            Dim t As DataTable = myExcel.GetTableFromExcel(IO.Path.Combine(dir, "甲" & kz), ok)
            Assert.True(ok)
            Assert.Equal({"A1", "A2"}, t.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("danhao"))).ToArray())
            Assert.Equal(1, myExcel.GetTableFromExcel(IO.Path.Combine(dir, "乙" & kz), ok).Rows.Count)
        Next
        Assert.Equal(CByte(AscW("P")), IO.File.ReadAllBytes(IO.Path.Combine(dir, "甲.xlsx"))(0))
        Assert.Equal(&HD0, CInt(IO.File.ReadAllBytes(IO.Path.Combine(dir, "甲.xls"))(0)))
    End Sub
End Class

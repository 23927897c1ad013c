<Collection("db")>
Public Class ReceiptsTests

    Private Shared Function JiLu(ByVal danhao As String, ByVal kehu As String, ByVal jine As String, ByVal leixing As String) As ShouJianJiLu
        Return New ShouJianJiLu With {.danhao = danhao, .kehumingcheng = kehu, .mudidi = "上海", .mudidishengfen = "华东", .zhongliang = "2", .jine = jine, .jineleixing = leixing}
    End Function

    ''' <summary>Runs a form's private event handler as the control would.</summary>
    Private Shared Sub Handler(ByVal form As Form, ByVal name As String, ByVal e As EventArgs)
        form.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {Nothing, e})
    End Sub

    Private Shared Function Row(ByVal danhao As String) As DataRow
        Return ShouJianJiLuDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today)).Select("danhao='" & danhao & "'").FirstOrDefault()
    End Function

    ''' <summary>甲 is priced by 实重 (template T1: 3 per kg to 华东); 乙 has no pricing type.</summary>
    Private Shared Sub Customers()
        Dim jia As New KeHuXinXi With {.kehumingcheng = "甲", .kehubianma = "K1"}
        jia.jijialeixing = jia.kehujijialeixingShiZhong
        jia.jijiamoban = "T1"
        Assert.True(KeHuXinXiDBO.Addonedata(jia))
        Assert.True(KeHuXinXiDBO.Addonedata(New KeHuXinXi With {.kehumingcheng = "乙", .kehubianma = "K2"}))
        Assert.True(ShiZhongDBO.Addonedata(New ShiZhong With {.kehuming = "T1", .mudidi = "华东", .jine = "3", .gudingjie = "0", .zuidingshoufei = "0"}))
    End Sub

    <Fact>
    Public Sub ImportAddsNewWaybillsAndUpdatesExistingOnlyAfterConfirm()
        TestDb.NewDatabase()
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("S3", "甲", "0", "未知")))
        Assert.True(MianDanLingYongDBO.Addonedata(New MianDanLingYong With {.danhao = "S1", .kehumingcheng = "丙"}))
        Dim dt As New DataTable
        For Each h In {"收件日期", "单号", "目的地", "目的地省份", "重量", "金额", "金额类型", "客户名称"}
            dt.Columns.Add(h)
        Next
        dt.Rows.Add(Format(Today, "yyyy-MM-dd 15:30"), "S1", "北京", "华北", "1.5", "", "", "")
        dt.Rows.Add(Format(Today, "yyyy-MM-dd"), "S2", "上海", "华东", "2", "8", "到付", "乙")
        dt.Rows.Add(Format(Today, "yyyy-MM-dd"), "S3", "上海", "华东", "7", "", "", "甲")
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xls")
        myExcel.DaoChuExcel_NPOI(dt, path)
        TestDb.OnUi(
            Sub()
                Using form As New 收件记录导入
                    form.Show()
                    TestDb.Answered.Clear()
                    TestDb.AnswerDialogs(DialogResult.No)
                    form.DaoRu(path)
                    Assert.Contains("导入数据信息完毕，新增2条，更新0条.", TestDb.Answered)
                    TestDb.AnswerDialogs(DialogResult.OK)
                    form.DaoRu(path)
                    Assert.Contains("导入数据信息完毕，新增0条，更新3条.", TestDb.Answered)
                    dt.Columns(1).ColumnName = "运单号"
                    myExcel.DaoChuExcel_NPOI(dt, path)
                    form.DaoRu(path)
                    Assert.Contains(TestDb.Answered, Function(t) t.StartsWith("请选择收件记录格式的报表"))
                    ' A note typed in the column after the last header cell.
                    Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook()
                    Dim sh As NPOI.SS.UserModel.ISheet = wb.CreateSheet("Sheet1")
                    Dim biaotou() As String = {"收件日期", "单号", "目的地", "目的地省份", "重量", "金额", "金额类型", "客户名称"}
                    Dim shuju() As String = {Format(Today, "yyyy-MM-dd"), "S4", "上海", "华东", "2", "8", "现付", "乙", "备忘"}
                    Dim toubu As NPOI.SS.UserModel.IRow = sh.CreateRow(0), hang As NPOI.SS.UserModel.IRow = sh.CreateRow(1)
                    For j As Integer = 0 To 8
                        If j < 8 Then toubu.CreateCell(j).SetCellValue(biaotou(j))
                        hang.CreateCell(j).SetCellValue(shuju(j))
                    Next
                    Dim xlsx As String = IO.Path.ChangeExtension(path, ".xlsx")
                    Using fs As New IO.FileStream(xlsx, IO.FileMode.Create)
                        wb.Write(fs)
                    End Using
                    form.DaoRu(xlsx)
                    Assert.Contains("导入数据信息完毕，新增1条，更新0条.", TestDb.Answered)
                End Using
            End Sub)
        Assert.Equal("丙", Row("S1")("kehumingcheng"))
        Assert.Equal("已使用", MianDanLingYongDBO.GetAllTableData(TestDb.Picker(Today), TestDb.Picker(Today)).Rows(0)("ShiFouShiYong"))
        Assert.Equal(8.0, Row("S2")("jine"))
        Assert.Equal("到付", Row("S2")("jineleixing"))
        Assert.Equal(7.0, Row("S3")("zhongliang"))
    End Sub

    <Fact>
    Public Sub ManualEntryRefusesEmptyFieldsSavesOverwritesAfterConfirmListsAndDeletes()
        TestDb.NewDatabase()
        Customers()
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using form As New 收件记录录入
                    form.Show()
                    TestDb.WaitFor(Function() form.TextBox9.Items.Count = 2 AndAlso Not form.BackgroundWorker2.IsBusy)
                    form.TextBox3.Text = "M1"
                    form.TextBox4.Text = "上海"
                    form.TextBox5.Text = "华东"
                    form.TextBox6.Text = "2"
                    TestDb.Answered.Clear()
                    form.Button1.PerformClick()
                    Assert.Equal({"单号、目的地、重量和客户名称不能为空。"}, TestDb.Answered)
                    Assert.False(ShouJianJiLuDBO.Isnothing("M1"))
                    form.TextBox9.SelectedIndex = form.TextBox9.Items.IndexOf("甲")
                    form.Button1.PerformClick()
                    TestDb.WaitFor(Function() form.DataGridView1.RowCount = 1)
                    Assert.Equal("", form.TextBox3.Text)
                    form.TextBox9.SelectedIndex = form.TextBox9.Items.IndexOf("甲")
                    Assert.Equal("甲", form.TextBox9.Text)
                    Handler(form, "DataGridView1_CellClick", New DataGridViewCellEventArgs(2, 0))
                    Assert.Equal("M1", form.TextBox3.Text)
                    form.TextBox6.Text = "5"
                    form.Button1.PerformClick()
                    Assert.Contains("单号M1已存在，是否覆盖原有记录？", TestDb.Answered)
                    TestDb.WaitFor(Function() form.DataGridView1.RowCount = 1 AndAlso Not form.BackgroundWorker2.IsBusy)
                    Assert.Equal(5.0, Row("M1")("zhongliang"))
                    form.DataGridView1.CurrentCell = form.DataGridView1.Rows(0).Cells(2)
                    form.Button4.PerformClick()
                    Assert.Equal(0, form.DataGridView1.RowCount)
                    form.Button3.PerformClick()
                    TestDb.WaitFor(Function() Not form.BackgroundWorker2.IsBusy)
                    Assert.Equal("总行数：0", form.Label4.Text)
                End Using
            End Sub)
        Assert.False(ShouJianJiLuDBO.Isnothing("M1"))
    End Sub

    <Fact>
    Public Sub EditDialogSavesTheRecordAndWritesTheRowBack()
        TestDb.NewDatabase()
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("E1", "甲", "5", "现付")))
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using owner As New 运费计算
                    owner.Show()
                    TestDb.WaitFor(Function() owner.DataGridView1.RowCount > 1)
                    Dim jilu As New ShouJianJiLu With {.xuhao = owner.DataGridView1.Rows(0).Cells(0).Value, .danhao = "E1", .mudidi = "上海", .zhongliang = "2", .kehumingcheng = "甲"}
                    Using dialog As New 收件信息编辑(jilu, owner, 0)
                        dialog.Show()
                        dialog.TextBox4.Text = ""
                        TestDb.Answered.Clear()
                        dialog.Button1.PerformClick()
                        Assert.Equal({"单号、目的地、重量和客户名称不能为空。"}, TestDb.Answered)
                        dialog.TextBox4.Text = "杭州"
                        dialog.TextBox7.Text = "12.5"
                        dialog.Button1.PerformClick()
                    End Using
                    Assert.Equal("杭州", owner.DataGridView1.Rows(0).Cells(3).Value)
                    Assert.Equal(12.5, owner.DataGridView1.Rows(0).Cells(6).Value)
                End Using
            End Sub)
        Assert.Equal("杭州", Row("E1")("mudidi"))
        Assert.Equal(12.5, Row("E1")("jine"))
    End Sub

    <Fact>
    Public Sub FreightListsCustomersWithCountsAndQueriesByStatus()
        TestDb.NewDatabase()
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("Q1", "甲", "0", "未知")))
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("Q2", "甲", "6", "现付")))
        Dim billed As ShouJianJiLu = JiLu("Q3", "乙", "6", "现付")
        billed.shifoushengchengzd = "是"
        Assert.True(ShouJianJiLuDBO.Addonedata(billed))
        TestDb.OnUi(
            Sub()
                Using form As New 运费计算
                    form.Show()
                    TestDb.WaitFor(Function() form.ListView1.Items.Count = 2)
                    Assert.Equal({"乙 1", "甲 2"}, form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.SubItems(1).Text).OrderBy(Function(t) t).ToArray())
                    form.CheckBox1.Checked = True
                    form.Button6.PerformClick()
                    TestDb.WaitFor(Function() form.ListView1.Items.Count = 1 AndAlso form.DataGridView1.RowCount = 2)
                    Assert.Equal("Q1", form.DataGridView1.Rows(0).Cells(2).Value)
                    form.CheckBox3.Checked = True
                    form.Button6.PerformClick()
                    TestDb.WaitFor(Function() form.ListView1.Items.Count = 2 AndAlso form.DataGridView1.RowCount = 3)
                    form.ListView1.FindItemWithText("乙").Selected = True
                    Handler(form, "ListView1_MouseClick", Nothing)
                    TestDb.WaitFor(Function() form.DataGridView1.RowCount = 2)
                    Assert.Equal("Q3", form.DataGridView1.Rows(0).Cells(2).Value)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub FeeLoopPricesRowsWithoutAmountAndRecomputesOnlyWhenTicked()
        TestDb.NewDatabase()
        Customers()
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("F1", "甲", "0", "未知")))
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("F2", "甲", "9", "现付")))
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("F3", "甲", "9", "到付")))
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("F4", "乙", "0", "未知")))
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using form As New 运费计算
                    form.Show()
                    TestDb.WaitFor(Function() form.DataGridView1.RowCount = 5)
                    Assert.Equal("计算运费", form.Button2.Text)
                    form.Button2.PerformClick()
                    Assert.Equal({6.0, 9.0, 9.0, 0.0}, {Row("F1")("jine"), Row("F2")("jine"), Row("F3")("jine"), Row("F4")("jine")})
                    Assert.Equal({"现付", "现付", "到付", "未知"}, {Row("F1")("jineleixing"), Row("F2")("jineleixing"), Row("F3")("jineleixing"), Row("F4")("jineleixing")})
                    Assert.Equal("现付", form.DataGridView1.Rows(0).Cells(7).Value)
                    form.CheckBox5.Checked = True
                    form.Button2.PerformClick()
                    Assert.Equal({6.0, 6.0, 9.0, 0.0}, {Row("F1")("jine"), Row("F2")("jine"), Row("F3")("jine"), Row("F4")("jine")})
                    Assert.Equal("到付", Row("F3")("jineleixing"))
                    Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("F5", "甲", "0", "到付")))
                    form.Button5.PerformClick()
                    TestDb.WaitFor(Function() Row("F5")("jine") = 6.0)
                    Assert.Equal(3, form.DataGridView1.RowCount)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateCustomersFromTheWaybillRegisterDeleteOneRowAndProvincesStopAtTheHiddenLookup()
        TestDb.NewDatabase()
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("U1", "", "0", "未知")))
        Assert.True(ShouJianJiLuDBO.Addonedata(JiLu("U2", "乙", "0", "未知")))
        Dim noProvince As ShouJianJiLu = JiLu("U3", "乙", "0", "未知")
        noProvince.mudidishengfen = ""
        Assert.True(ShouJianJiLuDBO.Addonedata(noProvince))
        Assert.True(MianDanLingYongDBO.Addonedata(New MianDanLingYong With {.danhao = "U1", .kehumingcheng = "丙"}))
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using form As New 运费计算
                    form.Show()
                    TestDb.WaitFor(Function() form.DataGridView1.RowCount = 4)
                    Assert.Equal("更新客户", form.Button1.Text)
                    form.Button1.PerformClick()
                    Assert.Equal("丙", form.DataGridView1.Rows(0).Cells(8).Value)
                    form.DataGridView1.CurrentCell = form.DataGridView1.Rows(1).Cells(2)
                    form.删除ToolStripMenuItem.PerformClick()
                    Assert.Equal(3, form.DataGridView1.RowCount)
                    Assert.True(myExcel.DaoChuExcel_NPOI(form.DataGridView1.DataSource, IO.Path.GetTempFileName() & ".xls"))
                    form.CheckBox1.Checked = True
                    form.Button6.PerformClick()
                    TestDb.WaitFor(Function() Not form.BackgroundWorker3.IsBusy)
                    Assert.Equal("总行数：2", form.Label4.Text)
                    Assert.Throws(Of NotSupportedException)(Sub() form.Button4.PerformClick())
                End Using
            End Sub)
        Assert.Equal("丙", Row("U1")("kehumingcheng"))
        Assert.Null(Row("U2"))
    End Sub
End Class

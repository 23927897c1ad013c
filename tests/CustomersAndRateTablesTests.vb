''' <summary>客户信息, the 实重 / 首重续重 / 通票 tables and templates, 按重量区间计价方式, and the fee of each type.</summary>
<Collection("db")>
Public Class CustomersAndRateTablesTests

    Private Shared Sub Run(Of T As {Form, New})(ByVal steps As Action(Of T))
        TestDb.OnUi(Sub()
                        TestDb.AnswerDialogs(DialogResult.OK)
                        TestDb.Answered.Clear()
                        Using f As New T
                            f.Show()
                            steps(f)
                        End Using
                    End Sub)
    End Sub

    Private Shared Function Rows(ByVal g As DataGridView) As Integer
        Return If(g.DataSource Is Nothing, -1, CType(g.DataSource, DataTable).Rows.Count)
    End Function

    <Fact>
    Public Sub 客户信息AddsRefusesDuplicateListsTemplatesEditsAndDeletes()
        TestDb.NewDatabase()
        ShiZhongDBO.Addonedata(New ShiZhong With {.kehuming = "实重A", .mudidi = "华东"})
        Run(Of 客户信息)(Sub(f As 客户信息)
                   f.Button2.PerformClick()
                   f.TextBoxx1.Text = "甲"
                   f.TextBoxx2.Text = "K1"
                   f.TextBoxx8.Text = "时重时金额"
                   TestDb.WaitFor(Function() f.TextBoxx9.Items.Count = 1)
                   f.TextBoxx9.Text = "实重A"
                   f.Button2.PerformClick()
                   f.Button2.PerformClick()
                   TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy)
                   f.TextBoxx1.Text = "乙"
                   f.TextBoxx2.Text = "K2"
                   f.Button2.PerformClick()
                   TestDb.WaitFor(Function() f.ListView1.Items.Count = 2)
                   f.TextBoxx3.Text = "123"
                   f.Button3.PerformClick()
                   Assert.Equal("123", KeHuXinXiDBO.ChaXunOneKeHuXinXi("乙").lianxidianhua)
                   f.Button1.PerformClick()
                   f.TextBoxx1.Text = "丙"
                   f.Button3.PerformClick()
                   Assert.Equal("123", KeHuXinXiDBO.ChaXunOneKeHuXinXi("丙").lianxidianhua)
                   f.Button4.PerformClick()
                   Assert.True(KeHuXinXiDBO.Addonedata(New KeHuXinXi With {.kehumingcheng = "丁", .kehubianma = "K4"}))
                   f.TextBoxx1.Text = "丁"
                   f.Button1.PerformClick()
                   Assert.Equal("", f.TextBoxx8.Text)
                   TestDb.WaitFor(Function() Not f.BackgroundWorker2.IsBusy)
               End Sub)
        Assert.Equal({"请求不能为空", "数据添加完成", "客户信息已经存在,不可重复增加.", "数据添加完成", "数据修改完成", "数据修改完成", "删除数据成功"}, TestDb.Answered)
        Assert.Equal("实重A", KeHuXinXiDBO.ChaXunOneKeHuXinXi("甲").jijiamoban)
        Assert.Equal("", KeHuXinXiDBO.ChaXunOneKeHuXinXi("乙").kehumingcheng)
    End Sub

    <Fact>
    Public Sub 实重计价表ListsAddsEditsDeletesAndMakesTemplate()
        TestDb.NewDatabase()
        KeHuXinXiDBO.Addonedata(New KeHuXinXi With {.kehumingcheng = "客户甲"})
        Run(Of 实重计价表模板)(Sub(m As 实重计价表模板)
                   m.Button2.PerformClick()
                   m.TextBox2.Text = "华南"
                   m.TextBox3.Text = "3"
                   m.TextBox5.Text = "8"
                   m.Button2.PerformClick()
                   m.Button2.PerformClick()
                   m.TextBox2.Text = "华北"
                   m.Button2.PerformClick()
                   TestDb.WaitFor(Function() Rows(m.DataGridView1) = 2 AndAlso m.TextBox2.Items.Count = 2)
                   m.TextBox6.Text = m.DataGridView1.Rows(1).Cells("序号").Value
                   m.TextBox3.Text = "4"
                   m.Button3.PerformClick()
                   m.TextBox2.Text = "西北"
                   m.Button2.PerformClick()
                   m.Button4.PerformClick()
               End Sub)
        Assert.Equal({"请保证目的地不为空.", "新增模板信息成功.", "模板信息已经存在,不可重复增加.", "新增模板信息成功.", "修改模板信息成功.", "新增模板信息成功.", "删除模板信息成功."}, TestDb.Answered)
        Run(Of 实重计价表)(Sub(f As 实重计价表)
                   TestDb.WaitFor(Function() f.TextBox1.Items.Count = 1 AndAlso f.TextBox2.Items.Count = 2)
                   f.TextBox1.Text = "模板A"
                   f.Button2.PerformClick()
                   f.TextBox2.Text = "华东"
                   f.TextBox3.Text = "2.5"
                   f.Button2.PerformClick()
                   f.Button2.PerformClick()
                   f.Button1.PerformClick()
                   TestDb.WaitFor(Function() f.ListView1.Items.Count = 1 AndAlso Rows(f.DataGridView1) = 3)
                   Assert.Equal("8", ShiZhongDBO.GetShiZhongData("模板A", "华南").zuidingshoufei)
                   Assert.Equal("4", ShiZhongDBO.GetShiZhongData("模板A", "华北").jine)
                   f.TextBox6.Text = f.DataGridView1.Rows(0).Cells(0).Value
                   f.TextBox2.Text = "华东"
                   f.TextBox3.Text = "3"
                   f.Button3.PerformClick()
                   Assert.Equal("3", ShiZhongDBO.GetShiZhongData("模板A", "华东").jine)
                   f.Button4.PerformClick()
                   f.ListView1.Items(0).Selected = True
                   f.删除ToolStripMenuItem.PerformClick()
                   TestDb.WaitFor(Function() f.ListView1.Items.Count = 0)
               End Sub)
        Assert.Equal({"请保证客户名称和目的地不为空.", "新增客户信息成功.", "客户信息已经存在,不可重复增加.", "已有此模板信息,再次制作，原有信息将会消失,是否覆盖原有模板信息?",
                      "修改客户信息成功.", "删除客户信息成功.", "确定要删除""模板A""的全部客户信息吗？", "删除该客户信息成功."}, TestDb.Answered)
    End Sub

    <Fact>
    Public Sub 实重计价表ImportsADroppedExcelFile()
        TestDb.NewDatabase()
        ShiZhongDBO.Addonedata(New ShiZhong With {.kehuming = "模板A", .mudidi = "华东", .jine = "1"})
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook()
        Dim sh = wb.CreateSheet("Sheet1")
        Dim cells = {({"序号", "客户名称", "目的地", "基本价格", "固定价格", "最低收费"}), ({"1", "模板A", "华东", "3.5", "2", "10"}), ({"2", "模板A", "华南", "4", "0", "8"})}
        For r = 0 To 2
            Dim row = sh.CreateRow(r)
            For c = 0 To 5
                row.CreateCell(c).SetCellValue(cells(r)(c))
            Next
        Next
        Using fs As New IO.FileStream(path, IO.FileMode.Create)
            wb.Write(fs)
        End Using
        Run(Of 实重计价表)(Sub(f As 实重计价表)
                              Dim data As New DataObject(DataFormats.FileDrop, {path})
                              GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DataGridView1, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)})
                              TestDb.WaitFor(Function() f.ListView1.Items.Count = 1)
                          End Sub)
        Assert.Equal({"导入信息成功，正在加入进数据库，是否覆盖原有记录？", "导入数据信息完毕."}, TestDb.Answered)
        Assert.Equal("16", ShiZhongDBO.JiSuanFeiYong("4", "华东", "模板A"))
        Assert.Equal("8", ShiZhongDBO.JiSuanFeiYong("1", "华南", "模板A"))
    End Sub

    <Fact>
    Public Sub 实重计价表ImportKeepsEveryRowWhenACustomerIsClickedMeanwhile()
        TestDb.NewDatabase()
        ShiZhongDBO.Addonedata(New ShiZhong With {.kehuming = "模板A", .mudidi = "华东", .jine = "1"})
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dim wb As New NPOI.XSSF.UserModel.XSSFWorkbook()
        Dim sh = wb.CreateSheet("Sheet1")
        For r = 0 To 300
            Dim v = If(r = 0, {"序号", "客户名称", "目的地", "基本价格", "固定价格", "最低收费"}, {CStr(r), "模板B", "地" & r, "1", "0", "0"})
            Dim row = sh.CreateRow(r)
            For c = 0 To 5
                row.CreateCell(c).SetCellValue(v(c))
            Next
        Next
        Using fs As New IO.FileStream(path, IO.FileMode.Create)
            wb.Write(fs)
        End Using
        Run(Of 实重计价表)(Sub(f As 实重计价表)
                              TestDb.WaitFor(Function() f.ListView1.Items.Count = 1)
                              ' Once the import has written its first row, the user clicks 模板A in the list.
                              Dim t As New Timer With {.Interval = 20}
                              AddHandler t.Tick, Sub()
                                                     If Not ShiZhongDBO.Isnothing_kehuming("模板B") Then Exit Sub
                                                     t.Stop()
                                                     f.ListView1.Items(0).Selected = True
                                                     GetType(ListView).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ListView1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                                                 End Sub
                              t.Start()
                              Dim data As New DataObject(DataFormats.FileDrop, {path})
                              GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DataGridView1, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
                              TestDb.WaitFor(Function() Not t.Enabled AndAlso Not f.BackgroundWorker2.IsBusy)
                          End Sub)
        Assert.Equal(300, ShiZhongDBO.GetTableData("模板B").Rows.Count)
    End Sub

    <Fact>
    Public Sub 实重计价表FeeOfARowWithEmptyCells()
        TestDb.NewDatabase()
        ShiZhongDBO.Addonedata(New ShiZhong With {.kehuming = "模板A", .mudidi = "华东", .jine = "3", .gudingjie = Nothing, .zuidingshoufei = Nothing})
        Assert.Equal("6", ShiZhongDBO.JiSuanFeiYong("2", "华东", "模板A"))
    End Sub

    <Fact>
    Public Sub 首重续重计价表AndTemplateAddEditDeleteAndMakeTemplate()
        TestDb.NewDatabase()
        Run(Of 首重续重计价模板)(Sub(m As 首重续重计价模板)
                   m.Button2.PerformClick()
                   For Each d In {"华东", "华北"}
                       m.TextBox2.Text = d
                       m.TextBox3.Text = "10"
                       m.TextBox4.Text = "5"
                       m.TextBox5.Text = "1"
                       m.TextBox6.Text = "1"
                       m.Button2.PerformClick()
                   Next
                   TestDb.WaitFor(Function() Rows(m.DataGridView1) = 2)
                   m.TextBox9.Text = m.DataGridView1.Rows(1).Cells("序号").Value
                   m.TextBox3.Text = "12"
                   m.Button3.PerformClick()
                   m.Button4.PerformClick()
               End Sub)
        Assert.Equal({"请保证目的地不为空.", "新增模板信息成功.", "新增模板信息成功.", "修改模板信息成功.", "删除模板信息成功."}, TestDb.Answered)
        ShouZhongXuZhongMoBanDBO.Addonedata(New ShouZhongXuZhong With {.mudidi = "华北", .shouzhong = "12", .xuzhong = "6", .shouzhongzhi = "1", .xuzhongzhi = "1"})
        Run(Of 首重续重计价表)(Sub(f As 首重续重计价表)
                   TestDb.WaitFor(Function() f.TextBox2.Items.Count = 2)
                   f.TextBox1.Text = "续A"
                   f.Button1.PerformClick()
                   TestDb.WaitFor(Function() f.ListView1.Items.Count = 1 AndAlso Rows(f.DataGridView1) = 2)
                   f.TextBox2.Text = "华南"
                   f.TextBox5.Text = "1"
                   f.TextBox6.Text = "1"
                   f.Button2.PerformClick()
                   f.Button2.PerformClick()
                   TestDb.WaitFor(Function() Rows(f.DataGridView1) = 3)
                   f.TextBox9.Text = f.DataGridView1.Rows(2).Cells("序号").Value
                   f.TextBox3.Text = "9"
                   f.Button3.PerformClick()
                   Assert.Equal("9.00", ShouZhongXuZhongDBO.JiSuanFeiYong("1", "华南", "续A"))
                   f.Button4.PerformClick()
                   f.TextBox1.Text = ""
                   f.Button2.PerformClick()
               End Sub)
        Assert.Equal({"新增客户信息成功.", "客户信息已经存在,不可重复增加.", "修改客户信息成功.", "删除客户信息成功.", "请保证客户名称和目的地不为空."}, TestDb.Answered)
        Assert.Equal("12.00", ShouZhongXuZhongDBO.JiSuanFeiYong("1", "华北", "续A"))
    End Sub

    <Fact>
    Public Sub 通票计价表AndTemplateAddEditDeleteAndMakeTemplate()
        TestDb.NewDatabase()
        Run(Of 通票计价表模板)(Sub(m As 通票计价表模板)
                   For Each d In {"华东", "华北", ""}
                       m.TextBox2.Text = d
                       m.TextBox3.Text = "7"
                       m.Button2.PerformClick()
                   Next
                   TestDb.WaitFor(Function() Rows(m.DataGridView1) = 2 AndAlso m.TextBox2.Items.Count = 2)
                   m.TextBox4.Text = m.DataGridView1.Rows(1).Cells("序号").Value
                   m.TextBox2.Text = "华北"
                   m.TextBox3.Text = "9"
                   m.Button3.PerformClick()
                   m.TextBox2.Text = "华东"
                   m.Button4.PerformClick()
               End Sub)
        Assert.Equal({"新增模板信息成功.", "新增模板信息成功.", "请保证目的地不为空.", "修改模板信息成功.", "删除模板信息成功."}, TestDb.Answered)
        TongPiaoDBO.Addonedata(New TongPiao With {.kehuming = "票B", .mudidi = "华东", .jine = "5"})
        Run(Of 通票计价表)(Sub(f As 通票计价表)
                   TestDb.WaitFor(Function() f.ListView1.Items.Count = 1 AndAlso f.TextBox2.Items.Count = 1)
                   f.TextBox1.Text = "票A"
                   f.Button1.PerformClick()
                   TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso Rows(f.DataGridView1) = 1)
                   f.TextBox2.Text = "华南"
                   f.TextBox3.Text = "6"
                   f.Button2.PerformClick()
                   TestDb.WaitFor(Function() Rows(f.DataGridView1) = 2)
                   f.TextBox4.Text = f.DataGridView1.Rows(1).Cells("序号").Value
                   f.TextBox3.Text = "8"
                   f.Button3.PerformClick()
                   f.TextBox2.Text = "华北"
                   f.Button4.PerformClick()
               End Sub)
        Assert.Equal({"新增客户信息成功.", "修改客户信息成功.", "删除客户信息成功."}, TestDb.Answered)
        Assert.Equal("8", TongPiaoDBO.JiSuanFeiYong("3", "华南", "票A"))
        Assert.Equal("0", TongPiaoDBO.JiSuanFeiYong("3", "华北", "票A"))
        Assert.Equal("5", TongPiaoDBO.JiSuanFeiYong("3", "华东", "票B"))
    End Sub

    <Fact>
    Public Sub 按重量区间计价方式AddsBandsListsTemplatesByTypeEditsAndDeletes()
        TestDb.NewDatabase()
        TongPiaoDBO.Addonedata(New TongPiao With {.kehuming = "票A", .mudidi = "华东", .jine = "5"})
        Run(Of 按重量区间计价方式)(Sub(f As 按重量区间计价方式)
                   f.TextBox1.Text = "规则一"
                   f.Button2.PerformClick()
                   f.TextBox2.Text = "0"
                   f.TextBox3.Text = "3"
                   f.ComboBox1.Text = "统一重量"
                   TestDb.WaitFor(Function() f.ComboBox2.Items.Count = 1)
                   f.ComboBox2.Text = "票A"
                   f.Button2.PerformClick()
                   f.Button2.PerformClick()
                   f.TextBox2.Text = "3"
                   f.TextBox3.Text = "10"
                   f.Button2.PerformClick()
                   TestDb.WaitFor(Function() f.ListView1.Items.Count = 1 AndAlso Rows(f.DataGridView1) = 2)
                   f.TextBox4.Text = f.DataGridView1.Rows(1).Cells("序号").Value
                   f.TextBox3.Text = "20"
                   f.Button3.PerformClick()
                   f.TextBox2.Text = "0"
                   f.TextBox3.Text = "3"
                   f.Button4.PerformClick()
               End Sub)
        Assert.Equal({"请保证规则名称、下表和上表不为空.", "新增重量区间成功.", "该重量区间已经存在,不可重复增加.", "新增重量区间成功.", "修改重量区间成功.", "删除重量区间成功."}, TestDb.Answered)
        Dim mystr() As String = Nothing
        Assert.True(anzhongliangjijiaDBO.GetOneVal(mystr))
        Assert.Equal({"规则一"}, mystr)
        Assert.Equal("20", anzhongliangjijiaDBO.GetOneData("规则一", "19.9").shangbiao)
        Assert.Equal("", anzhongliangjijiaDBO.GetOneData("规则一", "2").kehuming)
    End Sub

    Private Shared Sub KeHu(ByVal name As String, ByVal leixing As String, ByVal moban As String, Optional ByVal qujian As String = "")
        KeHuXinXiDBO.Addonedata(New KeHuXinXi With {.kehumingcheng = name, .jijialeixing = leixing, .jijiamoban = moban, .zhongliangqujian = qujian})
    End Sub

    <Fact>
    Public Sub FeeOfEachTypeWithMinimumChargeStepsAndWeightBandEdges()
        TestDb.NewDatabase()
        ShiZhongDBO.Addonedata(New ShiZhong With {.kehuming = "实", .mudidi = "华东", .jine = "3.5", .gudingjie = "2", .zuidingshoufei = "10"})
        TongPiaoDBO.Addonedata(New TongPiao With {.kehuming = "票", .mudidi = "华东", .jine = "7"})
        ShouZhongXuZhongDBO.Addonedata(New ShouZhongXuZhong With {.kehuming = "续", .mudidi = "华东", .shouzhong = "10", .shouzhongzhi = "1", .xuzhong = "5", .xuzhongzhi = "1"})
        ShouZhongXuZhongDBO.Addonedata(New ShouZhongXuZhong With {.kehuming = "细", .mudidi = "华东", .shouzhong = "10", .shouzhongzhi = "1", .xuzhong = "5", .xuzhongzhi = "1", .xifenzhongliang = "0.5", .xifenjine = "3"})
        anzhongliangjijiaDBO.Addonedata(New anzhongliangjijia With {.kehuming = "区间", .xiabiao = "0", .shangbiao = "3", .jijialeixing = "统一重量", .jijiamoban = "票"})
        anzhongliangjijiaDBO.Addonedata(New anzhongliangjijia With {.kehuming = "区间", .xiabiao = "3", .shangbiao = "100", .jijialeixing = "时重时金额", .jijiamoban = "实"})
        KeHu("甲", "时重时金额", "实")
        KeHu("乙", "统一重量", "票")
        KeHu("丙", "首重续重", "续")
        KeHu("丁", "首重续重", "细")
        KeHu("戊", "首重续重", "续", "区间")
        KeHu("己", "", "")
        Dim fee = Function(k As String, w As String) YunFeiJiSuanDBO.JiSuanFeiYong(k, "华东", w)
        Assert.Equal("12", fee("甲", "2.3"))
        Assert.Equal("19.5", fee("甲", "5"))
        Assert.Equal("7", fee("乙", "40"))
        Assert.Equal("0", YunFeiJiSuanDBO.JiSuanFeiYong("乙", "华西", "1"))
        Assert.Equal({"10.00", "10.00", "20.00", "25.00"}, {fee("丙", "0.5"), fee("丙", "1"), fee("丙", "3"), fee("丙", "3.4")})
        Assert.Equal({"23.00", "25.00", "13.00"}, {fee("丁", "3.3"), fee("丁", "3.6"), fee("丁", "1.3")})
        Assert.Equal({"7", "12.5", "505.00"}, {fee("戊", "2.99"), fee("戊", "3"), fee("戊", "100")})
        Assert.Equal("", fee("己", "1"))
    End Sub
End Class

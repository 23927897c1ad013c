<Collection("db")>
Public Class CustomBandsAndDiscountsTests

    Private Shared Sub Put(ByVal boxes() As Control, ParamArray v() As String)
        For i As Integer = 0 To v.Length - 1
            boxes(i).Text = v(i)
        Next
    End Sub

    'Raises a control's event as the user does (OnMouseClick, OnDragDrop ...).
    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)

    <Fact>
    Public Sub ZiDingYiFormAddsEditsDeletesBandsMakesTemplateAndDeletesName()
        TestDb.NewDatabase()
        ZiDingYiMoBanDBO.Addonedata(New ZiDingYi With {.mudidi = "华北", .xiabiao = "0", .shangbiao = "3", .shoufei = "9"})
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 自定义计价表
                    f.Show()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy)
                    Assert.Equal({"华北"}, f.TextBox2.Items.Cast(Of String).ToArray())
                    Dim boxes() As Control = {f.TextBox1, f.TextBox2, f.TextBox3, f.TextBox4, f.TextBox5, f.TextBox7, f.TextBox8, f.TextBox9, f.TextBox10}
                    Put(boxes, "", "华南", "0", "1", "10")
                    f.Button2.PerformClick()
                    Assert.Equal("请保证客户名称和目的地不为空.", TestDb.Answered.Last())
                    Put(boxes, "模板A", "华南", "0", "1", "10", "", "", "", "0")
                    f.Button2.PerformClick()
                    Put(boxes, "模板A", "华南", "1", "5", "12", "是", "1", "2", "0")
                    f.Button2.PerformClick()
                    f.Button2.PerformClick()
                    Assert.Equal("该重量区间已经存在,不可重复增加.", TestDb.Answered.Last())
                    TestDb.WaitFor(Function() f.DataGridView1.RowCount = 2 AndAlso f.ListView1.Items.Count = 1)
                    f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
                    Raise(f.DataGridView1, "OnMouseClick", LeftClick)
                    Assert.Equal("12", f.TextBox5.Text)
                    f.TextBox5.Text = "13"
                    f.Button3.PerformClick()
                    Assert.Equal("修改客户信息成功.", TestDb.Answered.Last())
                    Assert.Equal("13", "" & ZiDingYiDBO.GetTableData_mudi("模板A", "华南").Select("下标=1")(0)("首重费用"))
                    f.Button4.PerformClick()
                    Assert.Equal("删除客户信息成功.", TestDb.Answered.Last())
                    TestDb.WaitFor(Function() f.DataGridView1.RowCount = 1)
                    f.Button1.PerformClick()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker3.IsBusy AndAlso f.DataGridView1.RowCount = 2)
                    f.ListView1.Items(0).Selected = True
                    f.删除ToolStripMenuItem.PerformClick()
                    Assert.Equal("删除该客户信息成功.", TestDb.Answered.Last())
                    Assert.False(ZiDingYiDBO.Isnothing_kehuming("模板A"))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ZiDingYiFormImportsExcelAddingAndUpdatingBands()
        TestDb.NewDatabase()
        ZiDingYiDBO.Addonedata(New ZiDingYi With {.kehuming = "模板B", .mudidi = "华东", .xiabiao = "0", .shangbiao = "1", .shoufei = "8"})
        Dim t As New DataTable
        For Each c In {"序号", "客户名称", "目的地", "下标", "上标", "首重费用", "递增点", "递增量", "递增价格", "附加单价"}
            t.Columns.Add(c)
        Next
        t.Rows.Add("", "模板B", "华东", "0", "1", "9", "", "", "", "0")
        t.Rows.Add("", "模板B", "华东", "1", "5", "11", "是", "1", "2", "0")
        Dim xls As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xls")
        Assert.True(myExcel.DaoChuExcel_NPOI(t, xls))
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 自定义计价表
                    f.Show()
                    Raise(f.DataGridView1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {xls}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Move))
                    Assert.Equal("导入数据信息完毕.", TestDb.Answered.Last())
                End Using
            End Sub)
        Dim r As DataTable = ZiDingYiDBO.GetTableData("模板B")
        Assert.Equal(2, r.Rows.Count)
        Assert.Equal("9", "" & r.Select("下标=0")(0)("首重费用"))
    End Sub

    <Fact>
    Public Sub ZiDingYiTemplateFormKeepsSeveralBandsPerDestination()
        TestDb.NewDatabase()
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 自定义计价表模板
                    f.Show()
                    Dim boxes() As Control = {f.TextBox2, f.TextBox3, f.TextBox4, f.TextBox5}
                    f.Button2.PerformClick()
                    Assert.Equal("请保证目的地不为空.", TestDb.Answered.Last())
                    Put(boxes, "华南", "0", "1", "10") : f.Button2.PerformClick()
                    Put(boxes, "华南", "1", "5", "12") : f.Button2.PerformClick()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy AndAlso f.DataGridView1.RowCount = 2 AndAlso f.TextBox2.Items.Count = 1)
                    f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(0)
                    Raise(f.DataGridView1, "OnMouseClick", LeftClick)
                    Assert.Equal("12", f.TextBox5.Text)
                    f.TextBox5.Text = "15"
                    f.Button3.PerformClick()
                    Assert.Equal("修改模板信息成功.", TestDb.Answered.Last())
                    f.Button4.PerformClick()
                    Assert.Equal("删除模板信息成功.", TestDb.Answered.Last())
                End Using
            End Sub)
        Assert.False(ZiDingYiMoBanDBO.Isnothing("华南"))
    End Sub

    Private Shared Function Fee(ByVal leixing As String, ByVal moban As String, ByVal youhui As String, ByVal zhongliang As String) As String
        Dim k As New KeHuXinXi With {.kehumingcheng = "客户" & leixing & youhui, .kehubianma = "K" & leixing & youhui, .jijialeixing = leixing, .jijiamoban = moban, .youhuimoban = youhui}
        If Not KeHuXinXiDBO.Isnothing(k.kehumingcheng, k.kehubianma) Then KeHuXinXiDBO.Addonedata(k)
        Return YunFeiJiSuanDBO.JiSuanFeiYong(k.kehumingcheng, "华南", zhongliang)
    End Function

    <Fact>
    Public Sub ZiDingYiFeeUsesTheBandOfTheWeightAndStepsOnlyWith递增点()
        TestDb.NewDatabase()
        ZiDingYiDBO.Addonedata(New ZiDingYi With {.kehuming = "模板A", .mudidi = "华南", .xiabiao = "0", .shangbiao = "1", .shoufei = "10", .fujiadanjia = "0"})
        ZiDingYiDBO.Addonedata(New ZiDingYi With {.kehuming = "模板A", .mudidi = "华南", .xiabiao = "1", .shangbiao = "5", .shoufei = "12", .dizengdian = "是", .dizengliang = "1", .dizengjiage = "2", .fujiadanjia = "0.5"})
        ZiDingYiDBO.Addonedata(New ZiDingYi With {.kehuming = "模板A", .mudidi = "华南", .xiabiao = "5", .shangbiao = "10", .shoufei = "20", .dizengliang = "1", .dizengjiage = "2", .fujiadanjia = "1"})
        Dim zi As String = New KeHuXinXi().kehujijialeixingZiDingYi
        Assert.Equal("10", Fee(zi, "模板A", "", "0.5"))
        Assert.Equal("12.5", Fee(zi, "模板A", "", "1"))
        Assert.Equal("17.25", Fee(zi, "模板A", "", "2.5"))
        Assert.Equal("17.5", Fee(zi, "模板A", "", "3"))
        Assert.Equal("26", Fee(zi, "模板A", "", "6"))
        Assert.Equal("0", Fee(zi, "模板A", "", "10"))
    End Sub

    <Fact>
    Public Sub ZiDingYiNameWithAnApostropheIsFoundPricedAndDeleted()
        TestDb.NewDatabase()
        ZiDingYiDBO.Addonedata(New ZiDingYi With {.kehuming = "O'Brien", .mudidi = "华南", .xiabiao = "0", .shangbiao = "5", .shoufei = "10", .fujiadanjia = "0"})
        Assert.True(ZiDingYiDBO.Isnothing_kehuming("O'Brien"))
        Assert.True(ZiDingYiDBO.Isnothing("O'Brien", "华南", "0", "5"))
        Assert.Equal(1, ZiDingYiDBO.GetTableData_mudi("O'Brien", "华南").Rows.Count)
        Assert.Equal("10", Fee(New KeHuXinXi().kehujijialeixingZiDingYi, "O'Brien", "", "3"))
        Assert.True(ZiDingYiDBO.Delete("O'Brien"))
        Assert.Equal(0, ZiDingYiDBO.GetTableData("O'Brien").Rows.Count)
    End Sub

    <Fact>
    Public Sub Each优惠类型ChangesTheFeeAsYunFeiJiSuanGetsIt()
        TestDb.NewDatabase()
        Dim k As New KeHuXinXi
        ZiDingYiDBO.Addonedata(New ZiDingYi With {.kehuming = "模板A", .mudidi = "华南", .xiabiao = "0", .shangbiao = "100", .shoufei = "20", .fujiadanjia = "0"})
        ShiZhongDBO.Addonedata(New ShiZhong With {.kehuming = "模板S", .mudidi = "华南", .jine = "2", .gudingjie = "1", .zuidingshoufei = "5"})
        ShouZhongXuZhongDBO.Addonedata(New ShouZhongXuZhong With {.kehuming = "模板X", .mudidi = "华南", .shouzhong = "10", .shouzhongzhi = "1", .xuzhong = "5", .xuzhongzhi = "1", .xifenzhongliang = "0", .xifenjine = "0"})
        For Each y In {New With {.n = "减", .t = "金额", .v = "2"}, New With {.n = "首", .t = "首重续重", .v = "3"}, New With {.n = "折", .t = "续重折扣", .v = "0.9"},
                       New With {.n = "时", .t = "时效物流", .v = "0.5"}, New With {.n = "续", .t = "续重重量", .v = "0.8"}}
            Assert.True(YouHuiDBO.Addonedata(New YouHui With {.kehuming = y.n, .mudidi = "华南", .xiabiao = "0", .shangbiao = "50", .youhuileixing = y.t, .youhuizhi = y.v}))
        Next
        Assert.Equal("18", Fee(k.kehujijialeixingZiDingYi, "模板A", "减", "3"))
        Assert.Equal("17", Fee(k.kehujijialeixingZiDingYi, "模板A", "首", "3"))
        Assert.Equal("18", Fee(k.kehujijialeixingZiDingYi, "模板A", "折", "3"))
        Assert.Equal("20", Fee(k.kehujijialeixingZiDingYi, "模板A", "折", "60"))
        Assert.Equal("21", Fee(k.kehujijialeixingShiZhong, "模板S", "", "10"))
        Assert.Equal("11", Fee(k.kehujijialeixingShiZhong, "模板S", "时", "10"))
        Assert.Equal("20.00", Fee(k.kehujijialeixingShouZhongXuZhong, "模板X", "", "3"))
        Assert.Equal("18.00", Fee(k.kehujijialeixingShouZhongXuZhong, "模板X", "续", "3"))
    End Sub

    <Fact>
    Public Sub YouHuiFormAddsEditsDeletesABandAndMakesTemplateWithItsType()
        TestDb.NewDatabase()
        YouHuiMoBanDBO.Addonedata(New YouHui With {.mudidi = "华北", .xiabiao = "0", .shangbiao = "10", .youhuileixing = "金额", .youhuizhi = "1.5"})
        YouHuiMoBanDBO.Addonedata(New YouHui With {.mudidi = "华北", .xiabiao = "10", .shangbiao = "50", .youhuileixing = "金额", .youhuizhi = "3"})
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 优惠计价表
                    f.Show()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy)
                    Assert.Equal({"华北"}, f.TextBox2.Items.Cast(Of String).ToArray())
                    Dim boxes() As Control = {f.TextBox1, f.TextBox2, f.TextBox3, f.TextBox4, f.ComboBox1, f.TextBox5}
                    Put(boxes, "优惠甲", "", "0", "1", "金额", "1")
                    f.Button2.PerformClick()
                    Assert.Equal("请保证客户名称和目的地不为空.", TestDb.Answered.Last())
                    Put(boxes, "优惠甲", "华南", "0", "1", "金额", "1") : f.Button2.PerformClick()
                    Put(boxes, "优惠甲", "华南", "1", "5", "金额", "2") : f.Button2.PerformClick()
                    TestDb.WaitFor(Function() f.DataGridView1.RowCount = 2 AndAlso f.ListView1.Items.Count = 1)
                    f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
                    Raise(f.DataGridView1, "OnMouseClick", LeftClick)
                    Assert.Equal("2", f.TextBox5.Text)
                    f.ComboBox1.Text = "续重折扣" : f.TextBox5.Text = "0.9"
                    f.Button3.PerformClick()
                    Assert.Equal("修改优惠信息成功.", TestDb.Answered.Last())
                    Assert.Equal("续重折扣", YouHuiDBO.GetYouHuiData("优惠甲", "华南", "3").youhuileixing)
                    f.Button4.PerformClick()
                    Assert.Equal("删除优惠信息成功.", TestDb.Answered.Last())
                    TestDb.WaitFor(Function() f.DataGridView1.RowCount = 1)
                    Put(boxes, "优惠甲", "", "", "", "续重折扣")
                    f.Button1.PerformClick()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker3.IsBusy AndAlso f.DataGridView1.RowCount = 3)
                    Assert.Equal("续重折扣", YouHuiDBO.GetYouHuiData("优惠甲", "华北", "20").youhuileixing)
                    f.ComboBox1.Text = "金额"
                    f.Button1.PerformClick()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker3.IsBusy AndAlso Not f.BackgroundWorker2.IsBusy)
                End Using
            End Sub)
        Dim y As YouHui = YouHuiDBO.GetYouHuiData("优惠甲", "华北", "20")
        Assert.Equal({"金额", "3"}, {y.youhuileixing, y.youhuizhi})
        Assert.Equal(3, YouHuiDBO.GetTableData("优惠甲").Rows.Count)
    End Sub

    <Fact>
    Public Sub YouHuiTemplateFormAddsEditsAndDeletesADestination()
        TestDb.NewDatabase()
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 优惠计价表模板
                    f.Show()
                    Dim boxes() As Control = {f.TextBox2, f.TextBox3, f.TextBox4, f.ComboBox1, f.TextBox5}
                    f.Button2.PerformClick()
                    Assert.Equal("请保证目的地不为空.", TestDb.Answered.Last())
                    Put(boxes, "华南", "0", "1", "金额", "1") : f.Button2.PerformClick()
                    Put(boxes, "华南", "1", "5", "金额", "2") : f.Button2.PerformClick()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy AndAlso f.DataGridView1.RowCount = 2)
                    f.DataGridView1.CurrentCell = f.DataGridView1.Rows(1).Cells(0)
                    Raise(f.DataGridView1, "OnMouseClick", LeftClick)
                    f.TextBox5.Text = "4"
                    f.Button3.PerformClick()
                    Assert.Equal("修改模板信息成功.", TestDb.Answered.Last())
                    Assert.Equal(1, YouHuiMoBanDBO.GetAllTableData().Select("优惠券值=4").Length)
                    f.Button4.PerformClick()
                    Assert.Equal("删除模板信息成功.", TestDb.Answered.Last())
                End Using
            End Sub)
        Assert.False(YouHuiMoBanDBO.Isnothing("华南"))
    End Sub

    <Fact>
    Public Sub ShengFenDiQuFormStopsAtTheHiddenSql()
        TestDb.NewDatabase()
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 省份地区对应表
                    f.Show()
                    TestDb.WaitFor(Function() Not f.BackgroundWorker1.IsBusy AndAlso Not f.BackgroundWorker2.IsBusy)
                    f.Button2.PerformClick()
                    Assert.Equal("请保证区域划分和省不为空.", TestDb.Answered.Last())
                    Put({f.TextBox1, f.TextBox2, f.TextBox3, f.TextBox4}, "华南", "广东", "深圳", "")
                    Assert.Throws(Of NotSupportedException)(Sub() f.Button2.PerformClick())
                End Using
            End Sub)
    End Sub
End Class

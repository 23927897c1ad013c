Imports System.Reflection

<Collection("db")>
Public Class WaybillsTests

    ' Mono's DataGridView can throw from its own OnResize/OnPaint after its DataSource is replaced;
    ' unhandled, Mono calls Application.Exit and every open form closes. Only those are let through.
    Shared Sub New()
        AddHandler Application.ThreadException, Sub(o, e) If Not e.Exception.StackTrace.Contains("at System.Windows.Forms.DataGridView") OrElse e.Exception.StackTrace.Contains("快递出账易") Then Throw New Exception("UI", e.Exception)
    End Sub

    Private Shared Sub Setup(ByVal ParamArray customers() As String)
        TestDb.NewDatabase()
        For Each c As String In customers
            Assert.True(KeHuXinXiDBO.Addonedata(New KeHuXinXi With {.kehumingcheng = c}))
        Next
    End Sub

    Private Shared Sub Issue(ByVal danhao As String, ByVal kehu As String, Optional ByVal used As Boolean = False)
        Dim m As New MianDanLingYong With {.danhao = danhao, .kehumingcheng = kehu}
        Assert.True(MianDanLingYongDBO.Addonedata(m))
        If used Then
            m.shifoushiyong = "已使用"
            Assert.True(MianDanYiShiYongDBO.ShiYongMianDan(m))
        End If
    End Sub

    Private Shared Function Counts(ByVal lv As ListView) As String
        Return String.Join(",", lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text).OrderBy(Function(x) x, StringComparer.Ordinal))
    End Function

    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared Sub ClickCustomer(ByVal lv As ListView, ByVal name As String)
        lv.SelectedItems.Clear()
        lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name).Selected = True
        Raise(lv, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    Private Shared Function Rows(ByVal g As DataGridView) As String
        Return String.Join(",", CType(g.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DanHao"))).OrderBy(Function(x) x))
    End Function

    <Fact>
    Public Sub 面单领用AddsEditsDeletesAndCountsPerCustomer()
        Setup("甲", "乙")
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 面单领用
                    f.Show()
                    TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso Not f.MyProgress1.Visible)
                    f.TextBox1.Text = "D001"
                    f.ComboBox1.Text = "甲"
                    f.Button4.PerformClick()
                    TestDb.WaitFor(Function() Counts(f.ListView1) = "乙=0,甲=1")
                    f.Button4.PerformClick()
                    Assert.Contains("此单号已经领用,不可重复增加.", TestDb.Answered)
                    f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(3)
                    f.ComboBox1.Text = "乙"
                    f.Button5.PerformClick()
                    TestDb.WaitFor(Function() Counts(f.ListView1) = "乙=1,甲=0")
                    Assert.Equal("乙", MianDanLingYongDBO.GetKeHuName("D001"))
                    f.Button1.PerformClick()
                    TestDb.WaitFor(Function() Counts(f.ListView1) = "乙=0,甲=0")
                    Assert.False(MianDanLingYongDBO.Isnothing("D001"))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub 领用记录导入ChecksHeaderAddsNewAndUpdatesExistingOnlyWhenConfirmed()
        Setup()
        Issue("D2", "乙")
        Dim dir As String = IO.Path.GetDirectoryName(Db.GetDataPath())
        Dim t As New DataTable
        For Each h As String In {"序号", "领用日期", "使用日期", "单号", "客户名称", "是否使用"}
            t.Columns.Add(h)
        Next
        t.Rows.Add("1", "2024-03-05", "", "D1", "甲", "")
        t.Rows.Add("2", "2024-03-06", "2024-03-07", "D2", "甲", "已使用")
        Dim good As String = IO.Path.Combine(dir, "good.xls"), bad As String = IO.Path.Combine(dir, "bad.xls")
        myExcel.DaoChuExcel_NPOI(t, good)
        t.Columns(3).ColumnName = "运单号"
        myExcel.DaoChuExcel_NPOI(t, bad)
        TestDb.OnUi(
            Sub()
                Using f As New 领用记录导入
                    f.Show()
                    Dim drop = Sub(p As String) Raise(f.DataGridView1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {p}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Move))
                    TestDb.AnswerDialogs(DialogResult.No)
                    drop(bad)
                    f.Button2.PerformClick()
                    Assert.Contains("请选择领用记录格式的报表(序号,领用日期,使用日期,单号,客户名称,是否使用).", TestDb.Answered)
                    drop(good)
                    Assert.Equal("共计：2", f.Label4.Text)
                    f.Button2.PerformClick()
                    Assert.Equal("甲", MianDanLingYongDBO.GetKeHuName("D1"))
                    Assert.Equal("乙", MianDanLingYongDBO.GetKeHuName("D2"))
                    TestDb.AnswerDialogs(DialogResult.OK)
                    drop(good)
                    f.Button2.PerformClick()
                    Assert.Contains("导入数据信息完毕.", TestDb.Answered)
                End Using
            End Sub)
        Assert.Equal("甲", MianDanLingYongDBO.GetKeHuName("D2"))
        Dim used As DataTable = MianDanYiShiYongDBO.GetAllTableData(TestDb.Picker(#3/7/2024#), TestDb.Picker(#3/7/2024#))
        Assert.Equal("D2", used.Rows.Cast(Of DataRow).Single()("DanHao"))
        Assert.Equal(#3/5/2024#, MianDanWeiShiYongDBO.GetAllTableData(TestDb.Picker(#3/1/2024#), TestDb.Picker(#3/31/2024#)).Rows(0)("LingYongRiQi"))
    End Sub

    <Fact>
    Public Sub 面单已使用明细ListsCountsFiltersAndDeletesUsedWaybills()
        Setup("甲", "乙")
        Issue("D1", "甲", True) : Issue("D2", "甲") : Issue("D3", "乙", True)
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 面单已使用明细
                    f.Show()
                    TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso Not f.MyProgress1.Visible)
                    Assert.Equal("乙=1,甲=1", Counts(f.ListView1))
                    Assert.Equal("D1,D3", Rows(f.DataGridView1))
                    ClickCustomer(f.ListView1, "甲")
                    TestDb.WaitFor(Function() Rows(f.DataGridView1) = "D1")
                    f.Button1.PerformClick()
                    TestDb.WaitFor(Function() Counts(f.ListView1) = "乙=1,甲=0")
                End Using
            End Sub)
        Assert.False(MianDanLingYongDBO.Isnothing("D1"))
        Assert.True(MianDanLingYongDBO.Isnothing("D2"))
    End Sub

    <Fact>
    Public Sub 面单未使用明细ListsCountsFiltersAndDeletesUnusedWaybills()
        Setup("甲", "乙")
        Issue("D1", "甲", True) : Issue("D2", "甲") : Issue("D3", "乙") : Issue("D4", "乙")
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using f As New 面单未使用明细
                    f.Show()
                    TestDb.WaitFor(Function() f.ListView1.Items.Count = 2 AndAlso Not f.MyProgress1.Visible)
                    Assert.Equal("乙=2,甲=1", Counts(f.ListView1))
                    ClickCustomer(f.ListView1, "乙")
                    TestDb.WaitFor(Function() Rows(f.DataGridView1) = "D3,D4")
                    f.Button1.PerformClick()
                End Using
            End Sub)
        Assert.False(MianDanLingYongDBO.Isnothing("D3"))
        Assert.True(MianDanLingYongDBO.Isnothing("D2"))
    End Sub

    <Fact>
    Public Sub UsedAndUnusedSplitByPeriodAndCountsPerExactCustomer()
        Setup()
        For Each d In {New With {.n = "A1", .k = "张三", .l = #3/1/2024#}, New With {.n = "A2", .k = "张三", .l = #3/31/2024#}, New With {.n = "A3", .k = "张三丰", .l = #3/10/2024#}, New With {.n = "A4", .k = "张三", .l = #4/1/2024#}}
            Assert.True(MianDanLingYongDBO.Addonedata(New MianDanLingYong With {.danhao = d.n, .kehumingcheng = d.k, .lingyongriqi = d.l}))
        Next
        Assert.True(MianDanYiShiYongDBO.ShiYongMianDan(New MianDanLingYong With {.danhao = "A2", .shiyongriqi = #4/2/2024#, .shifoushiyong = "已使用"}))
        Dim p1 = TestDb.Picker(#3/1/2024#), p2 = TestDb.Picker(#3/31/2024#), u1 = TestDb.Picker(#4/1/2024#), u2 = TestDb.Picker(#4/30/2024#)
        Assert.Equal(2, MianDanLingYongDBO.GetKeHuPiaoShu("张三", p1, p2))
        Assert.Equal(1, MianDanLingYongDBO.GetKeHuPiaoShu("张三丰", p1, p2))
        Assert.Equal(1, MianDanLingYongDBO.GetAllTableData(p1, p2, "张三丰").Rows.Count)
        Assert.Equal(1, MianDanWeiShiYongDBO.GetKeHuPiaoShu("张三", p1, p2))
        Assert.Equal(0, MianDanWeiShiYongDBO.GetKeHuPiaoShu("", p1, p2))
        Assert.Equal("A1,A3", String.Join(",", MianDanWeiShiYongDBO.GetAllTableData(p1, p2).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DanHao"))).OrderBy(Function(x) x)))
        Assert.Equal(1, MianDanYiShiYongDBO.GetKeHuPiaoShu("张三", u1, u2))
        Assert.Equal(0, MianDanYiShiYongDBO.GetKeHuPiaoShu("张三", p1, p2))
        Assert.Equal("A2", MianDanYiShiYongDBO.GetAllTableData(u1, u2, "张三").Rows.Cast(Of DataRow).Single()("DanHao"))
        Assert.Equal(0, MianDanYiShiYongDBO.GetAllTableData(u1, u2, "张三丰").Rows.Count)
    End Sub

    <Fact>
    Public Sub AReceiptLaterInTheDayCountsItsWaybillUsedThatDay()
        Setup()
        Issue("T1", "甲")
        收件记录录入.ShiYong(New ShouJianJiLu With {.danhao = "T1", .shoujianriqi = #3/31/2024 2:30:00 PM#})
        Assert.Equal(1, MianDanYiShiYongDBO.GetKeHuPiaoShu("甲", TestDb.Picker(#3/31/2024#), TestDb.Picker(#3/31/2024#)))
    End Sub
End Class

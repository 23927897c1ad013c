<Collection("db")>
Public Class FoundationTests

    <Fact>
    Public Sub NewDatabaseIsBuiltFromTheSchema()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"), "a.mdb")
        Dim dtp As New CreatingData_kdczy.CreatingData_kdczy
        Assert.True(dtp.ISUPDATA(path))
        CommonTools.InitObjects()
        Assert.True(更新数据库.GengXin(path))
        Assert.False(dtp.ISUPDATA(path))
    End Sub

    <Fact>
    Public Sub CustomerIsAddedFoundAndDeleted()
        TestDb.NewDatabase()
        Dim kehu As New KeHuXinXi
        kehu.kehumingcheng = "甲公司"
        kehu.kehubianma = "K01"
        kehu.jijialeixing = kehu.kehujijialeixingShouZhongXuZhong
        Assert.False(KeHuXinXiDBO.Isnothing("甲公司", "K01"))
        Assert.True(KeHuXinXiDBO.Addonedata(kehu))
        Assert.True(KeHuXinXiDBO.Isnothing("甲公司", "K01"))
        Assert.Equal("首重续重", KeHuXinXiDBO.ChaXunOneKeHuXinXi("甲公司").jijialeixing)
        Assert.True(KeHuXinXiDBO.DeleteOneDanHao("甲公司", "K01"))
        Assert.False(KeHuXinXiDBO.Isnothing("甲公司", "K01"))
    End Sub

    <Fact>
    Public Sub DatabaseSettingSavedBy数据库设置IsOpenedByMyjhDBO()
        Dim path As String = TestDb.NewDatabase()
        TestDb.OnUi(
            Sub()
                TestDb.AnswerDialogs(DialogResult.OK)
                Using form As New 数据库设置
                    form.Show()
                    form.CheckBox1.Checked = True
                    form.TextBox1.Text = path
                    form.TextBox2.Text = "口令1"
                    form.Button3.PerformClick()
                End Using
            End Sub)
        Assert.Contains("数据库设置已更新", TestDb.Answered)
        Assert.NotEqual("口令1", Ini.GetINI("Database", "Password", ""))
        Dim db As New myjhDBO
        Assert.Equal(path, db.GetDataPath())
        Assert.True(db.Openjhdb())
        Assert.Equal("口令1", Decrypt(Ini.GetINI("Database", "Password", ""), "Password"))
    End Sub

    <Fact>
    Public Sub AccessDateLiteralsAndPositionalParametersReachSqlite()
        TestDb.NewDatabase()
        For Each row In {New With {.d = #3/1/2024 9:30:00 AM#, .n = "A1"}, New With {.d = #3/31/2024#, .n = "A2"}, New With {.d = #4/1/2024#, .n = "A3"}}
            Dim m As New MianDanLingYong With {.lingyongriqi = row.d, .danhao = row.n, .kehumingcheng = "乙"}
            Assert.True(MianDanLingYongDBO.Addonedata(m))
        Next
        Assert.True(MianDanLingYongDBO.Isnothing("A3"))
        Dim t As DataTable = MianDanLingYongDBO.GetAllTableData(TestDb.Picker(#3/1/2024#), TestDb.Picker(#3/31/2024#))
        Assert.Equal({"A1", "A2"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DanHao"))).OrderBy(Function(x) x).ToArray())
        Assert.Equal(#3/1/2024 9:30:00 AM#, t.Select("DanHao='A1'")(0)("LingYongRiQi"))
    End Sub
End Class

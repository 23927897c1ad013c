<Collection("db")>
Public Class Pricing2Tests

    Private Shared Sub Put(ByVal boxes() As Control, ParamArray v() As String)
        For i As Integer = 0 To v.Length - 1
            boxes(i).Text = v(i)
        Next
    End Sub

    'Raises a control's event as the user does (OnMouseClick, OnDragDrop ...).
    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared ReadOnly Klick As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)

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
                    Raise(f.DataGridView1, "OnMouseClick", Klick)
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
End Class

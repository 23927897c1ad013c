<Collection("db")>
Public Class StartTests

    <Fact>
    Public Sub Form1OpensItsFirstTabsAndMenuItemsOpenTheirTabOnce()
        TestDb.NewDatabase()
        TestDb.OnUi(
            Sub()
                Dim main As Form1 = 快递出账易.My.MyProject.Forms.Form1
                main.Show()
                TestDb.WaitFor(Function() main.ToolStripStatusLabel2.Text = "数据库已连接")
                Dim strip As System.Windows.Forms.TabControl = main.TabControl1.Controls.OfType(Of System.Windows.Forms.TabControl)().Single()
                Assert.Equal({"功能导航", "首页"}, strip.TabPages.Cast(Of MdiTabControl.TabPage)().Select(Function(p) p.Form.GetType().Name).ToArray())

                main.按重量区间计价方式ToolStripMenuItem.PerformClick()
                Dim page As MdiTabControl.TabPage = main.anzhongliangduan_mdi_tabpack
                Assert.IsType(Of 按重量区间计价方式)(page.Form)
                Assert.Same(page, strip.SelectedTab)
                strip.SelectedIndex = 0
                main.按重量区间计价方式ToolStripMenuItem.PerformClick()
                Assert.Equal(3, strip.TabCount)
                Assert.Same(page, strip.SelectedTab)

                page.Form.Close()
                Assert.False(main.anzhongliangduan_mdi)
                Assert.Equal(2, strip.TabCount)
                main.按重量区间计价方式ToolStripMenuItem.PerformClick()
                Assert.Equal(3, strip.TabCount)
            End Sub)
    End Sub
End Class

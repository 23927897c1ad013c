<Collection("db")>
Public Class StartTests

    <Fact>
    Public Sub Form1OpensItsFirstTabsAndEachMenuItemItsTabOnceOrItsDialog()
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

                ' every other menu item opens its own tab, or its dialog
                Dim tabs As New Dictionary(Of ToolStripMenuItem, Type) From {
                    {main.省份地区对应表ToolStripMenuItem, GetType(省份地区对应表)}, {main.首重续重计价表按续重ToolStripMenuItem, GetType(首重续重计价表)},
                    {main.自定义计价表按重量范围ToolStripMenuItem, GetType(自定义计价表)}, {main.通票计价表按票数ToolStripMenuItem, GetType(通票计价表)},
                    {main.按实重计价表按重量ToolStripMenuItem, GetType(实重计价表)}, {main.面单领用ToolStripMenuItem, GetType(面单领用)},
                    {main.面单已使用明细ToolStripMenuItem, GetType(面单已使用明细)}, {main.面单未使用明细ToolStripMenuItem, GetType(面单未使用明细)},
                    {main.收件记录导入ToolStripMenuItem, GetType(收件记录导入)}, {main.收件记录录入ToolStripMenuItem, GetType(收件记录录入)},
                    {main.运费计算ToolStripMenuItem, GetType(运费计算)}, {main.账单生成ToolStripMenuItem, GetType(账单生成)},
                    {main.账单核对ToolStripMenuItem, GetType(账单核对)}, {main.账单导出ToolStripMenuItem, GetType(账单导出)},
                    {main.月结款生成ToolStripMenuItem, GetType(月结款生成)}, {main.月结款核对ToolStripMenuItem, GetType(月结款核对)},
                    {main.月结款查询ToolStripMenuItem, GetType(月结款查询)}, {main.首重续重计价表模板ToolStripMenuItem1, GetType(首重续重计价模板)},
                    {main.自定义计价表模板ToolStripMenuItem1, GetType(自定义计价表模板)}, {main.通票计价表模板ToolStripMenuItem1, GetType(通票计价表模板)},
                    {main.实重计价表模板ToolStripMenuItem1, GetType(实重计价表模板)}, {main.优惠计价表ToolStripMenuItem, GetType(优惠计价表)},
                    {main.客户月结款统计ToolStripMenuItem, GetType(客户月结款统计)}, {main.优惠计价表模板ToolStripMenuItem, GetType(优惠计价表模板)},
                    {main.领用记录导入ToolStripMenuItem, GetType(领用记录导入)}}
                For Each item In tabs
                    item.Key.PerformClick()
                    Assert.IsType(item.Value, CType(strip.SelectedTab, MdiTabControl.TabPage).Form)
                Next
                Assert.Equal(3 + tabs.Count, strip.TabCount)

                Dim shown As New List(Of Type)
                Dim closer As New Timer With {.Interval = 50}
                AddHandler closer.Tick, Sub()
                                            For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToArray()
                                                shown.Add(f.GetType())
                                                f.Close()
                                            Next
                                        End Sub
                closer.Start()
                For Each item In {main.数据库设置ToolStripMenuItem, main.客户信息ToolStripMenuItem, main.数据备份ToolStripMenuItem, main.关于出账易ToolStripMenuItem, main.免责声明ToolStripMenuItem}
                    item.PerformClick()
                Next
                closer.Stop()
                Assert.Equal({GetType(数据库设置), GetType(客户信息), GetType(数据备份), GetType(关于出账易), GetType(使用协议)}, shown.ToArray())
            End Sub)
    End Sub
End Class

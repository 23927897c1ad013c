Public Class 省份地区对应表
    Private strShengFen() As String
    Private CurrSheng As String = ""

    Private Sub 省份地区对应表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shengfendiqu_mdi = False
    End Sub

    Private Sub 省份地区对应表_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        ShuaXin()
    End Sub

    Private Sub 省份地区对应表_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

#Region "省份列表和表格"
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        strShengFen = Nothing
        ShengFenDiQuDBO.GetOneVal(strShengFen)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ListView1.Items.Clear()
        If strShengFen IsNot Nothing Then ListView1.Items.AddRange(Array.ConvertAll(strShengFen.Distinct().ToArray(), Function(s) New ListViewItem(s)))
    End Sub

    '按省份筛选
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = MouseButtons.Left AndAlso ListView1.SelectedItems.Count > 0 Then BiaoGe(ListView1.SelectedItems(0).Text)
    End Sub

    Private Sub quanbu_Click(sender As Object, e As EventArgs) Handles Button5.Click
        BiaoGe("")
    End Sub

    Private Sub BiaoGe(ByVal sheng As String)
        CurrSheng = sheng
        If Not BackgroundWorker2.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "省份地区数据加载中，请稍等."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub ShuaXin()
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
        BiaoGe(CurrSheng)
    End Sub

    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Invoke(New EventHandler(AddressOf JuBuChuLiShuJu2), If(CurrSheng = "", ShengFenDiQuDBO.GetAllTableData(), ShengFenDiQuDBO.GetshengTableData1(CurrSheng)), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub JuBuChuLiShuJu2(ByVal dt As DataTable, ByVal e As System.EventArgs)
        DataGridView1.DataSource = dt
        Label4.Text = "共计" & DataGridView1.RowCount
    End Sub
#End Region

    '表格列：0 区域划分, 1 省, 2 市, 3 县, 4 序号
    Private Function GetDiQu(ByVal v As Func(Of Integer, String)) As ShengFenDiQu
        Return New ShengFenDiQu With {.quyuhuafen = v(0), .sheng = v(1), .shi = v(2), .xian = v(3), .xuhao = Val(v(4))}
    End Function

    Private Function GetDiQu() As ShengFenDiQu
        Dim k() As TextBox = {TextBox1, TextBox2, TextBox3, TextBox4, TextBox6}
        Return GetDiQu(Function(i) k(i).Text)
    End Function

    Private Function GetDiQu(ByVal index As Long) As ShengFenDiQu
        Return GetDiQu(Function(i) If(i < DataGridView1.ColumnCount, "" & DataGridView1.Rows(index).Cells(i).Value, ""))
    End Function

    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim d As ShengFenDiQu = GetDiQu(DataGridView1.CurrentRow.Index)
        TextBox1.Text = d.quyuhuafen : TextBox2.Text = d.sheng : TextBox3.Text = d.shi : TextBox4.Text = d.xian : TextBox6.Text = d.xuhao
    End Sub

    Private Sub ZengJiaShuJu_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim d As ShengFenDiQu = GetDiQu()
        If d.quyuhuafen = "" Or d.sheng = "" Then
            Call New 提示("请保证区域划分和省不为空.").ShowDialog()
        ElseIf ShengFenDiQuDBO.Isnothing(d.sheng, d.shi, d.xian) Then
            Call New 提示("该地区已经存在,不可重复增加.").ShowDialog()
        ElseIf ShengFenDiQuDBO.Addonedata(d) Then
            ShuaXin()
            Call New 提示("新增地区信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub bianji_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ShengFenDiQuDBO.Editonedata1(GetDiQu()) Then
            ShuaXin()
            Call New 提示("修改地区信息成功.").ShowDialog()
        Else
            Call New 提示("修改地区信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub shanchu_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim d As ShengFenDiQu = GetDiQu()
        If ShengFenDiQuDBO.Isnothing(d.sheng, d.shi, d.xian) AndAlso ShengFenDiQuDBO.DeleteOneDanHao(d.sheng, d.shi, d.xian) Then
            ShuaXin()
            Call New 提示("删除地区信息成功.").ShowDialog()
        Else
            Call New 提示("没有指定删除信息.").ShowDialog()
        End If
    End Sub

    Private Sub qingkong_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If New 确认提示("确定要清空全部省份地区对应信息吗？").ShowDialog() = DialogResult.OK Then
            ShengFenDiQuDBO.delalldata()
            CurrSheng = ""
            ShuaXin()
            Call New 提示("清空完毕.").ShowDialog()
        End If
    End Sub

#Region "Excel文档的导入"
    Private Sub DataGridView1_DragEnter(sender As Object, e As DragEventArgs) Handles DataGridView1.DragEnter
        e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Move, DragDropEffects.None)
    End Sub

    Private Sub DataGridView1_DragDrop(sender As Object, e As DragEventArgs) Handles DataGridView1.DragDrop
        Dim Filename() As String = e.Data.GetData(DataFormats.FileDrop, False)
        If Filename.Length > 1 OrElse Not myExcel.DaoRuExcel(DataGridView1, Filename(0)) Then Exit Sub
        Label4.Text = "共计" & DataGridView1.RowCount
        If New 确认提示("导入信息成功，正在加入进数据库，是否覆盖原有记录？").ShowDialog() = DialogResult.OK Then
            If Not ExcelToDatabase() Then
                Call New 提示("请选择省份地区对应表格式的报表.").ShowDialog()
            ElseIf DataGridView1.RowCount = 0 Then
                Call New 提示("没有数据，仅读取到标题.除去标题页没有数据.").ShowDialog()
            Else
                MyProgress1.SetLeiXing = 1
                MyProgress1.SetName = "正在导入Excel"
                MyProgress1.GengXinWeiZhi()
                MyProgress1.Visible = True
                Dim AllCount As Long = DataGridView1.RowCount - 1
                For i As Long = 0 To AllCount
                    Application.DoEvents()
                    MyProgress1.SetJinDu(i, AllCount)
                    Dim d As ShengFenDiQu = GetDiQu(i)
                    MyProgress1.SetNeiRong = "正在导入 - " & d.sheng & d.shi & d.xian & " ，第 " & i & "条，共计" & AllCount
                    If d.sheng <> "" Then
                        If ShengFenDiQuDBO.Isnothing(d.sheng, d.shi, d.xian) Then
                            ShengFenDiQuDBO.Editonedata(d)
                        Else
                            ShengFenDiQuDBO.Addonedata(d)
                        End If
                    End If
                Next
                MyProgress1.Visible = False
                Call New 提示("导入数据信息完毕.").ShowDialog()
            End If
        End If
        DataGridView1.DataSource = Nothing
        DataGridView1.Columns.Clear()
        ShuaXin()
    End Sub

    ''标题符合标准
    Private Function ExcelToDatabase() As Boolean
        Dim biaoti() As String = {"区域划分", "省", "市", "县"}
        If DataGridView1.ColumnCount < biaoti.Length Then Return False
        For i As Integer = 0 To biaoti.Length - 1
            If DataGridView1.Columns(i).HeaderText <> biaoti(i) Then Return False
        Next
        Return True
    End Function
#End Region
End Class

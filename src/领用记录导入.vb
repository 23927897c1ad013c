Public Class 领用记录导入

    Private Sub 领用记录导入_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.lingyongjiludaoru_mdi = False
    End Sub

    Private Sub 领用记录导入_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
    End Sub

    Private Sub 读取(ByVal path As String)
        If myExcel.DaoRuExcel(DataGridView1, path) Then Label4.Text = "共计：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dlg As New OpenFileDialog With {.Filter = "Excel文件(*.xls;*.xlsx)|*.xls;*.xlsx"}
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then 读取(dlg.FileName)
    End Sub

    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter
        e.Effect = If(e.Data.GetDataPresent(DataFormats.FileDrop), DragDropEffects.Move, DragDropEffects.None)
    End Sub

    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop
        Dim Filename() As String = e.Data.GetData(DataFormats.FileDrop, False)
        If Filename.Length = 1 Then 读取(Filename(0))
    End Sub

    ''标题符合标准
    Private Function ExcelToDatabase() As Boolean
        Dim biaoti() As String = {"序号", "领用日期", "使用日期", "单号", "客户名称", "是否使用"}
        Try
            For k As Integer = 0 To UBound(biaoti)
                If DataGridView1.Columns(k).HeaderText <> biaoti(k) Then Return False
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function GetMianDan(ByVal index As Long) As MianDanLingYong
        Dim m As New MianDanLingYong
        With DataGridView1.Rows(index)
            If IsDate(.Cells(1).Value) Then m.lingyongriqi = CDate(.Cells(1).Value).Date
            If IsDate(.Cells(2).Value) Then m.shiyongriqi = CDate(.Cells(2).Value).Date
            m.danhao = Trim(.Cells(3).Value & "")
            m.kehumingcheng = Trim(.Cells(4).Value & "")
            If Trim(.Cells(5).Value & "") <> "" Then m.shifoushiyong = Trim(.Cells(5).Value)
        End With
        Return m
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not ExcelToDatabase() Then
            Call New 提示("请选择领用记录格式的报表(序号,领用日期,使用日期,单号,客户名称,是否使用).").ShowDialog()
            Exit Sub
        End If
        Dim AllCount As Long = DataGridView1.RowCount - 1
        If AllCount <= 0 Then
            Call New 提示("没有数据，仅读取到标题.除去标题页没有数据.").ShowDialog()
            Exit Sub
        End If
        Dim fugai As Boolean = New 确认提示("正在加入进数据库，是否覆盖原有记录？").ShowDialog() = Windows.Forms.DialogResult.OK
        MyProgress1.SetLeiXing = 1
        MyProgress1.SetName = "正在导入Excel"
        MyProgress1.GengXinWeiZhi()
        MyProgress1.Visible = True
        For i As Long = 0 To AllCount - 1
            Application.DoEvents()
            MyProgress1.SetJinDu(i + 1, AllCount)
            Dim m As MianDanLingYong = GetMianDan(i)
            MyProgress1.SetNeiRong = "正在导入单号 - " & m.danhao & " ，第 " & i + 1 & "条，共计" & AllCount
            If m.danhao <> "" Then
                If Not MianDanLingYongDBO.Isnothing(m.danhao) Then
                    MianDanLingYongDBO.Addonedata(m)
                ElseIf fugai Then
                    MianDanLingYongDBO.Editonedata(m)
                End If
            End If
        Next
        MyProgress1.Visible = False
        DataGridView1.DataSource = Nothing
        Label4.Text = "共计：0"
        Call New 提示("导入数据信息完毕.").ShowDialog()
    End Sub

    Private Sub 领用记录导入_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

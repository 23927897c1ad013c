''' <summary>
''' Imports receipts from an Excel sheet (dropped on the grid or opened): new waybill numbers are
''' added, existing ones overwritten only after confirmation.
''' </summary>
Public Class 收件记录导入
    ''' <summary>The sheet's header, in the order of the ShouJianJiLu fields it fills.</summary>
    Private ReadOnly BiaoTou() As String = {"收件日期", "单号", "目的地", "目的地省份", "重量", "金额", "金额类型", "客户名称", "客户电话", "客户地址", "收件人姓名", "收件人电话", "收件人地址", "业务员姓名", "业务员工号", "备注"}

    Private Sub 收件记录导入_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shoujianjiludaoru_mdi = False
    End Sub

    Private Sub 收件记录导入_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
    End Sub

    Private Sub 收件记录导入_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then DaoRu(OpenFileDialog1.FileName)
    End Sub

    Private Sub DataGridView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub DataGridView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView1.DragDrop
        Dim Filename() As String = e.Data.GetData(DataFormats.FileDrop, False)
        If Filename.Length = 1 Then DaoRu(Filename(0))
    End Sub

    Friend Sub DaoRu(ByVal lujing As String)
        If Not myExcel.DaoRuExcel(DataGridView1, lujing) Then Exit Sub
        Dim AllCount As Long = DataGridView1.RowCount
        Label4.Text = "共计" & AllCount
        If Not ExcelToDatabase() Then
            Dim message As New 提示("请选择收件记录格式的报表（" & Label2.Text & "）.")
            message.ShowDialog()
        ElseIf AllCount = 0 Then
            Dim message As New 提示("没有数据，仅读取到标题.除去标题页没有数据.")
            message.ShowDialog()
        Else
            Dim message2 As New 确认提示("导入信息成功，正在加入进数据库，是否覆盖原有记录？")
            Dim fugai As Boolean = message2.ShowDialog() = Windows.Forms.DialogResult.OK
            Dim xinzeng As Long = 0, gengxin As Long = 0
            MyProgress1.SetLeiXing = 1
            MyProgress1.SetName = "正在导入Excel"
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            For i As Long = 0 To AllCount - 1
                Application.DoEvents()
                MyProgress1.SetJinDu(i, AllCount)
                Dim jilu As ShouJianJiLu = GetJiLu(i)
                MyProgress1.SetNeiRong = "正在导入单号 - " & jilu.danhao & " ，第 " & i + 1 & "条，共计" & AllCount
                If jilu.danhao <> "" Then
                    If jilu.kehumingcheng = "" Then jilu.kehumingcheng = MianDanLingYongDBO.GetKeHuName(jilu.danhao)
                    If ShouJianJiLuDBO.Isnothing(jilu.danhao) Then
                        If fugai AndAlso ShouJianJiLuDBO.Editonedata(jilu) Then gengxin += 1
                    ElseIf ShouJianJiLuDBO.Addonedata(jilu) Then
                        xinzeng += 1
                        收件记录录入.ShiYong(jilu)
                    End If
                End If
            Next
            MyProgress1.Visible = False
            Dim message1 As New 提示("导入数据信息完毕，新增" & xinzeng & "条，更新" & gengxin & "条.")
            message1.ShowDialog()
        End If
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        Label4.Text = "0"
    End Sub

    ''' <summary>At least 单号 to 客户名称; every column present must carry its header in order.</summary>
    Private Function ExcelToDatabase() As Boolean
        If DataGridView1.ColumnCount < 8 Then Return False
        For k As Integer = 0 To Math.Min(DataGridView1.ColumnCount, BiaoTou.Length) - 1
            If DataGridView1.Columns(k).HeaderText <> BiaoTou(k) Then Return False
        Next
        Return True
    End Function

    Private Function GetJiLu(ByVal index As Long) As ShouJianJiLu
        Dim v(BiaoTou.Length - 1) As String
        For k As Integer = 0 To Math.Min(DataGridView1.ColumnCount, BiaoTou.Length) - 1
            v(k) = Trim(Convert.ToString(DataGridView1.Rows(index).Cells(k).Value))
        Next
        Dim jilu As New ShouJianJiLu
        If IsDate(v(0)) Then jilu.shoujianriqi = CDate(v(0)).Date
        jilu.danhao = v(1)
        jilu.mudidi = v(2)
        jilu.mudidishengfen = v(3)
        If v(4) <> "" Then jilu.zhongliang = v(4)
        If v(5) <> "" Then jilu.jine = v(5)
        If v(6) <> "" Then jilu.jineleixing = v(6)
        jilu.kehumingcheng = v(7)
        jilu.kehudianhua = v(8)
        jilu.kehudizhi = v(9)
        jilu.shoujianrenmingcheng = v(10)
        jilu.shoujianrendianhua = v(11)
        jilu.shoujianrendizhi = v(12)
        jilu.yewuyuanxingming = v(13)
        jilu.yewuyuangonghao = v(14)
        jilu.beizhu = v(15)
        Return jilu
    End Function
End Class

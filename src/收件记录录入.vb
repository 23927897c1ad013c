''' <summary>
''' Enters receipts by hand: a new waybill number is added, an existing one is overwritten after
''' confirmation. Lists the receipts of a date range; a clicked row is loaded into the fields.
''' </summary>
Public Class 收件记录录入
    Dim shengfenming() As String
    Dim names() As String
    Dim kehuOK As Boolean

    Private Sub 收件记录录入_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shoujianjiluluru_mdi = False
    End Sub

    Private Sub 收件记录录入_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        DateTimePicker2.Value = Today.AddDays(1 - Today.Day)
        DateTimePicker3.Value = Today
        Button2_Click(Nothing, Nothing)
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        kehuOK = KeHuXinXiDBO.GetOneVal(names)
        ShengFenDiQuDBO.GetOneVal(shengfenming)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        收件信息编辑.TianChong(TextBox9, names, kehuOK)
        收件信息编辑.TianChong(TextBox5, shengfenming, e.Error Is Nothing)
        Button3_Click(Nothing, Nothing)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not BackgroundWorker2.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "正在查询数据..."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Me.Invoke(New EventHandler(AddressOf ShowTableData), ShouJianJiLuDBO.GetAllTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub ShowTableData(ByVal _datatable As DataTable, ByVal e As EventArgs)
        DataGridView1.DataSource = _datatable
        Label4.Text = "总行数：" & DataGridView1.RowCount
    End Sub

    ''' <summary>The entry fields by grid column (ShouJianJilu, SELECT *); Nothing where no field.</summary>
    Private Function ZiDuan() As Control()
        Return {Nothing, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16, Nothing, Nothing, Nothing, TextBox20}
    End Function

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Dim hang As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        Dim zd() As Control = ZiDuan()
        For k As Integer = 2 To 19
            If zd(k) IsNot Nothing Then zd(k).Text = Convert.ToString(hang.Cells(k).Value)
        Next
        TextBox2.Value = hang.Cells(1).Value
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim xin As New ShouJianJiLu
        For Each c As Control In ZiDuan()
            If c IsNot Nothing Then c.Text = ""
            If TypeOf c Is ComboBox Then CType(c, ComboBox).SelectedIndex = -1
        Next
        TextBox2.Value = xin.shoujianriqi
        TextBox6.Text = xin.zhongliang
        TextBox7.Text = xin.jine
        TextBox8.Text = xin.jineleixing
    End Sub

    Private Function 得到一个ShouJianJiLu对象() As ShouJianJiLu
        Dim danju As New ShouJianJiLu
        danju.shoujianriqi = TextBox2.Value.Date
        danju.danhao = Trim(TextBox3.Text)
        danju.mudidi = TextBox4.Text
        danju.mudidishengfen = TextBox5.Text
        danju.zhongliang = Val(TextBox6.Text)
        danju.jine = Val(TextBox7.Text)
        danju.jineleixing = TextBox8.Text
        danju.kehumingcheng = TextBox9.Text
        danju.kehudianhua = TextBox10.Text
        danju.kehudizhi = TextBox11.Text
        danju.shoujianrenmingcheng = TextBox12.Text
        danju.shoujianrendianhua = TextBox13.Text
        danju.shoujianrendizhi = TextBox14.Text
        danju.yewuyuanxingming = TextBox15.Text
        danju.yewuyuangonghao = TextBox16.Text
        danju.beizhu = TextBox20.Text
        Return danju
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Trim(TextBox3.Text) = "" Or TextBox4.Text = "" Or TextBox6.Text = "" Or TextBox9.Text = "" Then
            Dim tishi As New 提示("单号、目的地、重量和客户名称不能为空。", "提示")
            tishi.ShowDialog()
            Exit Sub
        End If
        Dim jilu As ShouJianJiLu = 得到一个ShouJianJiLu对象()
        Dim ok As Boolean
        If ShouJianJiLuDBO.Isnothing(jilu.danhao) Then
            Dim queren As New 确认提示("单号" & jilu.danhao & "已存在，是否覆盖原有记录？", "保存")
            If queren.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            ok = ShouJianJiLuDBO.Editonedata(jilu)
        Else
            ok = ShouJianJiLuDBO.Addonedata(jilu)
            If ok Then ShiYong(jilu)
        End If
        Dim tishiform As New 提示(If(ok, "保存收件记录成功！", "保存收件记录失败，请检查数据库文件。"), "提示")
        tishiform.ShowDialog()
        If ok Then
            Button2_Click(Nothing, Nothing)
            Button3_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>Marks the receipt's waybill used where the waybill register holds it.</summary>
    Friend Shared Sub ShiYong(ByVal jilu As ShouJianJiLu)
        If Not MianDanLingYongDBO.Isnothing(jilu.danhao) Then Exit Sub
        Dim miandan As New MianDanLingYong
        miandan.danhao = jilu.danhao
        miandan.shiyongriqi = jilu.shoujianriqi.Date
        miandan.shifoushiyong = "已使用"
        MianDanYiShiYongDBO.ShiYongMianDan(miandan)
    End Sub

    Private Sub TextBox3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Leave
        If TextBox9.Text = "" And Trim(TextBox3.Text) <> "" Then TextBox9.Text = MianDanLingYongDBO.GetKeHuName(Trim(TextBox3.Text))
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        Dim danju As KeHuXinXi = KeHuXinXiDBO.GetOneKeHuXinXi(TextBox9.Text)
        If danju.kehumingcheng <> "" Then
            TextBox10.Text = danju.lianxidianhua
            TextBox11.Text = danju.kehudizhi
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Dim tishi As New 提示("请选择要删除的行。", "提示")
            tishi.ShowDialog()
            Exit Sub
        End If
        Dim danhao As String = Convert.ToString(DataGridView1.CurrentRow.Cells(2).Value)
        Dim queren As New 确认提示("你是否确认要删除单号为" & danhao & "的数据。", "删除")
        If queren.ShowDialog = Windows.Forms.DialogResult.OK Then
            If ShouJianJiLuDBO.DeleteOneDanHao(danhao) Then
                Dim hang As DataRowView = DataGridView1.CurrentRow.DataBoundItem
                DataGridView1.CurrentCell = Nothing
                hang.Delete()
                hang.Row.AcceptChanges()
                Label4.Text = "总行数：" & DataGridView1.RowCount
            Else
                Dim tishi As New 提示("删除数据失败，请检查数据库文件。", "提示")
                tishi.ShowDialog()
            End If
        End If
    End Sub

    Private Sub 收件记录录入_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

''' <summary>The 首重续重 template (首重续重模板) that 制作模板 of 首重续重计价表 copies into a template name; fields labelled as 首重续重计价表.</summary>
Public Class 首重续重计价模板
    Private strMuDiDi() As String
    Private KeYiZhiXing As Boolean
    Private dt As DataTable

    Private Sub 首重续重计价模板_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shouzhongxuzhongmoban_mdi = False
    End Sub

    Private Sub 首重续重计价模板_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        JiaZai()
    End Sub

    Private Sub 首重续重计价模板_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

    Private Sub JiaZai()
        If Not BackgroundWorker1.IsBusy Then
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "模板数据加载中，请稍等."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        dt = ShouZhongXuZhongMoBanDBO.GetAllTableData()
        KeYiZhiXing = ShouZhongXuZhongMoBanDBO.GetOneVal(strMuDiDi)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        MyProgress1.Visible = False
        DataGridView1.DataSource = dt
        Label4.Text = "共计" & DataGridView1.RowCount - 1
        For Each h As String In {"首重|首重价格", "续重|续重价格", "首重运费|首重重量", "续重运费|续重重量", "系数重量kg|细分重量", "系数金额|细分金额"}
            If DataGridView1.Columns.Contains(Split(h, "|")(0)) Then DataGridView1.Columns(Split(h, "|")(0)).HeaderText = Split(h, "|")(1)
        Next
        TextBox2.Items.Clear()
        If KeYiZhiXing Then TextBox2.Items.AddRange(strMuDiDi)
    End Sub

    Private Function GetCustomer() As ShouZhongXuZhong
        Dim c As New ShouZhongXuZhong
        c.mudidi = TextBox2.Text
        c.shouzhong = Val(TextBox3.Text)
        c.xuzhong = Val(TextBox4.Text)
        c.shouzhongzhi = Val(TextBox5.Text)
        c.xuzhongzhi = Val(TextBox6.Text)
        c.xifenzhongliang = Val(TextBox7.Text)
        c.xifenjine = Val(TextBox8.Text)
        c.xuhao = Val(TextBox9.Text)
        Return c
    End Function

    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentCell Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        TextBox2.Text = r.Cells("目的地").Value & ""
        TextBox3.Text = r.Cells("首重").Value & ""
        TextBox4.Text = r.Cells("续重").Value & ""
        TextBox5.Text = r.Cells("首重运费").Value & ""
        TextBox6.Text = r.Cells("续重运费").Value & ""
        TextBox7.Text = r.Cells("系数重量kg").Value & ""
        TextBox8.Text = r.Cells("系数金额").Value & ""
        TextBox9.Text = r.Cells("序号").Value & ""
    End Sub

    Private Sub ShuZi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress
        Dim t As String = sender.Text
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or (e.KeyChar = "." And t <> "" And InStr(t, ".") = 0))
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim c As ShouZhongXuZhong = GetCustomer()
        If c.mudidi = "" Then
            Call New 提示("请保证目的地不为空.").ShowDialog()
        ElseIf ShouZhongXuZhongMoBanDBO.Isnothing(c.mudidi) Then
            Call New 提示("模板信息已经存在,不可重复增加.").ShowDialog()
        ElseIf ShouZhongXuZhongMoBanDBO.Addonedata(c) Then
            JiaZai()
            Call New 提示("新增模板信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ShouZhongXuZhongMoBanDBO.Editonedata1(GetCustomer()) Then
            JiaZai()
            Call New 提示("修改模板信息成功.").ShowDialog()
        Else
            Call New 提示("修改模板信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ShouZhongXuZhongMoBanDBO.Isnothing(TextBox2.Text) AndAlso ShouZhongXuZhongMoBanDBO.DeleteOneDanHao(TextBox2.Text) Then
            JiaZai()
            Call New 提示("删除模板信息成功.").ShowDialog()
        Else
            Call New 提示("没有指定删除信息.").ShowDialog()
        End If
    End Sub

End Class

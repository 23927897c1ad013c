''' <summary>The 实重 template (石重模板) that 制作模板 of 实重计价表 copies into a template name.</summary>
Public Class 实重计价表模板
    Private strMuDiDi() As String
    Private KeYiZhiXing As Boolean
    Private dt As DataTable

    Private Sub 实重计价表模板_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shizhongjijiabiaomoban_mdi = False
    End Sub

    Private Sub 实重计价表模板_Load(sender As Object, e As EventArgs) Handles Me.Load
        MyProgress1.Setobject(Panel4)
        JiaZai()
    End Sub

    Private Sub 实重计价表模板_Resize(sender As Object, e As EventArgs) Handles Me.Resize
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
        dt = ShiZhongMoBanDBO.GetAllTableData()
        KeYiZhiXing = ShiZhongMoBanDBO.GetOneVal(strMuDiDi)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        MyProgress1.Visible = False
        DataGridView1.DataSource = dt
        Label4.Text = "共计" & DataGridView1.RowCount - 1
        For Each h As String In {"金额|基本价格", "固定节|固定价格", "最大手费|最低收费"}
            If DataGridView1.Columns.Contains(Split(h, "|")(0)) Then DataGridView1.Columns(Split(h, "|")(0)).HeaderText = Split(h, "|")(1)
        Next
        TextBox2.Items.Clear()
        If KeYiZhiXing Then TextBox2.Items.AddRange(strMuDiDi)
    End Sub

    Private Function GetCustomer() As ShiZhong
        Dim c As New ShiZhong
        c.mudidi = TextBox2.Text
        c.jine = Val(TextBox3.Text)
        c.gudingjie = Val(TextBox4.Text)
        c.zuidingshoufei = Val(TextBox5.Text)
        c.xuhao = Val(TextBox6.Text)
        Return c
    End Function

    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        If DataGridView1.CurrentCell Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        TextBox2.Text = r.Cells("目的地").Value & ""
        TextBox3.Text = r.Cells("金额").Value & ""
        TextBox4.Text = r.Cells("固定节").Value & ""
        TextBox5.Text = r.Cells("最大手费").Value & ""
        TextBox6.Text = r.Cells("序号").Value & ""
    End Sub

    Private Sub ShuZi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress
        Dim t As String = sender.Text
        e.Handled = Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or (e.KeyChar = "." And t <> "" And InStr(t, ".") = 0))
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim c As ShiZhong = GetCustomer()
        If c.mudidi = "" Then
            Call New 提示("请保证目的地不为空.").ShowDialog()
        ElseIf ShiZhongMoBanDBO.Isnothing(c.mudidi) Then
            Call New 提示("模板信息已经存在,不可重复增加.").ShowDialog()
        ElseIf ShiZhongMoBanDBO.Addonedata(c) Then
            JiaZai()
            Call New 提示("新增模板信息成功.").ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ShiZhongMoBanDBO.Editonedata1(GetCustomer()) Then
            JiaZai()
            Call New 提示("修改模板信息成功.").ShowDialog()
        Else
            Call New 提示("修改模板信息失败.").ShowDialog()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ShiZhongMoBanDBO.Isnothing(TextBox2.Text) AndAlso ShiZhongMoBanDBO.DeleteOneDanHao(TextBox2.Text) Then
            JiaZai()
            Call New 提示("删除模板信息成功.").ShowDialog()
        Else
            Call New 提示("没有指定删除信息.").ShowDialog()
        End If
    End Sub

End Class

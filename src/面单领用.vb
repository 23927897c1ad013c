Public Class 面单领用
    Dim kehu() As String
    Dim _chazhao As Boolean
    Dim _kehu As String

    Private Sub 面单领用_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.miandanlingyong_mdi = False
    End Sub

    Private Sub 面单领用_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProgress1.Setobject(Panel3)
        Dim dd As Date = Format(DateTimePicker2.Value, "yyyy-MM-dd")
        DateTimePicker2.Value = dd & " 00:00:00"
        DateTimePicker3.Value = dd & " 23:59:59"
        Button3_Click(Nothing, Nothing)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If BackgroundWorker1.IsBusy = False Then
            ReDim kehu(0)
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "请稍后...."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        _chazhao = KeHuXinXiDBO.GetOneVal(kehu)
        Me.Invoke(New EventHandler(AddressOf 插入数据), MianDanLingYongDBO.GetAllTableData(DateTimePicker2, DateTimePicker3), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If _chazhao = True Then
            ListView1.Items.Clear()
            Dim t As String = ComboBox1.Text
            ComboBox1.Items.Clear()
            ComboBox1.Items.AddRange(kehu)
            ComboBox1.Text = t
            For i As Long = 0 To UBound(kehu)
                ListView1.Items.Add(New ListViewItem({kehu(i), CStr(MianDanLingYongDBO.GetKeHuPiaoShu(kehu(i), DateTimePicker2, DateTimePicker3))}))
            Next
        End If
        MyProgress1.Visible = False
    End Sub

    Private Sub 插入数据(ByVal dt As DataTable, ByVal e As EventArgs)
        DataGridView1.DataSource = dt
        Label4.Text = "共计：" & DataGridView1.RowCount - 1
    End Sub

    Private Sub ListView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 AndAlso BackgroundWorker2.IsBusy = False Then
            _kehu = ListView1.SelectedItems(0).SubItems(0).Text
            MyProgress1.SetLeiXing = 0
            MyProgress1.SetNeiRong = "请稍后...."
            MyProgress1.GengXinWeiZhi()
            MyProgress1.Visible = True
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        Me.Invoke(New EventHandler(AddressOf 插入数据), MianDanLingYongDBO.GetAllTableData(DateTimePicker2, DateTimePicker3, _kehu), EventArgs.Empty)
    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        MyProgress1.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        myExcel.DaoChuExcel(DataGridView1, "面单领用")
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 OrElse DataGridView1.Rows(e.RowIndex).IsNewRow Then Exit Sub
        With DataGridView1.Rows(e.RowIndex)
            DateTimePicker1.Value = .Cells(1).Value
            TextBox1.Text = .Cells(3).Value
            ComboBox1.Text = .Cells(4).Value
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim m As New MianDanLingYong
        m.lingyongriqi = Format(DateTimePicker1.Value, "yyyy-MM-dd")
        m.danhao = Trim(TextBox1.Text)
        m.kehumingcheng = Trim(ComboBox1.Text)
        If m.danhao = "" Or m.kehumingcheng = "" Then
            Call New 提示("单号和客户名称不能为空.").ShowDialog()
        ElseIf MianDanLingYongDBO.Isnothing(m.danhao) Then
            Call New 提示("此单号已经领用,不可重复增加.").ShowDialog()
        Else
            MianDanLingYongDBO.Addonedata(m)
            Button3.PerformClick()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim r As DataGridViewRow = DataGridView1.CurrentRow
        If r Is Nothing OrElse r.IsNewRow OrElse CStr(r.Cells(3).Value) <> Trim(TextBox1.Text) Then
            Call New 提示("请先在表格中选择要修改的面单.").ShowDialog()
            Exit Sub
        End If
        Dim m As New MianDanLingYong
        m.lingyongriqi = Format(DateTimePicker1.Value, "yyyy-MM-dd")
        m.shiyongriqi = r.Cells(2).Value
        m.danhao = r.Cells(3).Value
        m.kehumingcheng = Trim(ComboBox1.Text)
        m.shifoushiyong = r.Cells(5).Value
        MianDanLingYongDBO.Editonedata(m)
        Button3.PerformClick()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not MianDanLingYongDBO.Isnothing(Trim(TextBox1.Text)) Then
            Call New 提示("未发现此单号.").ShowDialog()
        ElseIf New 确认提示("确实要删除单号 " & Trim(TextBox1.Text) & " 吗？").ShowDialog = Windows.Forms.DialogResult.OK Then
            MianDanLingYongDBO.DeleteOneData(Trim(TextBox1.Text))
            Button3.PerformClick()
        End If
    End Sub

    Private Sub 面单领用_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub
End Class

''' <summary>
''' Shows one receipt of a 运费计算 grid row, saves it by xuhao and writes the row back to the grid.
''' </summary>
Public Class 收件信息编辑
    Dim shengfenming() As String
    Dim names() As String
    Dim kehuOK As Boolean
    Dim mydataguan As ShouJianJiLu
    Dim myformguan As 运费计算
    Dim myweizhi As Long

    Public Sub New(ByVal jilu As ShouJianJiLu, ByVal owner As Form, ByVal weizhi As Long)
        InitializeComponent()
        mydataguan = jilu
        myformguan = owner
        myweizhi = weizhi
    End Sub

    Private Sub 收件信息编辑_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        得到显示数据(mydataguan)
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        kehuOK = KeHuXinXiDBO.GetOneVal(names)
        ShengFenDiQuDBO.GetOneVal(shengfenming)
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        TianChong(TextBox9, names, kehuOK)
        TianChong(TextBox5, shengfenming, e.Error Is Nothing)
    End Sub

    ''' <summary>Fills a combo's list and keeps its text.</summary>
    Friend Shared Sub TianChong(ByVal combo As ComboBox, ByVal list() As String, ByVal ok As Boolean)
        If Not ok Then Exit Sub
        Dim text As String = combo.Text
        combo.Items.Clear()
        combo.Items.AddRange(list)
        combo.Text = text
    End Sub

    Private Sub 得到显示数据(ByVal jilu As ShouJianJiLu)
        TextBox1.Text = jilu.xuhao
        TextBox2.Value = jilu.shoujianriqi
        TextBox3.Text = jilu.danhao
        TextBox4.Text = jilu.mudidi
        TextBox5.Text = jilu.mudidishengfen
        TextBox6.Text = jilu.zhongliang
        TextBox7.Text = jilu.jine
        TextBox8.Text = jilu.jineleixing
        TextBox9.Text = jilu.kehumingcheng
        TextBox10.Text = jilu.kehudianhua
        TextBox11.Text = jilu.kehudizhi
        TextBox12.Text = jilu.shoujianrenmingcheng
        TextBox13.Text = jilu.shoujianrendianhua
        TextBox14.Text = jilu.shoujianrendizhi
        TextBox15.Text = jilu.yewuyuanxingming
        TextBox16.Text = jilu.yewuyuangonghao
        TextBox17.Text = jilu.shifoushengchengzd
        TextBox18.Value = jilu.shengchengzdriqi
        TextBox19.Text = jilu.zhangdanhaoma
        TextBox20.Text = jilu.beizhu
    End Sub

    Private Function 得到一个ShouJianJiLu对象() As ShouJianJiLu
        Dim danju As New ShouJianJiLu
        danju.xuhao = Val(TextBox1.Text)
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
        danju.shifoushengchengzd = TextBox17.Text
        danju.shengchengzdriqi = TextBox18.Value.Date
        danju.zhangdanhaoma = TextBox19.Text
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
        If YunFeiJiSuanDBO.Editonedata1(jilu) Then
            ' The cell indexes 0 to 19 follow the grid's columns (ShouJianJilu, SELECT *).
            Dim zhi() As Object = {jilu.xuhao, jilu.shoujianriqi, jilu.danhao, jilu.mudidi, jilu.mudidishengfen, jilu.zhongliang, jilu.jine, jilu.jineleixing, jilu.kehumingcheng, jilu.kehudianhua,
                jilu.kehudizhi, jilu.shoujianrenmingcheng, jilu.shoujianrendianhua, jilu.shoujianrendizhi, jilu.yewuyuanxingming, jilu.yewuyuangonghao, jilu.shifoushengchengzd, jilu.shengchengzdriqi, jilu.zhangdanhaoma, jilu.beizhu}
            For k As Integer = 0 To 19
                myformguan.DataGridView1.Rows(myweizhi).Cells(k).Value = zhi(k)
            Next
            Dim mytishi As New 提示("修改收件信息成功！", "提示")
            mytishi.ShowDialog()
            Close()
        Else
            Dim mytishi As New 提示("修改收件信息失败！", "提示")
            mytishi.ShowDialog()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        Dim danju As KeHuXinXi = KeHuXinXiDBO.GetOneKeHuXinXi(TextBox9.Text)
        If danju.kehumingcheng <> "" Then
            TextBox10.Text = danju.lianxidianhua
            TextBox11.Text = danju.kehudizhi
        End If
    End Sub
End Class

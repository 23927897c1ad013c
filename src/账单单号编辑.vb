' Edits one ShouJianJiLu record in a form. The constructor keeps the record, the calling 账单核对 form
' and a grid row index. Load copies the record into the controls and starts a background worker
' that fetches customer names and province names for two drop-down lists. Saving rebuilds a record
' from the controls, writes it through YunFeiJiSuanDBO and copies it into the parent's grid row.
' If CheckBox1 is ticked, it also passes the change in amount to KeHuYueJieKuanDBO.
Imports CreatingData_kdczy

Public Class 账单单号编辑
    ''' <summary>
    ''' Filled by the background worker and read in 得到数据 only when shengfenOK is True; names works
    ''' the same way with kehuOK.
    ''' </summary>
    Dim shengfenming() As String
    Dim names() As String
    Dim kehuOK As Boolean
    Dim shengfenOK As Boolean
    ''' <summary>
    ''' Amount as last saved, parsed with Val. Each save that posts an amount change sends the
    ''' difference from this value, then moves it forward.
    ''' </summary>
    Dim xinguan As Double
    Dim mydataguan As ShouJianJiLu
    Dim myformguan As 账单核对
    ''' <summary>
    ''' Index of the row in myformguan.DataGridView1 that shows this record. It is overwritten in
    ''' place after a successful save.
    ''' </summary>
    Dim myweizhi As Long
    Public Sub New(ByVal mydata As ShouJianJiLu, ByVal myform As Form, ByVal weizhi As Long)


        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        myformguan = myform
        mydataguan = mydata
        myweizhi = weizhi
        ' Example: if jine holds "100", the baseline starts at 100 before any save.
        xinguan = Val(mydataguan.jine)

    End Sub
    Private Sub 账单单号编辑_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        得到显示数据(mydataguan)
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        ' RunWorkerAsync throws if the worker is already running, so it is started only when idle.
        If BackgroundWorker1.IsBusy <> True Then
            BackgroundWorker1.RunWorkerAsync()
        End If

    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Runs on the worker thread, so it only fills fields and flags. The combo boxes are filled
        ' later in RunWorkerCompleted, which runs on the UI thread.
        kehuOK = KeHuXinXiDBO.GetOneVal(names)
        shengfenOK = ShengFenDiQuDBO.GetOneVal(shengfenming)

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        得到数据()
    End Sub
    Private Sub 得到数据()
        ' If an array was never filled, UBound raises an error. That statement is skipped and the
        ' list keeps its old items.
        On Error Resume Next
        If shengfenOK = True Then
            TextBox5.Items.Clear()
            For i As Long = 0 To UBound(shengfenming)
                TextBox5.Items.Add(shengfenming(i))
            Next
        End If
        If kehuOK = True Then
            TextBox9.Items.Clear()
            For i As Long = 0 To UBound(names)
                TextBox9.Items.Add(names(i))
            Next
        End If
    End Sub

   
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()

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
        danju.xuhao = TextBox1.Text
        danju.shoujianriqi = TextBox2.Value
        danju.danhao = TextBox3.Text
        danju.mudidi = TextBox4.Text
        danju.mudidishengfen = TextBox5.Text
        ' Val reads the leading number and ignores the rest, so "12.5kg" gives 12.5 and empty text
        ' gives 0.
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
        danju.shengchengzdriqi = TextBox18.Value
        danju.zhangdanhaoma = TextBox19.Text
        danju.beizhu = TextBox20.Text
        Return danju
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim duixiang As ShouJianJiLu = 得到一个ShouJianJiLu对象()

        ' The grid row and the amount posting are updated only after the database edit reports
        ' success.
        If YunFeiJiSuanDBO.Editonedata1(duixiang) = True Then

            myformguan中更改显示数据(duixiang)
            ' Both conditions are evaluated. The posting happens only when the box is ticked and
            ' the amount differs from the last saved amount.
            If CheckBox1.Checked = True And xinguan <> Val(TextBox7.Text) Then
                KeHuYueJieKuanDBO.Editonedata_YueJieKuanJinE(mydataguan.yjkzhangdanhaoma, Val(TextBox7.Text) - xinguan)
                xinguan = Val(TextBox7.Text)
            End If
            Dim mytishi As New 提示("修改账单信息成功！", "")
            mytishi.ShowDialog()
        Else
            Dim mytishi As New 提示("修改账单信息失败！", "")
            mytishi.ShowDialog()
        End If
    End Sub
    Private Sub myformguan中更改显示数据(ByVal jilu As ShouJianJiLu)
        ' Cells 0–19 follow the field order used in 得到显示数据, so the parent grid's columns must stay
        ' in this order.
        myformguan.DataGridView1.Rows(myweizhi).Cells(0).Value = jilu.xuhao
        myformguan.DataGridView1.Rows(myweizhi).Cells(1).Value = jilu.shoujianriqi
        myformguan.DataGridView1.Rows(myweizhi).Cells(2).Value = jilu.danhao
        myformguan.DataGridView1.Rows(myweizhi).Cells(3).Value = jilu.mudidi
        myformguan.DataGridView1.Rows(myweizhi).Cells(4).Value = jilu.mudidishengfen
        myformguan.DataGridView1.Rows(myweizhi).Cells(5).Value = jilu.zhongliang
        myformguan.DataGridView1.Rows(myweizhi).Cells(6).Value = jilu.jine
        myformguan.DataGridView1.Rows(myweizhi).Cells(7).Value = jilu.jineleixing
        myformguan.DataGridView1.Rows(myweizhi).Cells(8).Value = jilu.kehumingcheng
        myformguan.DataGridView1.Rows(myweizhi).Cells(9).Value = jilu.kehudianhua
        myformguan.DataGridView1.Rows(myweizhi).Cells(10).Value = jilu.kehudizhi
        myformguan.DataGridView1.Rows(myweizhi).Cells(11).Value = jilu.shoujianrenmingcheng
        myformguan.DataGridView1.Rows(myweizhi).Cells(12).Value = jilu.shoujianrendianhua
        myformguan.DataGridView1.Rows(myweizhi).Cells(13).Value = jilu.shoujianrendizhi
        myformguan.DataGridView1.Rows(myweizhi).Cells(14).Value = jilu.yewuyuanxingming
        myformguan.DataGridView1.Rows(myweizhi).Cells(15).Value = jilu.yewuyuangonghao
        myformguan.DataGridView1.Rows(myweizhi).Cells(16).Value = jilu.shifoushengchengzd
        myformguan.DataGridView1.Rows(myweizhi).Cells(17).Value = jilu.shengchengzdriqi
        myformguan.DataGridView1.Rows(myweizhi).Cells(18).Value = jilu.zhangdanhaoma
        myformguan.DataGridView1.Rows(myweizhi).Cells(19).Value = jilu.beizhu
    End Sub


    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        Dim danju As New KeHuXinXi

        ' Runs on every text change, including each keystroke and the load-time assignment.
        danju = KeHuXinXiDBO.GetOneKeHuXinXi(TextBox9.Text)
        ' An empty kehumingcheng means no match, and the phone and address are then left as they
        ' are.
        If danju.kehumingcheng <> "" Then
            TextBox10.Text = danju.lianxidianhua
            TextBox11.Text = danju.kehudizhi
        End If
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress

        ' Only digits, Backspace and "." get through; e.Handled = True drops any other key.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "." Then

            ' A second decimal point is rejected anywhere in the text.
            If e.KeyChar = "." And InStr(TextBox7.Text, ".") > 0 Then
                e.Handled = True
                Return
            End If
            If e.KeyChar = "." Then
                ' A leading "." is refused, so the text never starts with a point.
                If TextBox7.Text.Length > 0 Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            Else
                ' Example: with text "0", another "0" is blocked, but "." still gives "0.". The
                ' check looks at the whole text, not the caret position.
                If TextBox7.Text = "0" And e.KeyChar = "0" Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            End If
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress

        ' Same filtering rules as TextBox7_KeyPress, applied to the weight field.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Or e.KeyChar = "." Then
            If e.KeyChar = "." And InStr(TextBox6.Text, ".") > 0 Then
                e.Handled = True
                Return
            End If
            If e.KeyChar = "." Then
                If TextBox6.Text.Length > 0 Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            Else
                If TextBox6.Text = "0" And e.KeyChar = "0" Then
                    e.Handled = True
                Else
                    e.Handled = False
                End If
            End If
        Else
            e.Handled = True
        End If
    End Sub
End Class

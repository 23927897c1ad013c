''' <summary>
''' A dialog that shows one customer month-end payment record and, in edit mode, writes the changed
''' values back to the database and into the matching row of the grid on the opening form. The
''' constructor stores the record, the row index and the owner form, fills the controls through 数据显示
''' and sets the mode. On a button click, shujuzhuanhua copies the controls into a separate record
''' object. That object is checked for existence, saved through KeHuYueJieKuanDBO, and then pushed
''' into the owner's grid row by 表格数据更改. Three KeyPress handlers keep the amount boxes to unsigned
''' decimal text.
''' </summary>
Public Class 客户月结款修改
    ''' <summary>
    ''' Row index in the owner's DataGridView1 that this record came from; 表格数据更改 writes back to
    ''' this exact row, so it must still point at the same record when the save succeeds.
    ''' </summary>
    Private weizhi As Long
    ''' <summary>
    ''' Record passed in by the caller; it fills the controls and supplies the three fields the form
    ''' does not show.
    ''' </summary>
    Private mydata As KeHuYueJieKuan
    ''' <summary>
    ''' Edited copy built on each click; the same instance is overwritten every time, so the
    ''' caller's record is never changed here.
    ''' </summary>
    Private data As New KeHuYueJieKuan

    ''' <summary>
    ''' Mode chosen by the caller: 1 edits and saves, 3 only shows details and closes, 0 and 2 leave
    ''' the button without effect.
    ''' </summary>
    Private xuanze As Long
    ''' <summary>
    ''' Assigned from a plain Form, so the conversion happens at run time and throws
    ''' InvalidCastException if the caller passes any other form type.
    ''' </summary>
    Private weiyiyuejiekuan As 月结款核对
    Private Sub 客户月结款修改_Load(ByVal sender As Object, _
                                                  ByVal e As System.EventArgs) _
                                                  Handles MyBase.Load
        Me.FormBorderStyle = FormBorderStyle.FixedSingle ' 边框样式
    End Sub

    Public Sub New(ByVal leixing As Long, ByVal weizhi As Long, ByVal mydata As KeHuYueJieKuan, ByVal myform As Form)
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        Me.weizhi = weizhi
        Me.mydata = mydata
        Me.weiyiyuejiekuan = myform
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        数据显示()


        Me.xuanze = leixing
        ' Only modes 1 and 3 relabel the window and button; modes 0 and 2 keep the designer text.
        Select Case leixing
            Case 0
                Exit Sub
            Case 1
                Me.Text = "修改"
                Button1.Text = "修改"
            Case 2
                Exit Sub
            Case 3
                Me.Text = "详细信息"
                Button1.Text = "关闭"
        End Select

    End Sub
    '针对当前修改完毕的 对象 进行赋值
    Private Sub shujuzhuanhua()

        data.xuhao = TextBox1.Text
        data.zhangmuyuefen = TextBox2.Text
        data.kuhumingcheng = TextBox3.Text
        data.qishiriqi = DateTimePicker3.Value
        data.jieshuriqi = DateTimePicker1.Value
        data.zhifuleixing = TextBox6.Text
        ' Val reads leading numeric characters and stops at the first other one, so an empty box
        ' becomes 0 and "12.5" becomes 12.5.
        data.zhangmianjine = Val(TextBox7.Text)
        data.heduijinge = Val(TextBox8.Text)
        data.dayinfapiaoshijian = DateTimePicker2.Value
        data.fapiaosongchuren = TextBox10.Text
        data.fapiaoquerenjieshou = TextBox11.Text
        data.yujizhifushijian = DateTimePicker4.Value
        data.kehuzhifujine = Val(TextBox13.Text)
        data.kehuzhifushijian = DateTimePicker5.Value
        data.shifouwanjie = TextBox15.Text
        data.beizhu = TextBox17.Text
        data.fuzeyewuyuan = TextBox16.Text
        ' These three values have no control on the form, so they are carried over unchanged from
        ' the original record to keep the update from clearing them.
        data.caozuogonghao = mydata.caozuogonghao
        data.caozuoshijian = mydata.caozuoshijian
        data.yuejiekuanzhangdanhaoma = mydata.yuejiekuanzhangdanhaoma

    End Sub

    Private Sub 数据显示()
        TextBox1.Text = mydata.xuhao
        TextBox2.Text = mydata.zhangmuyuefen
        TextBox3.Text = mydata.kuhumingcheng
        DateTimePicker3.Value = mydata.qishiriqi
        DateTimePicker1.Value = mydata.jieshuriqi
        TextBox6.Text = mydata.zhifuleixing
        TextBox7.Text = mydata.zhangmianjine
        TextBox8.Text = mydata.heduijinge
        DateTimePicker2.Value = mydata.dayinfapiaoshijian
        TextBox10.Text = mydata.fapiaosongchuren
        TextBox11.Text = mydata.fapiaoquerenjieshou
        DateTimePicker4.Value = mydata.yujizhifushijian
        TextBox13.Text = mydata.kehuzhifujine
        DateTimePicker5.Value = mydata.kehuzhifushijian
        TextBox15.Text = mydata.shifouwanjie
        TextBox17.Text = mydata.beizhu
        TextBox16.Text = mydata.fuzeyewuyuan
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case xuanze
            Case 0
                Return
            Case 1
                shujuzhuanhua()

                ' The record is looked up by month and customer name taken from the edited text,
                ' so changing either box makes the lookup miss and stops the save with a not-found
                ' message.
                If Not KeHuYueJieKuanDBO.Isnothing(data.zhangmuyuefen, data.kuhumingcheng) Then
                    Dim b As New 提示("该月结款记录不存在", "关闭")
                    b.ShowDialog()
                    Return
                End If
                ' The grid row is only touched after the database reports success, so on failure
                ' the grid still matches what is stored.
                If KeHuYueJieKuanDBO.Editonedata(data) Then
                    表格数据更改(data)
                    Dim b As New 提示("更改成功", "关闭")
                    b.ShowDialog()
                Else

                    Dim b As New 提示("更改失败,请检查数据库", "关闭")

                    b.ShowDialog()
                End If
            Case 2
                Exit Sub
            Case 3
                ' Details mode uses the single button as a close button.
                Close()

        End Select
    End Sub

    ''' <summary>
    ''' Copies the edited record into the owner's grid row weizhi so the list shows the change
    ''' without reloading; the parameter shadows the field, and the caller passes the edited copy,
    ''' not the original.
    ''' </summary>
    Private Sub 表格数据更改(ByVal mydata As KeHuYueJieKuan)

        ' Cell indexes 0 to 15 must follow the owner grid's column order.
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(0).Value = mydata.xuhao
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(1).Value = mydata.zhangmuyuefen
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(2).Value = mydata.kuhumingcheng
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(3).Value = mydata.qishiriqi
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(4).Value = mydata.jieshuriqi
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(5).Value = mydata.zhifuleixing
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(6).Value = mydata.zhangmianjine
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(7).Value = mydata.heduijinge
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(8).Value = mydata.dayinfapiaoshijian
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(9).Value = mydata.fapiaosongchuren
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(10).Value = mydata.fapiaoquerenjieshou
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(11).Value = mydata.yujizhifushijian
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(12).Value = mydata.kehuzhifujine
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(13).Value = mydata.kehuzhifushijian
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(14).Value = mydata.shifouwanjie

        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(15).Value = mydata.beizhu
        weiyiyuejiekuan.DataGridView1.Rows(weizhi).Cells(16).Value = mydata.fuzeyewuyuan

    End Sub

    ''' <summary>
    ''' Each key is checked against the whole current text, not the caret position: with "12" a "."
    ''' passes, with "12.5" a second "." is dropped, and with an empty box "." is dropped so the
    ''' value cannot start with a point.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Only digits, backspace and one decimal point get through, and pasting is off through
        ' ShortcutsEnabled = False.
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "."c) Then '如果输入的是数字则执行。否则只能输入数字。  '
            If e.KeyChar = "."c And InStr(Me.TextBox7.Text, ".") > 0 Then '如果已经存在一个小数点则不执行任何操作，否则将小数点添加到文本框中。 
                e.Handled = True
            ElseIf e.KeyChar = "."c Then '如果该字符是小数点，并且第一位是数字则执行 
                If (Me.TextBox7.Text.Length > 0) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            ElseIf (Me.TextBox7.Text = "0" And e.KeyChar = "0") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filtering rules as the TextBox7 handler, applied to the checked amount box.
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "."c) Then '如果输入的是数字则执行。否则只能输入数字。  '
            If e.KeyChar = "."c And InStr(Me.TextBox8.Text, ".") > 0 Then '如果已经存在一个小数点则不执行任何操作，否则将小数点添加到文本框中。 
                e.Handled = True
            ElseIf e.KeyChar = "."c Then '如果该字符是小数点，并且第一位是数字则执行 
                If (Me.TextBox8.Text.Length > 0) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            ElseIf (Me.TextBox8.Text = "0" And e.KeyChar = "0") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filtering rules again, for the amount the customer paid.
    ''' </summary>
    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        If (Char.IsDigit(e.KeyChar) Or e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "."c) Then '如果输入的是数字则执行。否则只能输入数字。  '
            If e.KeyChar = "."c And InStr(Me.TextBox13.Text, ".") > 0 Then '如果已经存在一个小数点则不执行任何操作，否则将小数点添加到文本框中。 
                e.Handled = True
            ElseIf e.KeyChar = "."c Then '如果该字符是小数点，并且第一位是数字则执行 
                If (Me.TextBox13.Text.Length > 0) Then
                    e.Handled = False
                Else
                    e.Handled = True
                End If
            ElseIf (Me.TextBox13.Text = "0" And e.KeyChar = "0") Then
                e.Handled = True
            Else
                e.Handled = False
            End If
        Else
            e.Handled = True
        End If
    End Sub

End Class

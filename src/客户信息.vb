' Keeps customer records in a form: a list of customer names, a set of editable fields, and
' buttons that search, add, edit and delete through KeHuXinXiDBO. Each lookup list is loaded by a
' BackgroundWorker. Its DoWork stores a flag and an array in form fields, and its
' RunWorkerCompleted copies that array into a control, so those fields are the only hand-off
' between threads. zhuangtaiVal pushes a record into the controls and remembers it in yuan, while
' zhuangtaiArr builds a fresh record from the controls; the edit button uses yuan to find the row
' being changed. The pricing-template list depends on the type chosen in TextBoxx8, while discount
' templates and weight ranges are loaded together.
Imports System.ComponentModel

Public Class 客户信息
    ''' <summary>
    ''' Customer names from the last load; written by BackgroundWorker1_DoWork and read only after
    ''' it completes.
    ''' </summary>
    Dim mingcheng() As String
    ''' <summary>
    ''' True when the last load of mingcheng succeeded; decides whether ListView1 is rebuilt.
    ''' </summary>
    Dim ismingcheng As Boolean
    Private Sub 客户信息_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.WorkerSupportsCancellation = True
        ' RunWorkerAsync throws while a run is still going, so a load is started only when the
        ' worker is idle.
        If BackgroundWorker1.IsBusy <> True Then
            ' 开始执行后台操作 
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs off the UI thread, so it touches no controls and only sets the two fields for the
        ' completed handler.
        ismingcheng = KeHuXinXiDBO.GetOneVal(mingcheng)
    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' RunWorkerCompleted is raised on the thread that started the worker, here the UI thread,
        ' so ListView1 can be filled directly.
        XianShiKeHuLieBiao()
    End Sub
    Private Sub XianShiKeHuLieBiao()
        On Error Resume Next
        ' The list is cleared only on success, so a failed reload leaves the previous names on
        ' screen. Example: names A, B, C give UBound 2 and items 0, 1, 2.
        If ismingcheng = True Then
            ListView1.Items.Clear()
            For i As Long = 0 To UBound(mingcheng)
                ListView1.Items.Add(mingcheng(i))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Field-to-control mapping must match zhuangtaiArr exactly: TextBoxx10 is the address,
    ''' ComboBox1 the discount template, ComboBox2 the weight range.
    ''' </summary>
    Private Sub zhuangtaiVal(ByVal arr As KeHuXinXi)
        ' Keeps the shown record as the original for Button3_Click, which needs the old name and
        ' code to find the row after the user changes them.
        yuan = arr
        TextBoxx1.Text = arr.kehumingcheng
        TextBoxx2.Text = arr.kehubianma
        TextBoxx3.Text = arr.lianxidianhua
        TextBoxx4.Text = arr.kehuleixing
        TextBoxx5.Text = arr.qitamingcheng
        TextBoxx6.Text = arr.yewuyuan
        TextBoxx7.Text = arr.gongsitaitou
        ' Chosen by index: a DropDownList keeps its last item when given an empty text under Mono.
        TextBoxx8.SelectedIndex = TextBoxx8.Items.IndexOf(arr.jijialeixing)
        TextBoxx9.Text = arr.jijiamoban
        TextBoxx10.Text = arr.kehudizhi
        ComboBox1.Text = arr.youhuimoban
        ComboBox2.Text = arr.zhongliangqujian
    End Sub
    Private Function zhuangtaiArr() As KeHuXinXi
        ' Each call builds a new object from the current control text, so repeated calls in one
        ' handler give separate but equal snapshots.
        Dim arr As New KeHuXinXi
        arr.kehumingcheng = TextBoxx1.Text
        arr.kehubianma = TextBoxx2.Text
        arr.lianxidianhua = TextBoxx3.Text
        arr.kehuleixing = TextBoxx4.Text
        arr.qitamingcheng = TextBoxx5.Text
        arr.yewuyuan = TextBoxx6.Text
        arr.gongsitaitou = TextBoxx7.Text
        arr.jijialeixing = TextBoxx8.Text
        arr.jijiamoban = TextBoxx9.Text
        arr.youhuimoban = ComboBox1.Text
        arr.kehudizhi = TextBoxx10.Text
        arr.zhongliangqujian = ComboBox2.Text
        Return arr
    End Function
    Dim kehuming As String
    ''' <summary>
    ''' Record last shown, added or saved; while it is Nothing, Button3_Click keys on the form's own
    ''' name and code.
    ''' </summary>
    Dim yuan As KeHuXinXi
    Private Sub ListView1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        If ListView1.SelectedItems.Count <> 0 Then
            ' Only the first selected item is used, and its first column holds the customer name.
            kehuming = ListView1.SelectedItems.Item(0).SubItems(0).Text
            zhuangtaiVal(KeHuXinXiDBO.GetOneKeHuXinXi(kehuming))
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Blank or whitespace-only input does nothing; the search uses the trimmed name, while add
        ' and edit use the text as typed.
        If Trim(TextBoxx1.Text) <> "" Then
            zhuangtaiVal(KeHuXinXiDBO.ChaXunOneKeHuXinXi(Trim(TextBoxx1.Text)))
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Both name and code must be non-empty before the existence check and the add run.
        If TextBoxx2.Text <> "" And TextBoxx1.Text <> "" Then
            Dim ism As Boolean
            ' When Isnothing returns True, the customer exists and the add is abandoned.
            ism = KeHuXinXiDBO.Isnothing(zhuangtaiArr.kehumingcheng, zhuangtaiArr.kehubianma)
            If ism = True Then
                Dim f As New 提示("客户信息已经存在,不可重复增加.", "提示")
                f.ShowDialog()
                Exit Sub
            End If
            Dim iscun As Boolean
            iscun = KeHuXinXiDBO.Addonedata(zhuangtaiArr)
            If iscun = True Then
                ' Remembering the added record lets an immediate edit find it by this name and
                ' code.
                yuan = zhuangtaiArr
                BackgroundWorker1.WorkerReportsProgress = True
                BackgroundWorker1.WorkerSupportsCancellation = True
                ' While a list load is already running, no new one is started for this add.
                If BackgroundWorker1.IsBusy <> True Then
                    ' 开始执行后台操作 
                    BackgroundWorker1.RunWorkerAsync()
                End If
                Dim f As New 提示("数据添加完成", "提示")
                f.ShowDialog()
            Else
                Dim f As New 提示("不知道出了什么问题", "提示")
                f.ShowDialog()
            End If
        Else
            Dim f As New 提示("请求不能为空", "提示")
            f.ShowDialog()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim ism As Boolean
        ' Here True from Isnothing1 is the condition to proceed. A name and code that no record has
        ' are a change of the record last shown, added or saved, found by its original name and code.
        ism = KeHuXinXiDBO.Isnothing1(zhuangtaiArr.kehumingcheng, zhuangtaiArr.kehubianma)
        ' Example: the shown record has name A and code 01, and the user changes the code to 02.
        ' Isnothing1(A, 02) is False, so yuanArr is yuan (A, 01). The second check on A, 01 is
        ' True, and Editonedata writes the form values over the row found by A and 01. If the
        ' form's name and code already match a row, that row is edited in place.
        Dim yuanArr As KeHuXinXi = If(ism Or yuan Is Nothing, zhuangtaiArr, yuan)
        ' When yuan is Nothing, yuanArr is the form itself and this repeats the first check.
        If ism = False Then ism = KeHuXinXiDBO.Isnothing1(yuanArr.kehumingcheng, yuanArr.kehubianma)
        If ism = True Then
            Dim iscun As Boolean
            iscun = KeHuXinXiDBO.Editonedata(zhuangtaiArr, yuanArr.kehumingcheng, yuanArr.kehubianma)
            If iscun = True Then
                ' After a save the new name and code become the key, so a second change in a row
                ' finds the updated row.
                yuan = zhuangtaiArr
                Dim f As New 提示("数据修改完成", "提示")
                f.ShowDialog()
            Else
                Dim f As New 提示("不知道出了什么问题", "提示")
                f.ShowDialog()
            End If
        Else
            Dim f As New 提示("请求不能为空", "提示")
            f.ShowDialog()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim ism As Boolean
        ' Deletion is keyed only by the name and code now in the fields, not by yuan.
        ism = KeHuXinXiDBO.Isnothing1(zhuangtaiArr.kehumingcheng, zhuangtaiArr.kehubianma)
        If ism = True Then
            Dim iscun As Boolean
            iscun = KeHuXinXiDBO.DeleteOneDanHao(zhuangtaiArr.kehumingcheng, zhuangtaiArr.kehubianma)
            If iscun = True Then
                BackgroundWorker1.WorkerReportsProgress = True
                BackgroundWorker1.WorkerSupportsCancellation = True
                If BackgroundWorker1.IsBusy <> True Then
                    ' 开始执行后台操作 
                    BackgroundWorker1.RunWorkerAsync()
                End If
                Dim f As New 提示("删除数据成功", "提示")
                f.ShowDialog()
            Else
                Dim f As New 提示("删除数据失败", "提示")
                f.ShowDialog()
            End If
        Else
            Dim f As New 提示("请求不能为空", "提示")
            f.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Pricing type copied from TextBoxx8 on the UI thread, because BackgroundWorker2_DoWork must
    ''' not read the control itself.
    ''' </summary>
    Dim jijialeixing As String
    ''' <summary>
    ''' Template names for the chosen type; one array serves all four types and is overwritten by
    ''' each load.
    ''' </summary>
    Dim B_jijialeixing() As String
    Dim isjijialeixing As Boolean
    Private Sub TextBoxx8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxx8.SelectedIndexChanged
        BackgroundWorker2.WorkerReportsProgress = True
        BackgroundWorker2.WorkerSupportsCancellation = True
        If BackgroundWorker2.IsBusy <> True Then
            ' 开始执行后台操作 
            jijialeixing = TextBoxx8.Text
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        ' Case labels must match the designer items character for character. Case Else (no type)
        ' clears the flag, so no template list of an earlier type is shown.
        Select Case jijialeixing
            Case "时重时金额"
                ' Each pricing type has its own store, but all of them fill the same array and
                ' flag.
                isjijialeixing = ShiZhongDBO.GetOneVal(B_jijialeixing)
                Exit Select
            Case "统一重量"
                isjijialeixing = TongPiaoDBO.GetOneVal(B_jijialeixing)
                Exit Select
            Case "自定义重量"
                isjijialeixing = ZiDingYiDBO.GetOneVal(B_jijialeixing)
                Exit Select
            Case "首重续重"
                isjijialeixing = ShouZhongXuZhongDBO.GetOneVal(B_jijialeixing)
                Exit Select
            Case Else
                isjijialeixing = False
        End Select

    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Call XianShiJiJiaMoBan()
    End Sub
    Private Sub XianShiJiJiaMoBan()
        On Error Resume Next
        ' Unlike the customer list, the template list is always cleared, so an unknown type or a
        ' failed load leaves it empty.
        TextBoxx9.Items.Clear()
        If isjijialeixing = True Then
            For i As Long = 0 To UBound(B_jijialeixing)
                TextBoxx9.Items.Add(B_jijialeixing(i))
            Next
        End If
    End Sub

    Private Sub TextBoxx9_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxx9.DropDown
        BackgroundWorker2.WorkerReportsProgress = True
        BackgroundWorker2.WorkerSupportsCancellation = True
        If BackgroundWorker2.IsBusy <> True Then
            ' 开始执行后台操作 
            jijialeixing = TextBoxx8.Text
            BackgroundWorker2.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Flags and arrays filled together by BackgroundWorker3, one pair for discount templates and
    ''' one for weight ranges.
    ''' </summary>
    Dim IsYouhui As Boolean
    Dim B_ISyouhui() As String
    Dim Isanzhongliangjijia As Boolean
    Dim B_Isanzhongliangjijia() As String
    Private Sub BackgroundWorker3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker3.DoWork
        ' Both lists are read in one run, so opening either combo box refreshes both.
        IsYouhui = YouHuiDBO.GetOneVal(B_ISyouhui)
        Isanzhongliangjijia = anzhongliangjijiaDBO.GetOneVal(B_Isanzhongliangjijia)
    End Sub

    Private Sub BackgroundWorker3_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker3.RunWorkerCompleted
        Call XianShiYouHuiMoBan()
    End Sub
    Private Sub XianShiYouHuiMoBan()
        On Error Resume Next
        ' Each list is cleared whatever the result, and a False flag for one does not stop the
        ' other from being filled.
        ComboBox1.Items.Clear()
        If IsYouhui = True Then
            For i As Long = 0 To UBound(B_ISyouhui)
                ComboBox1.Items.Add(B_ISyouhui(i))
            Next
        End If
        ComboBox2.Items.Clear()
        If Isanzhongliangjijia = True Then
            For i As Long = 0 To UBound(B_Isanzhongliangjijia)
                ComboBox2.Items.Add(B_Isanzhongliangjijia(i))
            Next
        End If
    End Sub

    Private Sub TextBoxx2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxx2.KeyPress
        ' Char.IsUpper and Char.IsLower hold only for letters with case, so 'a' and 'Z' are kept
        ' while '-', a space or a Chinese character is dropped.
        If Char.IsDigit(e.KeyChar) Or Char.IsUpper(e.KeyChar) Or Char.IsLower(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True '如果输入错误就不显示在编辑框内。 
        End If
    End Sub

    Private Sub ComboBox1_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDown
        BackgroundWorker3.WorkerReportsProgress = True
        BackgroundWorker3.WorkerSupportsCancellation = True
        If BackgroundWorker3.IsBusy <> True Then
            ' 开始执行后台操作 
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Shares BackgroundWorker3 with ComboBox1_DropDown, so a run started by either combo box fills
    ''' both.
    ''' </summary>
    Private Sub ComboBox2_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.DropDown
        BackgroundWorker3.WorkerReportsProgress = True
        BackgroundWorker3.WorkerSupportsCancellation = True
        If BackgroundWorker3.IsBusy <> True Then
            ' 开始执行后台操作 
            BackgroundWorker3.RunWorkerAsync()
        End If
    End Sub
End Class

''' <summary>
''' 确认对话框：“是”返回 DialogResult.OK，“否”返回 DialogResult.No。
''' </summary>
Public Class 确认提示

    Public Sub New(ByVal xinxi As String)
        Me.New(xinxi, "确认")
    End Sub

    Public Sub New(ByVal xinxi As String, ByVal biaoti As String)
        InitializeComponent()
        Label1.Text = xinxi
        Me.Text = biaoti
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = DialogResult.No
    End Sub

End Class

Public Class 提示

    Public Sub New(ByVal xinxi As String)
        Me.New(xinxi, "提示")
    End Sub

    Public Sub New(ByVal xinxi As String, ByVal biaoti As String)
        InitializeComponent()
        Label1.Text = xinxi
        Me.Text = biaoti
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class

Public Class 收件信息编辑

    Public Sub New(ByVal jilu As ShouJianJiLu, ByVal owner As Form, ByVal weizhi As Long)
        InitializeComponent()
    End Sub

End Class

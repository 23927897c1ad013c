Public Class 自定义计价表

    Private Sub 自定义计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.zidingyijijiabiao_mdi = False
    End Sub

End Class

Public Class 自定义计价表模板

    Private Sub 自定义计价表模板_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.zidingyijijiabiaomoban_mdi = False
    End Sub

End Class

Public Class 领用记录导入

    Private Sub 领用记录导入_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.lingyongjiludaoru_mdi = False
    End Sub

End Class

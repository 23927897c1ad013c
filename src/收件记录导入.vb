Public Class 收件记录导入

    Private Sub 收件记录导入_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shoujianjiludaoru_mdi = False
    End Sub

End Class

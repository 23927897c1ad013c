Public Class 通票计价表模板

    Private Sub 通票计价表模板_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.tongpiaojijiabiaomoban_mdi = False
    End Sub

End Class

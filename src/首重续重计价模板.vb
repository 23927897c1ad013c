Public Class 首重续重计价模板

    Private Sub 首重续重计价模板_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shouzhongxuzhongmoban_mdi = False
    End Sub

End Class

Public Class 实重计价表模板

    Private Sub 实重计价表模板_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shizhongjijiabiaomoban_mdi = False
    End Sub

End Class

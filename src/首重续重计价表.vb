Public Class 首重续重计价表

    Private Sub 首重续重计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shouzhongxuzhongjijiabiao_mdi = False
    End Sub

End Class

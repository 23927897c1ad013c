Public Class 月结款生成

    Private Sub 月结款生成_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.yuejiekuanshengcheng_mdi = False
    End Sub

End Class

Public Class 月结款查询

    Private Sub 月结款查询_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.yuejiekuanchaxun_mdi = False
    End Sub

End Class

Public Class 省份地区对应表

    Private Sub 省份地区对应表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shengfendiqu_mdi = False
    End Sub

End Class

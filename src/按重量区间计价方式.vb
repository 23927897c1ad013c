Public Class 按重量区间计价方式

    Private Sub 按重量区间计价方式_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.anzhongliangduan_mdi = False
    End Sub

End Class

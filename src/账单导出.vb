Public Class 账单导出

    Private Sub 账单导出_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.zhangdandaochu_mdi = False
    End Sub

End Class

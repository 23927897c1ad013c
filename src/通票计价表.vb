Public Class 通票计价表

    Private Sub 通票计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.tongpiaojijiabiao_mdi = False
    End Sub

End Class

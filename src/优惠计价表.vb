Public Class 优惠计价表

    Private Sub 优惠计价表_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.youhuijijiabiao_mdi = False
    End Sub

End Class

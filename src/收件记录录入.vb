Public Class 收件记录录入

    Private Sub 收件记录录入_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.shoujianjiluluru_mdi = False
    End Sub

End Class

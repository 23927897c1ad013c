Public Class 面单已使用明细

    Private Sub 面单已使用明细_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.miandanyishiyong_mdi = False
    End Sub

End Class

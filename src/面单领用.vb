Public Class 面单领用

    Private Sub 面单领用_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.miandanlingyong_mdi = False
    End Sub

End Class

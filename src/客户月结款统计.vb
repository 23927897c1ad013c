Public Class 客户月结款统计

    Private Sub 客户月结款统计_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Form1.yuejiekuantongji_mdi = False
    End Sub

End Class

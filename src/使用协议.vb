Public Class 使用协议

    '同意：记下 Form1.Timer4 读的 SYXY，以后启动不再显示
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Ini.WriteINI("\使用协议.ini", "SYXY", "1")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class

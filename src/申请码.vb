''' <summary>
''' Shows the application code read from the "申请码" entry of the file at File_Fun.WenJianLuJing,
''' enables the copy button when that code is non-empty, copies it trimmed to the clipboard, and
''' closes on the other button.
''' </summary>
Public Class 申请码
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub 申请码_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = File_Fun.read(File_Fun.WenJianLuJing, "申请码")

        If TextBox1.Text <> "" Then
            Button1.Enabled = True
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clipboard.SetText(Trim(TextBox1.Text))
    End Sub

End Class

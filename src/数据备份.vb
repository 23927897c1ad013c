Public Class 数据备份

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Db.sqlConnection.Close()
            ' Only when Openjhdb reports success is the connection closed again, the file copied
            ' and the connection reopened; otherwise nothing is copied and no message appears.
            If Db.Openjhdb() Then
                Db.sqlConnection.Close()
                '复制数据
                CopyFile(Db.GetDataPath(), TextBox1.Text)
                Db.Openjhdb()
                '提示复制数据成功
                Dim tishi As New 提示("备份成功！", "√")
                tishi.ShowDialog()
            End If
        Catch ex As Exception
            Dim tishi As New 提示("备份失败！", "错误")
            tishi.ShowDialog()
            ' Reopens the connection after a failed copy so later database calls can still run.
            Db.Openjhdb()
        End Try
    End Sub


    Private Sub 数据备份_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Today's date in yyyyMMdd form is the only varying part, so two backups on the same day
        ' get the same path.
        TextBox1.Text = Application.StartupPath & "\备份数据" & Now.ToString("yyyyMMdd") & ".mdb"
    End Sub
End Class

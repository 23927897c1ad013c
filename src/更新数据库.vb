Imports System.Data.OleDb

''' <summary>
''' 数据库缺少表时由 Form1 打开：按 data\schema.sql 建立缺少的表。
''' </summary>
Public Class 更新数据库

    Private Sub 更新数据库_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "数据库需要更新：" & Db.GetDataPath()
    End Sub

    ''' <summary>
    ''' 在 path 处的数据库中建立缺少的表（文件不存在时先建文件）；连接先关闭，完成后重新打开。
    ''' </summary>
    Public Shared Function GengXin(ByVal path As String) As Boolean
        Dim queshao As List(Of String) = CreatingData_kdczy.CreatingData_kdczy.QueShaoDeBiao(path)
        Dim yuju As Dictionary(Of String, String) = CreatingData_kdczy.CreatingData_kdczy.JianBiaoYuJu()
        path = CreatingData_kdczy.CreatingData_kdczy.QuanLuJing(path)
        If Db.sqlConnection IsNot Nothing Then Db.sqlConnection.Close()
        Try
            If Not IO.File.Exists(path) Then
                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
                IO.File.Create(path).Close()
            End If
            Using conn As New OleDbConnection("Provider=Microsoft.Ace.OleDb.12.0;Data Source=" & path & ";")
                conn.Open()
                For Each biao As String In queshao
                    Dim cmd As New OleDbCommand(yuju(biao), conn)
                    cmd.ExecuteNonQuery()
                Next
            End Using
            Return True
        Catch ex As Exception
            Return False
        Finally
            Db.Openjhdb()
        End Try
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If GengXin(Db.GetDataPath()) Then
            Form1.ToolStripStatusLabel2.Text = "数据库已连接"
            Dim Pop As New 提示("数据库更新完成", "提示")
            Pop.ShowDialog()
            Me.Close()
        Else
            Dim Pop As New 提示("数据库更新失败", "错误")
            Pop.ShowDialog()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class

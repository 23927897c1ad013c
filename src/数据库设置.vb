' Lets the user pick either the bundled Access database in the startup folder's data directory or
' a custom .mdb file, and keeps that choice and the database password in the INI "Database"
' section. On load, the password goes through Decrypt and MdbEn chooses which path to show. Saving
' writes the password through StrTo16 with the same "Password" key, then MdbEn and, for a custom
' file, MdbPath. Testing uses the boxes' current values and reports the result in Form1's status
' bar.
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbConnection

Public Class 数据库设置

    ''' <summary>
    ''' Unchecking resets the path to the bundled file, so a custom path is never shown while the
    ''' default is selected.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked = True Then

            TextBox1.ReadOnly = False
            Button1.Enabled = True
        Else
            TextBox1.ReadOnly = True
            Button1.Enabled = False
            TextBox1.Text = Application.StartupPath + "\data\快递出账易数据库.mdb"
        End If

    End Sub

    Private Sub 数据库设置_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Psw As String = Ini.GetINI("Database", "Password", "")
        TextBox2.Text = Decrypt(Psw, "Password")
        Dim MdbPhysicsAddress As String
        Dim MdbState As String = Ini.GetINI("Database", "MdbEn", "")
        If MdbState = "Enable" Then
            MdbPhysicsAddress = Application.StartupPath + "\data\快递出账易数据库.mdb"
        Else
            MdbPhysicsAddress = Ini.GetINI("Database", "MdbPath", "")
            ' Any value other than "Enable", including a missing key, counts as a custom file.
            CheckBox1.Checked = True
        End If
        TextBox1.Text = MdbPhysicsAddress
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Ini.WriteINI("Database", "Password", StrTo16(TextBox2.Text, "Password"))

        If CheckBox1.Checked = True Then
            Ini.WriteINI("Database", "MdbEn", "Disable")
            Ini.WriteINI("Database", "MdbPath", TextBox1.Text)
        Else
            Ini.WriteINI("Database", "MdbEn", "Enable")
        End If
        Dim Pop As New 提示("数据库设置已更新", "提示")
        Pop.ShowDialog()

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The unsaved values in the boxes are tested, so a passing test does not save them.
        If New myjhDBO().IsOpen(TextBox1.Text, TextBox2.Text) = False Then
            Dim Pop As New 提示("与本地数据库连接失败", "提示")
            Pop.ShowDialog()
            Form1.ToolStripStatusLabel2.Text = "本地数据库未连接..."
        Else
            Dim Pop As New 提示("已成功连接本地数据库", "提示")
            Pop.ShowDialog()
            Form1.ToolStripStatusLabel2.Text = "本地数据库已连接"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim dialog As New OpenFileDialog
        dialog.Filter = "MDB文件|*.mdb"
        dialog.FilterIndex = 2
        dialog.RestoreDirectory = True
        ' A cancelled dialog keeps the previous path.
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = dialog.FileName
        End If
    End Sub

End Class

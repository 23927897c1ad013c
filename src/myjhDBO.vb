' Builds an Access connection string from the Database settings and opens OleDb connections with
' it. The constructor resolves path and password once and stores the string. Openjhdb uses that
' stored string, while IsOpen tests any path and password given. Both leave the opened connection
' in the public sqlConnection field.
Imports MdiTabControl
Imports System.Data.OleDb
Imports CreatingData_kdczy
Public Class myjhDBO

    Private lujing1 As String = "\data\快递出账易数据库.mdb"
    Private mimaKey As String = "Password"

    Private table As Long


    Private caozuosheet As String
    Public sqlConnection As OleDbConnection

    Private lujing As String

    Private mdb_pwd As String
    Private connectjhdb As String

    Private mima As String
    Private datapath As String
    Private mdbEn As String
    Public Sub New()
        '初始化时候执行
        datapath = Ini.GetINI("Database", "MdbPath", "")
        mima = Ini.GetINI("Database", "Password", "")
        mdbEn = Ini.GetINI("Database", "MdbEn", "")
        ' When MdbEn is "Enable" (数据库设置 left on the default), the database path is built from the
        ' application folder instead of the MdbPath setting.
        If mdbEn = "Enable" Then
            datapath = Application.StartupPath & lujing1
        End If
        ' The stored password passes through Decrypt with mimaKey before it is placed in the Jet
        ' OLEDB:Database Password part of the string.
        mima = Decrypt(mima, mimaKey)
        connectjhdb = "Provider=Microsoft.Ace.OleDb.12.0;Persist Security Info=False;" & "Data Source=" & datapath & ";Jet OLEDB:Database Password=" & mima & ";"
    End Sub

    ''' <summary>
    ''' 数据库路径
    ''' </summary>
    Public Function GetDataPath() As String
        ' Re-reads the settings on each call; the datapath field changes but the stored connection
        ' string does not, so Openjhdb keeps the path chosen at construction.
        datapath = Ini.GetINI("Database", "MdbPath", "")
        mdbEn = Ini.GetINI("Database", "MdbEn", "")
        If mdbEn = "Enable" Then
            datapath = Application.StartupPath & lujing1
        End If
        Return datapath
    End Function

    ''' <summary>
    ''' 检查数据库能否打开
    ''' </summary>
    Public Function IsOpen(ByVal lujing As String, ByVal mima As String) As Boolean
        Dim connectuser As String = "Provider=Microsoft.Ace.OleDb.12.0;Persist Security Info=False;" & "Data Source=" & lujing & ";Jet OLEDB:Database Password=" & mima & ";"
        '检查数据库
        sqlConnection = New OleDbConnection(connectuser)
        Try
            ' On success the connection stays open in sqlConnection; any failure returns False.
            sqlConnection.Open()
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 连接数据库
    ''' </summary>
    Public Function Openjhdb() As Boolean
        sqlConnection = New OleDb.OleDbConnection(connectjhdb)
        Try
            sqlConnection.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class

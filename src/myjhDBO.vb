Imports MdiTabControl
Imports System.Data.OleDb
Imports CreatingData_kdczy
Public Class myjhDBO

    Private lujing1 As String
    Private jhDBO As String

    Private table As Long


    Private caozuosheet As String
    Public sqlConnection As OleDbConnection

    Private lujing As String

    Private mdb_pwd As String
    Private connectjhdb As String

    Private systemini As String
    Private datapath As String
    Private DataInipath As String
    Public Sub New()
        '初始化时候执行
        datapath = clsINI.GetINI("数据库", "datapath", "")
        systemini = clsINI.GetINI("数据库", "systemini", "")
        DataInipath = clsINI.GetINI("数据库", "DataInipath", "")
        ' When DataInipath holds this fixed value, the database path is built from the application
        ' folder instead of the datapath setting.
        If DataInipath = "eEhgeyY" Then
            datapath = Application.StartupPath & lujing1
        End If
        systemini = JieMi(systemini, jhDBO)
        ' The ACE 12.0 OLE DB provider must be installed for this connection string to open.
        connectjhdb = "Provider=Microsoft.Ace.OleDb.12.0;Persist Security Info=False;" & "Data Source=" & datapath & ";Jet OLEDB:Database Password=" & systemini & ";"
    End Sub

    ''' <summary>
    ''' 数据库路径
    ''' </summary>
    Public Function GetDataPath() As String
        datapath = clsINI.GetINI("数据库", "datapath", "")
        DataInipath = clsINI.GetINI("数据库", "DataInipath", "")
        If DataInipath = "eEhgeyY" Then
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

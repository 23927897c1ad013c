Imports System.Data.OleDb

Namespace Global.CreatingData_kdczy

    ''' <summary>
    ''' 数据库结构：data\schema.sql（嵌入程序）中每个 CREATE TABLE 建一张表。
    ''' </summary>
    Public Class CreatingData_kdczy

        ''' <summary>schema.sql 中的建表语句，按表名。</summary>
        Public Shared Function JianBiaoYuJu() As Dictionary(Of String, String)
            Dim yuju As New Dictionary(Of String, String)
            Using s As IO.Stream = GetType(CreatingData_kdczy).Assembly.GetManifestResourceStream("schema.sql"),
                  r As New IO.StreamReader(s)
                For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(r.ReadToEnd(), "CREATE\s+TABLE\s+\[?([^\s(\]]+)\]?\s*\([^;]*\)", Text.RegularExpressions.RegexOptions.IgnoreCase)
                    yuju(m.Groups(1).Value) = m.Value
                Next
            End Using
            Return yuju
        End Function

        ''' <summary>以 \ 开头的路径在程序目录下。</summary>
        Public Shared Function QuanLuJing(ByVal path As String) As String
            If path.StartsWith("\") Then Return Application.StartupPath & path
            Return path
        End Function

        ''' <summary>数据库中缺少的表（数据库文件不存在时为全部）。</summary>
        Public Shared Function QueShaoDeBiao(ByVal path As String) As List(Of String)
            Dim queshao As New List(Of String)(JianBiaoYuJu().Keys)
            path = QuanLuJing(path)
            If Not IO.File.Exists(path) Then Return queshao
            Using conn As New OleDbConnection("Provider=Microsoft.Ace.OleDb.12.0;Data Source=" & path & ";")
                conn.Open()
                For Each biao As String In queshao.ToArray()
                    Try
                        Dim cmd As New OleDbCommand("select * from [" & biao & "] where 1=0", conn)
                        cmd.ExecuteReader().Close()
                        queshao.Remove(biao)
                    Catch ex As Exception
                    End Try
                Next
            End Using
            Return queshao
        End Function

        ''' <summary>
        ''' 数据库需要更新：path 处的数据库缺少 schema 中的表。
        ''' </summary>
        Public Function ISUPDATA(ByVal path As String) As Boolean
            Return QueShaoDeBiao(path).Count > 0
        End Function

    End Class

End Namespace

' 账单核对所用的 SQL 片段（隐藏）：只声明属性，资源中没有条目。
Namespace Global.CreatingData_kdczy.My.Resources
    Public Module Resources
        Private ReadOnly resourceMan As New System.Resources.ResourceManager("CreatingData_kdczy.Resources", GetType(Resources).Assembly)
        Public ReadOnly Property ZhangDanHeDu_DELETE1 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_DELETE1")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_DELETE3 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_DELETE3")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_DELETE4 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_DELETE4")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_DELETE_2 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_DELETE_2")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT1 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT1")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT2 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT2")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT3 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT3")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT31 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT31")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT32 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT32")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT4 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT4")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT5 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT5")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT6 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT6")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECTTIAOJIAN_KEHU4 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECTTIAOJIAN_KEHU4")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT_4 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT_4")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT_5 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT_5")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECT_6 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECT_6")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECTtiaojian1 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECTtiaojian1")
            End Get
        End Property
        Public ReadOnly Property ZhangDanHeDu_SELECTtiaojian2 As String
            Get
                Return resourceMan.GetString("ZhangDanHeDu_SELECTtiaojian2")
            End Get
        End Property
        Public ReadOnly Property zhangdancishu As String
            Get
                Return resourceMan.GetString("zhangdancishu")
            End Get
        End Property
    End Module
End Namespace

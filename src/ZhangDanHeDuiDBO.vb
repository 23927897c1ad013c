Option Explicit On

Imports System.Data.OleDb
Imports CreatingData_kdczy.My.Resources
Imports CreatingData_kdczy
Imports CreatingData_kdczy.CZY

''' <summary>
''' Shared helpers that assemble SQL text from resource-string fragments around two date-picker
''' values, and sometimes a customer name or an extra condition. They run it against the shared
''' Db.sqlConnection and return a string array, a DataTable or a single count.
''' </summary>
Public Class ZhangDanHeDuiDBO

    ''' <summary>
    ''' Formats both picker dates with the ZhangDanHeDu_DELETE1 pattern and places them between the
    ''' DELETE3, DELETE4 and DELETE_2 fragments. It then reads the first column of every returned
    ''' row into mystr. It returns True only if at least one row came back. ExecuteReader needs an
    ''' open connection, and nothing here opens Db.sqlConnection, so the caller must keep it open.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Boolean
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim Command As OleDbCommand
        Dim DataReader As OleDbDataReader
        Dim Rec As Long
        Dim mysql As String
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE3 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE_2

        Command = New OleDbCommand(mysql, sqlConnection1)
        DataReader = Command.ExecuteReader()
        ' Rec starts at -1 so the first row lands at index 0. Three rows leave mystr with indices
        ' 0 to 2.
        Rec = -1
        If DataReader.HasRows = True Then
            Do While DataReader.Read = True
                Rec = Rec + 1
                ' The array grows by one element per row and keeps the earlier values. When no
                ' rows come back, mystr is left exactly as the caller passed it.
                ReDim Preserve mystr(Rec)
                mystr(Rec) = DataReader.GetValue(0)
            Loop
            ' The reader is closed on both branches so the shared connection can run its next
            ' command.
            DataReader.Close()
            Return True
        Else
            DataReader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same flow as the overload above, but tiaojianstr is appended verbatim after the last
    ''' fragment. Nothing doubles its quotes, so the caller must pass text that completes the
    ''' statement correctly.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String) As Boolean
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim Command As OleDbCommand
        Dim DataReader As OleDbDataReader
        Dim Rec As Long
        Dim mysql As String
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE3 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_DELETE_2 + tiaojianstr
        Command = New OleDbCommand(mysql, sqlConnection1)
        DataReader = Command.ExecuteReader()
        Rec = -1
        If DataReader.HasRows = True Then
            Do While DataReader.Read = True
                Rec = Rec + 1
                ReDim Preserve mystr(Rec)
                mystr(Rec) = DataReader.GetValue(0)
            Loop
            DataReader.Close()
            Return True
        Else
            DataReader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the date-range query from the SELECT3, SELECT4 and SELECT2 fragments, with dates
    ''' formatted by SELECT1. GetDataTable returns the rows as a table named by the zhangdancishu
    ''' resource.
    ''' </summary>
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mysql, tablename As String

        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT3 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT2
        tablename = CreatingData_kdczy.My.Resources.zhangdancishu
        Return GetDataTable(mysql, tablename, sqlConnection1)
    End Function

    Public Shared Function GetAllTableData_danhao(ByVal danhao As String) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mysql, tablename As String

        ' Single quotes in danhao are doubled before it goes between the fragments, so a value
        ' such as A'1 becomes A''1 and stays one literal.
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT5 + Replace(danhao, "'", "''") + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT6

        tablename = CreatingData_kdczy.My.Resources.zhangdancishu

        Return GetDataTable(mysql, tablename, sqlConnection1)
    End Function

    Public Shared Function GetAllTableData_tiaojian(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mysql, tablename As String

        ' Opens with SELECT31 rather than SELECT3 and appends tiaojianstr unchanged after SELECT2.
        ' The condition therefore has to fit directly after that fragment.
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT31 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT2 + tiaojianstr

        tablename = CreatingData_kdczy.My.Resources.zhangdancishu
        Return GetDataTable(mysql, tablename, sqlConnection1)
    End Function

    '带条件查询基本模式
    Public Shared Function GetAllTableData_tiaojian(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String, ByVal kehuming As String) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mysql, tablename As String

        ' The customer name is quote-doubled and comes before the two dates. The closing fragment
        ' is SELECT32, and the unescaped condition text follows it.
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECTtiaojian1 + Replace(kehuming, "'", "''") + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECTtiaojian2 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT32 + tiaojianstr

        tablename = CreatingData_kdczy.My.Resources.zhangdancishu
        Return GetDataTable(mysql, tablename, sqlConnection1)
    End Function


    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal kehuming As String) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mysql, tablename As String

        ' Customer-filtered form of the date-range query. The quote-doubled name sits between the
        ' SELECT_4 and SELECT_5 fragments, ahead of the dates.
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT_4 + Replace(kehuming, "'", "''") + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT_5 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT2

        tablename = CreatingData_kdczy.My.Resources.zhangdancishu
        Return GetDataTable(mysql, tablename, sqlConnection1)
    End Function

    ''' <summary>
    ''' Every table-returning function in this class ends here. The adapter fills a DataSet under
    ''' tablename, and that table is returned. OleDbDataAdapter.Fill opens a closed connection
    ''' itself and closes it again, so this path does not need the connection open beforehand.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim Command As OleDbCommand
        Dim Adp As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Command = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            Adp.SelectCommand = Command

            Adp.Fill(ds, tablename)
            dt = ds.Tables(tablename)
            Return dt
        Catch exp As Exception
            MsgBox(exp.ToString)
            Return dt
        End Try
    End Function

    ''亲友店铺的客户部分
    Public Shared Function GetKeHuPiaoShu(ByVal kehuming As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Long
        ' With On Error Resume Next a failing step never reaches the caller. The function returns
        ' whatever was last assigned to its name, which is 0 if nothing was assigned.
        On Error Resume Next
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim Command As OleDbCommand
        Dim DataReader As OleDbDataReader

        Dim mysql As String
        ' Reuses the SELECT_5, SELECT4 and SELECT1 fragments from the customer query above. It
        ' opens with SELECTTIAOJIAN_KEHU4 and closes with SELECT_6, and only the first value of
        ' the first row is used.
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECTTIAOJIAN_KEHU4 + Replace(kehuming, "'", "''") + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT_5 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT_6
        Command = New OleDbCommand(mysql, sqlConnection1)
        DataReader = Command.ExecuteReader()
        If DataReader.Read = True Then
            ' GetInt32 reads column 0 of the first row as a 32-bit integer, which widens into the
            ' Long result. If the value cannot be read that way, the error is suppressed and the
            ' result stays 0.
            GetKeHuPiaoShu = DataReader.GetInt32(0)
            DataReader.Close()

        Else
            ' An empty result gives a count of 0, the same value a suppressed error leaves.
            GetKeHuPiaoShu = 0
            DataReader.Close()
        End If
    End Function

    ''' <summary>
    ''' Same count as GetKeHuPiaoShu, with tiaojianstr appended raw after SELECT_6. Errors are
    ''' suppressed the same way, so a malformed condition also yields 0.
    ''' </summary>
    Public Shared Function GetKeHuPiaoShu_tiaojian(ByVal kehuming As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String) As Long
        On Error Resume Next
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim Command As OleDbCommand
        Dim DataReader As OleDbDataReader

        Dim mysql As String
        mysql = CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECTTIAOJIAN_KEHU4 + Replace(kehuming, "'", "''") + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT_5 + Format(shijian1.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT4 + Format(shijian2.Value, CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT1) + CreatingData_kdczy.My.Resources.ZhangDanHeDu_SELECT_6 + tiaojianstr
        Command = New OleDbCommand(mysql, sqlConnection1)
        DataReader = Command.ExecuteReader()
        If DataReader.Read = True Then
            GetKeHuPiaoShu_tiaojian = DataReader.GetInt32(0)
            DataReader.Close()

        Else
            GetKeHuPiaoShu_tiaojian = 0
            DataReader.Close()
        End If
    End Function


End Class

Imports System.Data.OleDb

''' <summary>
''' Gathers pickup records of ShouJianJilu whose shoujianriqi falls between the days of two
''' DateTimePickers: the distinct customer names, all columns ordered by xuhao for every customer or
''' one, and one customer's record count. Each bound is the picked day formatted yyyy-MM-dd inside
''' Jet # delimiters. Table queries go through GetDataTable, which fills a table named YunDan on the
''' shared Db.sqlConnection; the name list and the count use readers that are closed before
''' returning.
''' </summary>
Public Class ZhangDanDaoChuDBO
    Public Shared Function GetOneVal(ByRef mystr() As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Boolean
        ' The bounds are the picked days as Jet #...# dates (midnight), and BETWEEN includes both ends.
        Dim sqlcmd As String = "SELECT distinct kehumingcheng FROM ShouJianJilu GROUP BY kehumingcheng, shoujianriqi HAVING (shoujianriqi BETWEEN #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND #" & Format(shijian2.Value, "yyyy-MM-dd") & "#)"
        Dim objcmd As New OleDb.OleDbCommand(sqlcmd, Db.sqlConnection)
        Dim dr As OleDb.OleDbDataReader = objcmd.ExecuteReader()
        ' Same growth as a counter from -1 with one ReDim Preserve per row, so n names fill
        ' mystr(0) to mystr(n-1); with no rows mystr is left as passed and False comes back.
        Dim i As Long = -1
        If dr.HasRows Then      '  ''有数据
            Do While dr.Read()        ''依次循环取出数据
                i = i + 1
                ReDim Preserve mystr(i)     ' 加１
                mystr(i) = dr.GetValue(0)       ''把每行的第一个数据项取出，并放到数组mystr里。
            Loop
            dr.Close()          ' (关键，一定要有)
            '   把所有的GetVal存入数组 mystr（）
            Return True
        Else
            dr.Close()
            Return False
        End If

    End Function
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As DataTable
        Dim sqlcon As OleDb.OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        Dim tablename As String
        sqlcmd = "SELECT * FROM ShouJianJilu where shoujianriqi between #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and #" & Format(shijian2.Value, "yyyy-MM-dd") & "# order by xuhao "
        tablename = "YunDan"
        Return GetDataTable(sqlcmd, tablename, sqlcon)
    End Function
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal kehuming As String) As DataTable
        Dim sqlcon As OleDb.OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        Dim tablename As String
        ' Doubling single quotes keeps a customer name containing an apostrophe inside the
        ' literal.
        sqlcmd = "SELECT * FROM ShouJianJilu where kehumingcheng = '" & Replace(kehuming, "'", "''") & "'   and shoujianriqi between #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and #" & Format(shijian2.Value, "yyyy-MM-dd") & "# order by xuhao "
        tablename = "YunDan"
        Return GetDataTable(sqlcmd, tablename, sqlcon)
    End Function

    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDb.OleDbConnection) As DataTable
        Dim da As New OleDb.OleDbDataAdapter()
        Dim ds As New DataSet()
        Dim dt As New DataTable()
        Dim com As New OleDb.OleDbCommand(sqlcmd, sqlConnection)
        Try
            da.SelectCommand = com
            da.Fill(ds, tablename)
            dt = ds.Tables(tablename)

            Return dt
        Catch ex As Exception
            ' Errors are shown in a message box and the empty DataTable is returned instead of
            ' thrown.
            MsgBox(ex.ToString())
            Return dt
        End Try
    End Function

    '总票数 
    Public Shared Function GetKeHuPiaoShu(ByVal kehuming As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Long
        ' With Resume Next a failing step is skipped rather than raised, so a failure can still
        ' return shuju's default 0.
        On Error Resume Next
        Dim shuju As Long
        Dim sqlcmd As String = "SELECT count(*) FROM ShouJianJilu where kehumingcheng = '" & Replace(kehuming, "'", "''") & "'  and  shoujianriqi between #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and #" & Format(shijian2.Value, "yyyy-MM-dd") & "#"
        Dim acon As OleDb.OleDbConnection = Db.sqlConnection
        Dim objcmd As New OleDb.OleDbCommand(sqlcmd, acon)
        Dim dr As OleDb.OleDbDataReader = objcmd.ExecuteReader()
        If dr.Read() Then        ''依次循环取出数据
            ' COUNT(*) yields one row, read as Int32 and widened to Long.
            shuju = dr.GetInt32(0)
            dr.Close()          ' (关键，一定要有)
            Return shuju
        Else
            shuju = 0
            dr.Close()
            Return shuju
        End If

    End Function
End Class

' Reads the ShouJianJilu table over OLE DB, filtered by a date range taken from two DateTimePicker
' controls and, in the _zdysc and _zdwsc variants, by shifoushengchengzd set to '是' or '否'. The
' GetOneVal methods fill a caller's array with the distinct kehumingcheng values, the
' GetAllTableData methods return whole rows through GetDataTable, and the GetKeHuPiaoShu methods
' count rows for one kehumingcheng. Editonedata_ShengChengZD marks one danhao with '是', a date and
' a zhangdanhaoma, and Isnothing reports whether a danhao already carries '是'. Every method works
' on the connection from Db.sqlConnection and never opens or closes it, so it must already be
' open.
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Public Class ZhangDanShengChengDBO
    ''' <summary>
    ''' Fills mystr with the distinct kehumingcheng values whose shoujianriqi lies between the two
    ''' pickers' dates, both ends included, and returns True if at least one was found.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String, shijian1 As DateTimePicker, shijian2 As DateTimePicker) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        ' Each date is formatted as yyyy-MM-dd inside # marks, which is the Access date literal
        ' form. If shoujianriqi holds a time of day, a row later than midnight on the end date
        ' falls outside the range.
        Dim sqlcmd As String = "SELECT  distinct kehumingcheng FROM ShouJianJilu where shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  and kehumingcheng is not null"
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        ' The counter starts at -1 so that the first row grows the array to index 0. Three rows
        ' therefore end with mystr(0) to mystr(2), and the size always equals the row count.
        Dim i As Long = -1
        If (dr.HasRows) Then
            Do While (dr.Read())
                '返回第一个字段，在本例中是用户名 
                i = i + 1
                ' Preserve keeps the values already copied. The array is sized only by this loop,
                ' so whatever mystr held on entry is kept only in slots the rows do not reach.
                ReDim Preserve mystr(i)
                mystr(i) = dr.GetValue(0)
            Loop
            dr.Close()
            Return True
        Else
            ' When there are no rows, mystr is returned exactly as the caller passed it, which may
            ' be Nothing, and the False result is what tells the caller not to use it.
            dr.Close()
            Return False
        End If

    End Function
    ''' <summary>
    ''' This is the same as GetOneVal, but only receipts whose bill is generated (shifoushengchengzd='是').
    ''' </summary>
    Public Shared Function GetOneVal_zdysc(ByRef mystr() As String, shijian1 As DateTimePicker, shijian2 As DateTimePicker) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        ' Matches GetOneVal line for line and differs only in the extra shifoushengchengzd
        ' condition.
        Dim sqlcmd As String = "SELECT  distinct kehumingcheng FROM ShouJianJilu where shifoushengchengzd='是' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  and kehumingcheng is not null"
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        Dim i As Long = -1
        If (dr.HasRows) Then
            Do While (dr.Read())
                '返回第一个字段，在本例中是用户名 
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = dr.GetValue(0)
            Loop
            dr.Close()
            Return True
        Else
            dr.Close()
            Return False
        End If

    End Function
    ''' <summary>
    ''' This is the same as GetOneVal, but only receipts whose bill is not generated (shifoushengchengzd='否').
    ''' </summary>
    Public Shared Function GetOneVal_zdwsc(ByRef mystr() As String, shijian1 As DateTimePicker, shijian2 As DateTimePicker) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "SELECT  distinct kehumingcheng FROM ShouJianJilu where shifoushengchengzd='否' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  and kehumingcheng is not null"
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        Dim i As Long = -1
        If (dr.HasRows) Then
            Do While (dr.Read())
                '返回第一个字段，在本例中是用户名 
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = dr.GetValue(0)
            Loop
            dr.Close()
            Return True
        Else
            dr.Close()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns every column of the rows in the date range, highest xuhao first. The _zdysc and
    ''' _zdwsc variants below add the shifoushengchengzd condition.
    ''' </summary>
    Shared Function GetAllTableData(shijian1 As DateTimePicker, shijian2 As DateTimePicker) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd1 As String = "select * from ShouJianJilu where shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  order by xuhao DESC"
        ' This name only labels the DataTable inside the DataSet and has no link to the database
        ' table being queried.
        Dim tablename As String = "物流单录入"
        Return GetDataTable(sqlcmd1, tablename, sqlConnection)
    End Function
    Shared Function GetAllTableData_zdysc(shijian1 As DateTimePicker, shijian2 As DateTimePicker) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd1 As String = "select * from ShouJianJilu where shifoushengchengzd='是' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  order by xuhao DESC"
        Dim tablename As String = "物流单录入"
        Return GetDataTable(sqlcmd1, tablename, sqlConnection)
    End Function
    Shared Function GetAllTableData_zdwsc(shijian1 As DateTimePicker, shijian2 As DateTimePicker) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd1 As String = "select * from ShouJianJilu where shifoushengchengzd='否' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  order by xuhao DESC"
        Dim tablename As String = "物流单录入"
        Return GetDataTable(sqlcmd1, tablename, sqlConnection)
    End Function
    ''' <summary>
    ''' This overload narrows the rows to one kehumingcheng. Each single quote in the name is
    ''' doubled, so a'b becomes 'a''b' in the SQL and cannot end the string literal early.
    ''' </summary>
    Shared Function GetAllTableData(shijian1 As DateTimePicker, shijian2 As DateTimePicker, kehuming As String) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd1 As String = "select * from ShouJianJilu where kehumingcheng='" & Replace(kehuming, "'", "''") & "' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  order by xuhao DESC"
        Dim tablename As String = "物流单录入"
        Return GetDataTable(sqlcmd1, tablename, sqlConnection)
    End Function
    Shared Function GetAllTableData_zdysc(shijian1 As DateTimePicker, shijian2 As DateTimePicker, kehuming As String) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd1 As String = "select * from ShouJianJilu where shifoushengchengzd='是' and kehumingcheng='" & Replace(kehuming, "'", "''") & "' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  order by xuhao DESC"
        Dim tablename As String = "物流单录入"
        Return GetDataTable(sqlcmd1, tablename, sqlConnection)
    End Function
    Shared Function GetAllTableData_zdwsc(shijian1 As DateTimePicker, shijian2 As DateTimePicker, kehuming As String) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd1 As String = "select * from ShouJianJilu where shifoushengchengzd='否' and kehumingcheng='" & Replace(kehuming, "'", "''") & "' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#  order by xuhao DESC"
        Dim tablename As String = "物流单录入"
        Return GetDataTable(sqlcmd1, tablename, sqlConnection)
    End Function
    ''' <summary>
    ''' Fills a new DataSet under tablename and returns that table, so the rows come back in the
    ''' order the query sorts them.
    ''' </summary>
    Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim sqlDataAdapter As OleDbDataAdapter = New OleDbDataAdapter()
        Dim ds As DataSet = New DataSet()
        ' This empty table is what comes back when Fill throws, so callers get zero rows rather
        ' than Nothing.
        Dim dt As DataTable = New DataTable()
        Dim command As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            sqlDataAdapter.SelectCommand = command
            sqlDataAdapter.Fill(ds, tablename)
            dt = ds.Tables(tablename)
            Return dt
        Catch ex As Exception
            ' A failure is shown to the user in a message box and is not passed up to the caller.
            MsgBox(ex.ToString)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Counts the rows for one kehumingcheng in the date range, with the same quote doubling and
    ''' date literals as the queries above.
    ''' </summary>
    Shared Function GetKeHuPiaoShu(ByVal kehuming As String, shijian1 As DateTimePicker, shijian2 As DateTimePicker) As Long
        ' Every error is skipped and execution goes on at the next line. A failed query therefore
        ' never sets the function's result, and it returns the default Long value 0.
        On Error Resume Next
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "SELECT COUNT(*) FROM ShouJianJilu where kehumingcheng='" & Replace(kehuming, "'", "''") & "' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#"
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        ' COUNT(*) always yields exactly one row, even when nothing matches, so the result is
        ' normally read here. The Else branch only covers a reader that returns no row.
        If (dr.Read()) Then
            ' The 32-bit count is widened to the Long return type.
            GetKeHuPiaoShu = dr.GetInt32(0)
            dr.Close()
        Else
            GetKeHuPiaoShu = 0
            dr.Close()
        End If
    End Function
    ''' <summary>
    ''' Identical to GetKeHuPiaoShu apart from the '是' condition, and the _zdwsc version below uses
    ''' '否' instead.
    ''' </summary>
    Shared Function GetKeHuPiaoShu_zdysc(ByVal kehuming As String, shijian1 As DateTimePicker, shijian2 As DateTimePicker) As Long
        On Error Resume Next
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "SELECT COUNT(*) FROM ShouJianJilu where shifoushengchengzd='是' and kehumingcheng='" & Replace(kehuming, "'", "''") & "' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#"
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        If (dr.Read()) Then
            GetKeHuPiaoShu_zdysc = dr.GetInt32(0)
            dr.Close()
        Else
            GetKeHuPiaoShu_zdysc = 0
            dr.Close()
        End If
    End Function
    Shared Function GetKeHuPiaoShu_zdwsc(ByVal kehuming As String, shijian1 As DateTimePicker, shijian2 As DateTimePicker) As Long
        On Error Resume Next
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "SELECT COUNT(*) FROM ShouJianJilu where shifoushengchengzd='否' and kehumingcheng='" & Replace(kehuming, "'", "''") & "' and shoujianriqi>= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#"
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        If (dr.Read()) Then
            GetKeHuPiaoShu_zdwsc = dr.GetInt32(0)
            dr.Close()
        Else
            GetKeHuPiaoShu_zdwsc = 0
            dr.Close()
        End If
    End Function
    Shared Function Editonedata_ShengChengZD(ByVal danhao As String, shengchengriqi As DateTime, zhangdanhaoma As String) As Boolean
        ' Stamps the receipt's bill columns; OLE DB binds the ? by position.
        Dim sqlcmdtext As String = "update ShouJianJilu set shifoushengchengzd=?,shengchengzdriqi=?,zhangdanhaoma=? where danhao=?"
        ' The array order must match the order of the ? marks in the SQL, because the names given
        ' here are not used to bind the values.
        Dim paras() As OleDbParameter = { _
                New OleDbParameter("shifoushengchengzd", SqlDbType.VarChar), _
                New OleDbParameter("shengchengzdriqi", SqlDbType.DateTime), _
                New OleDbParameter("zhangdanhaoma", SqlDbType.VarChar), _
                New OleDbParameter("danhao", SqlDbType.VarChar)
            }

        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As OleDbCommand = New OleDbCommand(sqlcmdtext, sqlConnection)
        If (Not paras Is Nothing) Then
            ' paras is always created just above, so the parameters are always added.
            sqlcmd.Parameters.AddRange(paras)
        End If
        ' The values are set after AddRange. This works because the command holds these same
        ' parameter objects.
        paras(0).Value = "是"
        ' Only the date part is stored, so a time of day in shengchengriqi is dropped.
        paras(1).Value = shengchengriqi.Date
        paras(2).Value = zhangdanhaoma
        ' Every row with this danhao is updated, and the result is True if at least one was.
        paras(3).Value = danhao
        ' This is True when at least one row was updated.
        Return sqlcmd.ExecuteNonQuery > 0
    End Function
    ''' <summary>
    ''' Checks whether any ShouJianJilu row with this danhao already has shifoushengchengzd set to
    ''' '是'.
    ''' </summary>
    Shared Function Isnothing(ByVal danhao As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "select * from ShouJianJilu where danhao=? and shifoushengchengzd='是'"
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        ' The parameter's name is ignored, and its value fills the single ? by position.
        cmd.Parameters.AddWithValue("@danhao", danhao)
        Dim dr As OleDbDataReader = cmd.ExecuteReader()
        ' This is True when the waybill's bill is already generated.
        If (dr.Read()) Then
            dr.Close()
            Return True
        Else
            dr.Close()
            Return False
        End If
    End Function
End Class

' Reads and writes rows of the 时效件 rate table over OLE DB, where each row is keyed by customer
' name and destination and holds a per-weight amount, a fixed charge and a minimum charge. Lookups
' and deletes build their WHERE clause from text with single quotes doubled, while inserts and
' updates pass the five field values as parameters. ShengChengMoBan copies every row of the 石重模板
' template table into one customer's rates, using Isnothing to choose between update and insert,
' and the two fee functions read one rate through GetShiZhongData and turn it into a price. Each
' method takes its connection from Db.sqlConnection without opening or closing it, so that
' connection must already be open.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Public Class ShiZhongDBO

    '获得所有符合条件的字符串数据
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        ' Group by returns each distinct customer name once, so the array lists every customer
        ' that has at least one rate row.
        Dim mycommand As OleDbCommand = New OleDbCommand("select 客户名称 from 时效件 group by 客户名称", sqlConnection)
        Dim myreader As OleDbDataReader = mycommand.ExecuteReader()
        ' i starts at -1 so the first ReDim Preserve makes a one-element array; three names end
        ' with indices 0 to 2 and length 3. Appending "" turns a null name into an empty string.
        Dim i As Long = -1
        If myreader.HasRows Then
            Do While myreader.Read()
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = myreader.GetValue(0) & ""
            Loop

            myreader.Close()
            Return True
        End If
        ' With no rows the array passed in is left as it was and False is returned.
        myreader.Close()
        Return False
    End Function
    '从数据库中提取表信息，然后可以赋值到datagridview
    Public Shared Function GetTableData(ByVal kehuming As String) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        ' Single quotes in the name are doubled so it stays one quoted literal: A'B becomes
        ' 'A''B'.
        Dim sqlcmd As String = "SELECT [序号],[客户名称] ,[目的地],[金额],[估定价] ,[最低收费]  from 时效件 where (客户名称='" + Replace(kehuming, "'", "''") + "') "
        Dim tablename As String = "时效件"
        Return GetDataTable(sqlcmd, tablename, sqlConnection)
    End Function

    ''' <summary>
    ''' Fills a DataSet under the given table name and returns that table; on any error it shows the
    ''' exception text in a message box and returns a new empty DataTable, so callers get an empty
    ''' table instead of an exception.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim sqlDataAdapter1 As OleDbDataAdapter = New OleDbDataAdapter()
        Dim mydataset1 As DataSet = New DataSet()
        Dim mydatatable As DataTable = New DataTable()
        Dim mycommand1 As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)

        Try
            '执行sql 查询
            sqlDataAdapter1.SelectCommand = mycommand1
            sqlDataAdapter1.Fill(mydataset1, tablename)
            mydatatable = mydataset1.Tables(tablename)
            Return mydatatable
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return mydatatable
        End Try
    End Function


    '判断某个条目是否存在
    Public Shared Function Isnothing(ByVal kehuming As String, ByVal mudidi As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim mycommand As OleDbCommand = New OleDbCommand("select * from 时效件 where (客户名称='" + Replace(kehuming, "'", "''") + "'AND [目的地]='" + Replace(mudidi, "'", "''") + "') ", sqlConnection)
        Dim myreader As OleDbDataReader = mycommand.ExecuteReader()

        ' True means at least one row matches both the customer and the destination; only the
        ' first row is read.
        If myreader.Read() Then
            myreader.Close()
            Return True
        Else
            myreader.Close()
            Return False
        End If

    End Function
    ''' <summary>
    ''' True when the customer has at least one rate row, whatever its destination.
    ''' </summary>
    Public Shared Function Isnothing_kehuming(ByVal kehuming As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim mycommand As OleDbCommand = New OleDbCommand("select * from 时效件 where (客户名称='" + Replace(kehuming, "'", "''") + "') ", sqlConnection)
        Dim myreader As OleDbDataReader = mycommand.ExecuteReader()

        If myreader.Read() Then
            myreader.Close()
            Return True
        Else
            myreader.Close()
            Return False
        End If

    End Function
    ''' <summary>
    ''' OLE DB binds parameters by position, not by name, so the order of ParamArr must match the
    ''' order of the placeholders in the VALUES list. All five values are sent as text, and [序号] is
    ''' not set here.
    ''' </summary>
    Public Shared Function Addonedata(ByVal myshougong As ShiZhong) As Boolean
        Dim insertstr As String = "INSERT into 时效件([客户名称],[目的地],[金额],[估定价],[最低收费]) values (@客户名称,@目的地,@金额,@估定价,@最低收费)"
        Dim ParamArr As OleDbParameter() = New OleDbParameter() {New OleDbParameter("@客户名称", SqlDbType.VarChar),
            New OleDbParameter("@目的地", SqlDbType.VarChar),
            New OleDbParameter("@金额", SqlDbType.VarChar),
            New OleDbParameter("@估定价", SqlDbType.VarChar),
            New OleDbParameter("@最低收费", SqlDbType.VarChar)}
        Dim sqlConnection As OleDbConnection = Db.sqlConnection

        Dim sqlcmd As OleDbCommand = New OleDbCommand(insertstr, sqlConnection)

        If ParamArr IsNot Nothing Then
            sqlcmd.Parameters.AddRange(ParamArr)
        End If
        ParamArr(0).Value = myshougong.kehuming
        ParamArr(1).Value = myshougong.mudidi
        ParamArr(2).Value = myshougong.jine
        ParamArr(3).Value = myshougong.gudingjie
        ParamArr(4).Value = myshougong.zuidingshoufei


        Return sqlcmd.ExecuteNonQuery() > 0
    End Function

    ''' <summary>
    ''' The row is found by the object's own customer name and destination, and those same two
    ''' values are written back, so this changes only the three amounts. Renaming a customer or
    ''' destination needs Editonedata1, which finds the row by [序号]. Returns True when at least one
    ''' row was updated.
    ''' </summary>
    Public Shared Function Editonedata(ByVal myshougong As ShiZhong) As Boolean
        Dim updatastr As String
        updatastr = "UPDATE 时效件 set [客户名称]=@客户名称, [目的地]=@目的地, [金额]=@金额, [估定价]=@估定价, [最低收费]=@最低收费  WHERE (客户名称='" + Replace(myshougong.kehuming, "'", "''") + "'AND [目的地]='" + Replace(myshougong.mudidi, "'", "''") + "') "
        Dim ParamArr As OleDbParameter() = New OleDbParameter() {New OleDbParameter("@客户名称", SqlDbType.VarChar),
                                                                 New OleDbParameter("@目的地", SqlDbType.VarChar),
                                                                 New OleDbParameter("@金额", SqlDbType.VarChar),
                                                                 New OleDbParameter("@估定价", SqlDbType.VarChar),
                                                                 New OleDbParameter("@最低收费", SqlDbType.VarChar)}
        Dim sqlConnection As OleDbConnection = Db.sqlConnection

        Dim sqlcmd As OleDbCommand = New OleDbCommand(updatastr, sqlConnection)

        If ParamArr IsNot Nothing Then
            sqlcmd.Parameters.AddRange(ParamArr)
        End If
        ParamArr(0).Value = myshougong.kehuming
        ParamArr(1).Value = myshougong.mudidi
        ParamArr(2).Value = myshougong.jine
        ParamArr(3).Value = myshougong.gudingjie
        ParamArr(4).Value = myshougong.zuidingshoufei


        Return sqlcmd.ExecuteNonQuery() > 0
    End Function
    Public Shared Function Editonedata1(ByVal myshougong As ShiZhong) As Boolean
        Dim updatastr As String
        ' xuhao is joined into the SQL text unquoted, so it must hold number text.
        updatastr = "UPDATE 时效件 set [客户名称]=@客户名称, [目的地]=@目的地, [金额]=@金额, [估定价]=@估定价, [最低收费]=@最低收费  WHERE [序号]=" & myshougong.xuhao & ""
        Dim ParamArr As OleDbParameter() = New OleDbParameter() {New OleDbParameter("@客户名称", SqlDbType.VarChar),
            New OleDbParameter("@目的地", SqlDbType.VarChar),
            New OleDbParameter("@金额", SqlDbType.VarChar),
            New OleDbParameter("@估定价", SqlDbType.VarChar),
            New OleDbParameter("@最低收费", SqlDbType.VarChar)}
        Dim sqlConnection As OleDbConnection = Db.sqlConnection

        Dim sqlcmd As OleDbCommand = New OleDbCommand(updatastr, sqlConnection)

        If ParamArr IsNot Nothing Then
            sqlcmd.Parameters.AddRange(ParamArr)
        End If
        ParamArr(0).Value = myshougong.kehuming
        ParamArr(1).Value = myshougong.mudidi
        ParamArr(2).Value = myshougong.jine
        ParamArr(3).Value = myshougong.gudingjie
        ParamArr(4).Value = myshougong.zuidingshoufei


        Return sqlcmd.ExecuteNonQuery() > 0
    End Function
    ''' <summary>
    ''' Removes only the rate for this customer and destination; True when at least one row was
    ''' deleted.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal kehuming As String, ByVal mudidi As String) As Boolean
        Dim deletecmd As String = "delete from 时效件 where (客户名称='" + Replace(kehuming, "'", "''") + "'AND [目的地]='" + Replace(mudidi, "'", "''") + "') "
        Dim sqlConnection As OleDbConnection = Db.sqlConnection

        Dim sqlcmd As OleDbCommand = New OleDbCommand(deletecmd, sqlConnection)
        Return sqlcmd.ExecuteNonQuery() > 0
    End Function
    ''' <summary>
    ''' Removes the customer's rates for every destination; True when at least one row was deleted.
    ''' </summary>
    Public Shared Function Delete(ByVal kehuming As String) As Boolean
        Dim deletecmd As String = "delete from 时效件 where (客户名称='" + Replace(kehuming, "'", "''") + "') "
        Dim sqlConnection As OleDbConnection = Db.sqlConnection

        Dim sqlcmd As OleDbCommand = New OleDbCommand(deletecmd, sqlConnection)
        Return sqlcmd.ExecuteNonQuery() > 0
    End Function


    Public Shared Function ShengChengMoBan(ByVal kehuming As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        ' The template's [固定节] and [最大手费] columns are read by position into gudingjie and
        ' zuidingshoufei. Rows come in 序号 order.
        Dim mycommand As OleDbCommand = New OleDbCommand("select [目的地],[金额],[固定节],[最大手费] from 石重模板 order by 序号 ASC", sqlConnection)
        Dim myreader As OleDbDataReader = mycommand.ExecuteReader()
        Dim i As Long = -1
        If myreader.HasRows Then
            Do While myreader.Read()
                Dim myshizhong As New ShiZhong
                ' Each field has its own Try, so one null or unconvertible cell falls back to ""
                ' or "0" without losing the rest of the row.
                Try
                    myshizhong.mudidi = myreader.GetValue(0)

                Catch ex As Exception
                    myshizhong.mudidi = ""
                End Try
                Try
                    myshizhong.jine = myreader.GetValue(1)

                Catch ex As Exception
                    myshizhong.jine = "0"
                End Try
                Try
                    myshizhong.gudingjie = myreader.GetValue(2)

                Catch ex As Exception
                    myshizhong.gudingjie = "0"
                End Try
                Try
                    myshizhong.zuidingshoufei = myreader.GetValue(3)

                Catch ex As Exception
                    myshizhong.zuidingshoufei = "0"
                End Try
                myshizhong.kehuming = kehuming
                ' A destination the customer already has is updated in place, and a new one is
                ' inserted, so running this again for the same customer overwrites amounts instead
                ' of adding rows. The results of Editonedata and Addonedata are not checked.
                If Isnothing(myshizhong.kehuming, myshizhong.mudidi) Then
                    Editonedata(myshizhong)
                Else
                    Addonedata(myshizhong)
                End If

            Loop
            myreader.Close()
            ' True only means the template had rows, not that each write succeeded.
            Return True
        End If
        myreader.Close()
        Return False
    End Function
    '2017.1.17
    '提取时效件数据
    Public Shared Function GetShiZhongData(ByVal jifeimingcheng As String, ByVal mudidi As String) As ShiZhong
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim mycommand As OleDbCommand = New OleDbCommand("select [客户名称],[目的地],[金额],[估定价],[最低收费]  from 时效件 where (客户名称='" + Replace(jifeimingcheng, "'", "''") + "'AND [目的地]='" + Replace(mudidi, "'", "''") + "') ", sqlConnection)
        Dim myreader As OleDbDataReader = mycommand.ExecuteReader()
        Dim myshizhong As New ShiZhong
        ' If no rate is found, the new ShiZhong is returned with its fields unset. An empty cell
        ' reads as "", the minimum charge as "0".
        If myreader.Read() Then
            myshizhong.kehuming = myreader.GetValue(0) & ""
            myshizhong.mudidi = myreader.GetValue(1) & ""
            myshizhong.jine = myreader.GetValue(2) & ""
            myshizhong.gudingjie = myreader.GetValue(3) & ""
            Try
                myshizhong.zuidingshoufei = myreader.GetValue(4)
            Catch ex As Exception
                myshizhong.zuidingshoufei = "0"
            End Try

            myreader.Close()
            Return myshizhong
        End If
        myreader.Close()
        Return myshizhong
    End Function
    '2020.8.22
    '计算时效件运费
    Public Shared Function JiSuanFeiYong(ByVal zhongliang As String, ByVal mudidi As String, ByVal jifeimingcheng As String) As String
        Dim myshizhong As ShiZhong = GetShiZhongData(jifeimingcheng, mudidi)
        Dim st As Double
        ' Fee = max(round(amount × weight, 2), minimum) + fixed charge. Example: amount "1.5" and
        ' weight "12.3" give 18.45, a minimum of "20" raises it to 20, and a fixed charge of "5"
        ' gives 25. Val reads leading numeric text and gives 0 for text that is not a number.
        st = Math.Round(Val(myshizhong.jine) * Val(zhongliang), 2)
        If st < Val(myshizhong.zuidingshoufei) Then
            st = Val(myshizhong.zuidingshoufei)
        End If
        ' The Double is returned as text through the String return type.
        Return st + Val(myshizhong.gudingjie)
    End Function
    'shizhongyouhui
    Public Shared Function JiSuanFeiYong_ShiZhongYouHui(ByVal zhongliang As String, ByVal mudidi As String, ByVal jifeimingcheng As String, ByVal youhuizhi As String) As String
        Dim myshizhong As ShiZhong = GetShiZhongData(jifeimingcheng, mudidi)
        Dim st As Double
        ' The discount factor multiplies the amount before the weight, and rounding happens once
        ' on the whole product: amount 2, discount 0.8 and weight 10 give 16.
        st = Math.Round(Val(myshizhong.jine) * Val(youhuizhi) * Val(zhongliang), 2)
        ' The minimum is applied after the discount, so a discount never takes the fee below it;
        ' with minimum 20 and fixed charge 3 the example above gives 23.
        If st < Val(myshizhong.zuidingshoufei) Then
            st = Val(myshizhong.zuidingshoufei)
        End If
        Return st + Val(myshizhong.gudingjie)
    End Function
End Class

' Reads and writes the monthly settlement table and the receipt records it is built from, using
' OleDb commands on the shared connection. Receipts in a date range chosen with pickers, whose
' settled flag is not '是', can be listed by customer, counted, or loaded into a DataTable, and
' RiQi builds the date clause they all share. Settlement rows are added or updated field by field
' with positional parameters, and the month tag is recomputed from the account month each time.
' Editonedata_ShengChengZD sets a receipt's flag to '是', which removes it from every later
' unsettled-receipt query. Editonedata_YueJieKuanJinE adjusts a bill's stored amount by reading it
' through GetYuanShiJinE and writing back the sum.
Imports System.Data.OleDb
''' <summary>
''' Data access for the ZhangDanYueJieKuan settlement table. Every method uses the shared
''' Db.sqlConnection as it is and never opens or closes it, so it must already be open.
''' </summary>
Public Class KeHuYueJieKuanDBO

    ''' <summary>
    ''' Returns the distinct customers with receipts in the inclusive date range not yet in a settlement.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Boolean
        ' Starting with one empty element means a caller with no matching receipts still gets a
        ' one-element array holding "", alongside False.
        ReDim mystr(0)
        mystr(0) = ""
        Dim SQLConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        ' Receipts already flagged '是' are excluded. A flag that is Null also fails the <> test,
        ' because a comparison with Null is not true in SQL.
        sqlcmd = "select DISTINCT kehumingcheng from ShouJianJilu where shifoushengchengyjk <> '是' and " & RiQi(shijian1, shijian2)
        Dim mycom = New System.Data.OleDb.OleDbCommand(sqlcmd, SQLConnection)
        Dim myReader As OleDb.OleDbDataReader
        myReader = mycom.ExecuteReader()
        Dim i As Long
        ' i starts at -1 so the first row lands at index 0. Each row then grows the array by
        ' exactly one while keeping the names already stored.
        i = -1
        If myReader.HasRows Then
            While myReader.Read() = True
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = myReader.GetValue(0)
            End While
            myReader.Close()
            Return True
        Else
            myReader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Collects the first column of every settlement row for one account month and customer, in
    ''' serial-number order. Unlike the date-range overload, mystr is not reset first, so when
    ''' nothing matches the caller's array is left as it was and False comes back.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String, ByVal yuefen As String, ByVal kehuming As String) As Boolean
        Dim SQLConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        ' Quotes are doubled so that a month or name containing an apostrophe stays inside the
        ' string literal.
        sqlcmd = "select * from ZhangDanYueJieKuan where " & _
        "[账目月份] = '" & _
        Replace(yuefen, "'", "''") & "' and [客户名称] = '" & _
        Replace(kehuming, "'", "''") & _
        "' order by [流水号]"
        Dim mycom = New System.Data.OleDb.OleDbCommand(sqlcmd, SQLConnection)
        Dim myReader As OleDb.OleDbDataReader
        myReader = mycom.ExecuteReader()
        Dim i As Long
        i = -1
        If myReader.HasRows Then
            While myReader.Read() = True
                i = i + 1
                ReDim Preserve mystr(i)
                ' Because the query is select *, index 0 is whichever column the table lists
                ' first.
                mystr(i) = myReader.GetValue(0)
            End While
            myReader.Close()
            Return True
        Else
            myReader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same as the month-and-customer overload but across all customers of the month. There is no
    ''' order by, so element order is whatever the provider returns, and mystr is again left
    ''' untouched when nothing matches.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String, ByVal yuefen As String) As Boolean
        Dim SQLConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        sqlcmd = "select * from ZhangDanYueJieKuan where " & _
        "[账目月份] = '" & _
        Replace(yuefen, "'", "''") & "'"
        Dim mycom = New System.Data.OleDb.OleDbCommand(sqlcmd, SQLConnection)
        Dim myReader As OleDb.OleDbDataReader
        myReader = mycom.ExecuteReader()
        Dim i As Long
        i = -1
        If myReader.HasRows Then
            While myReader.Read() = True
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = myReader.GetValue(0)
            End While
            myReader.Close()
            Return True
        Else
            myReader.Close()
            Return False
        End If
    End Function

    '获取账单表数据
    Public Shared Function GetzhangdanTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As DataTable
        Dim nZDTable As String = "ShouJianJilu"
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        sqlcmd = "select * from " & nZDTable & " where shifoushengchengyjk <> '是' and " & RiQi(shijian1, shijian2)
        Dim mytablename As String = "zhangdantable"
        ' Returns every column of each unsettled receipt in the range, in a table named
        ' zhangdantable. Errors are handled inside GetDataTable.
        Return GetDataTable(sqlcmd, mytablename, sqlConnection)
    End Function

    ''' <summary>
    ''' Narrows the same unsettled-receipt query to one customer, matched on the exact name.
    ''' </summary>
    Public Shared Function GetzhangdanTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal kehuname As String) As DataTable
        Dim nZDTable As String = "ShouJianJilu"
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        sqlcmd = "select * from " & nZDTable & " where shifoushengchengyjk <> '是' and " & RiQi(shijian1, shijian2) & " and kehumingcheng = '" & _
        Replace(kehuname, "'", "''") & "'"
        Dim mytablename As String = "zhangdantable"
        Return GetDataTable(sqlcmd, mytablename, sqlConnection)
    End Function

    ''' <summary>
    ''' Fills a fresh DataSet and hands back the named table. On any exception a message box shows
    ''' the full exception text and the caller receives the empty DataTable created at the start, so
    ''' an empty result can mean either no rows or a failure.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim sqlDataAdapter As New OleDbDataAdapter
        Dim MyDataSet As New DataSet
        Dim tables As New DataTable

        Dim sqlCommand As New OleDbCommand(sqlcmd, sqlConnection)

        Try
            sqlDataAdapter.SelectCommand = sqlCommand
            sqlDataAdapter.Fill(MyDataSet, tablename)
            tables = MyDataSet.Tables(tablename)
            Return tables
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return tables
        End Try
    End Function

    '按客户获取票数
    Public Shared Function GetKeHuPiaoShu(ByVal kehuming As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Long
        ' With On Error Resume Next, any failure skips to the next statement instead of raising.
        ' If the count is never assigned, the function returns Long's default of 0.
        On Error Resume Next
        Dim SQLConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        sqlcmd = "select Count(*) from ShouJianJilu" & _
        " where " & "kehumingcheng = '" & Replace(kehuming, "'", "''") & "' and shifoushengchengyjk <> '是' and " & RiQi(shijian1, shijian2)
        Dim mycom = New System.Data.OleDb.OleDbCommand(sqlcmd, SQLConnection)
        Dim myReader As OleDbDataReader
        myReader = mycom.ExecuteReader()
        ' Count(*) yields one row even when nothing matches, so the usual result is that row's
        ' value, which is 0 for no receipts. The Else branch only covers a reader with no row.
        If myReader.Read() Then
            GetKeHuPiaoShu = myReader.GetInt32(0)
            myReader.Close()
        Else
            GetKeHuPiaoShu = 0
            myReader.Close()
        End If
    End Function
    ''' <summary>
    ''' Returns True when at least one settlement row already exists for the month and customer, and
    ''' False when none does. Only the first row is read.
    ''' </summary>
    Public Shared Function Isnothing(ByVal yuefen As String, ByVal kehuming As String) As Boolean
        Dim SQLConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        sqlcmd = "select * from ZhangDanYueJieKuan where " & _
        "[账目月份] = '" & Replace(yuefen, "'", "''") & "' and [客户名称] = '" & _
        Replace(kehuming, "'", "''") & "'"
        Dim mycom = New System.Data.OleDb.OleDbCommand(sqlcmd, SQLConnection)
        Dim myReader As OleDb.OleDbDataReader
        myReader = mycom.ExecuteReader()
        If myReader.Read Then
            myReader.Close()
            Return True
        Else
            myReader.Close()
            Return False
        End If
    End Function

    '修改数据
    Public Shared Function Editonedata(ByVal myshougong As KeHuYueJieKuan) As Boolean
        Dim sqlConnection As OleDbConnection
        Dim sqlcmd As String
        Dim Myparameters() As OleDbParameter

        ' OleDb binds ? placeholders by position, not by the names given to the parameters, so the
        ' array below must keep exactly the order of the columns listed here. The row is found by
        ' the object's own month and customer, so writing those two columns assigns the values it
        ' was matched on, and every row sharing that pair is updated.
        sqlcmd = "Update ZhangDanYueJieKuan set " & _
                            "[账目月份] = ?, " & _
                            "[客户名称] = ?, " & _
                            "[起始日期] = ?, " & _
                            "[结束日期] = ?, " & _
                            "[支付类型] = ?, " & _
                            "[账面金额] = ?, " & _
                            "[核对金额] = ?, " & _
                            "[打印发票时间] = ?, " & _
                            "[发票送出人] = ?, " & _
                            "[发票确认接收] = ?, " & _
                            "[预计支付时间] = ?, " & _
                            "[客户支付金额] = ?, " & _
                            "[客户支付时间] = ?, " & _
                            "[是否完结] = ?, " & _
                            "[备注] = ?, " & _
                            "[负责业务员] = ?, " & _
                            "[月份标识] = ?, " & _
                            "[月结款账单号码] = ? " & _
                            "where [账目月份] = '" & Replace(myshougong.zhangmuyuefen, "'", "''") & "' and [客户名称] = '" & _
                            Replace(myshougong.kuhumingcheng, "'", "''") & "'"

        ' ReDim with 17 gives 18 slots, one per placeholder.
        ReDim Myparameters(17)
        Myparameters(0) = New OleDbParameter("[账目月份]", SqlDbType.VarChar)
        Myparameters(1) = New OleDbParameter("[客户名称]", SqlDbType.VarChar)
        Myparameters(2) = New OleDbParameter("[起始日期]", SqlDbType.DateTime)
        Myparameters(3) = New OleDbParameter("[结束日期]", SqlDbType.DateTime)
        Myparameters(4) = New OleDbParameter("[支付类型]", SqlDbType.VarChar)
        Myparameters(5) = New OleDbParameter("[账面金额]", SqlDbType.VarChar)
        Myparameters(6) = New OleDbParameter("[核对金额]", SqlDbType.VarChar)
        Myparameters(7) = New OleDbParameter("[打印发票时间]", SqlDbType.DateTime)
        Myparameters(8) = New OleDbParameter("[发票送出人]", SqlDbType.VarChar)
        Myparameters(9) = New OleDbParameter("[发票确认接收]", SqlDbType.VarChar)
        Myparameters(10) = New OleDbParameter("[预计支付时间]", SqlDbType.DateTime)
        Myparameters(11) = New OleDbParameter("[客户支付金额]", SqlDbType.VarChar)
        Myparameters(12) = New OleDbParameter("[客户支付时间]", SqlDbType.DateTime)
        Myparameters(13) = New OleDbParameter("[是否完结]", SqlDbType.VarChar)
        Myparameters(14) = New OleDbParameter("[备注]", SqlDbType.VarChar)
        Myparameters(15) = New OleDbParameter("[负责业务员]", SqlDbType.VarChar)
        Myparameters(16) = New OleDbParameter("[月份标识]", SqlDbType.VarChar)
        Myparameters(17) = New OleDbParameter("[月结款账单号码]", SqlDbType.VarChar)

        sqlConnection = Db.sqlConnection
        Dim myCmd = New System.Data.OleDb.OleDbCommand(sqlcmd, sqlConnection)

        If (Myparameters IsNot Nothing) Then
            ' The parameters are added before their values are set. This works because the command
            ' holds the same parameter objects whose Value is filled in afterwards.
            myCmd.Parameters.AddRange(Myparameters)
        End If

        ' The month tag is always recomputed from the account month, so any tag already on the
        ' object is replaced. An account month that CDate cannot parse raises an error before
        ' anything is written.
        myshougong.yuefenbiaoshi = getshijian(myshougong.zhangmuyuefen)
        Myparameters(0).Value = myshougong.zhangmuyuefen
        Myparameters(1).Value = myshougong.kuhumingcheng
        Myparameters(2).Value = myshougong.qishiriqi
        Myparameters(3).Value = myshougong.jieshuriqi
        Myparameters(4).Value = myshougong.zhifuleixing
        Myparameters(5).Value = myshougong.zhangmianjine
        Myparameters(6).Value = myshougong.heduijinge
        Myparameters(7).Value = myshougong.dayinfapiaoshijian
        Myparameters(8).Value = myshougong.fapiaosongchuren
        Myparameters(9).Value = myshougong.fapiaoquerenjieshou
        Myparameters(10).Value = myshougong.yujizhifushijian
        Myparameters(11).Value = myshougong.kehuzhifujine
        Myparameters(12).Value = myshougong.kehuzhifushijian
        Myparameters(13).Value = myshougong.shifouwanjie
        Myparameters(14).Value = myshougong.beizhu
        Myparameters(15).Value = myshougong.fuzeyewuyuan
        Myparameters(16).Value = myshougong.yuefenbiaoshi
        Myparameters(17).Value = myshougong.yuejiekuanzhangdanhaoma

        ' Returns True when at least one row changed. A month-customer pair with no settlement row
        ' gives False, and no row is inserted.
        If myCmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '获取时间
    Public Shared Function getshijian(ByVal yuefen As String) As String
        Dim myyear, mymonth As String
        ' CDate parses by the current culture's date rules and throws when yuefen is not a date.
        Dim mydate As Date = CDate(yuefen)
        myyear = mydate.Year
        mymonth = mydate.Month
        ' A month of 3 gives "3", which is padded to "03". The result is therefore the year
        ' followed by a two-digit month, so tags compare in calendar order as text.
        If Len(mymonth) = 1 Then
            mymonth = "0" & mymonth
        End If

        Return myyear & mymonth
    End Function

    Private Shared Function RiQi(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As String
        ' The start bound is inclusive. The end bound is the day after the second picker, compared
        ' with <, so the whole last day counts, including times after midnight: an end picker on
        ' the 31st yields < the 1st of the next month. Only the date part of each picker is used,
        ' and # marks delimit date literals in this SQL dialect.
        Return "shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and shoujianriqi < #" & Format(shijian2.Value.AddDays(1), "yyyy-MM-dd") & "#"
    End Function

    '添加
    Public Shared Function Addonedata(ByVal myshougong As KeHuYueJieKuan) As Boolean
        ' The column list and the placeholder list below must have the same length and order, 18
        ' each, since values bind to the ? marks by position.
        Dim myziduan As String = "[账目月份], " & _
        "[客户名称], " & _
        "[起始日期], " & _
        "[结束日期], " & _
        "[支付类型], " & _
        "[账面金额], " & _
        "[核对金额], " & _
        "[打印发票时间], " & _
        "[发票送出人], " & _
        "[发票确认接收], " & _
        "[预计支付时间], " & _
        "[客户支付金额], " & _
        "[客户支付时间], " & _
        "[是否完结], " & _
        "[备注], " & _
        "[负责业务员], " & _
        "[月份标识], " & _
        "[月结款账单号码]"
        Dim mycanshu As String = "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?, " & _
        "?"
        Dim sqlConnection As OleDbConnection
        Dim sqlcmd As String
        Dim Myparameters() As OleDbParameter

        sqlcmd = "insert into ZhangDanYueJieKuan(" & myziduan & ") values (" & mycanshu & ")"

        ReDim Myparameters(17)
        Myparameters(0) = New OleDbParameter("[账目月份]", SqlDbType.VarChar)
        Myparameters(1) = New OleDbParameter("[客户名称]", SqlDbType.VarChar)
        Myparameters(2) = New OleDbParameter("[起始日期]", SqlDbType.DateTime)
        Myparameters(3) = New OleDbParameter("[结束日期]", SqlDbType.DateTime)
        Myparameters(4) = New OleDbParameter("[支付类型]", SqlDbType.VarChar)
        Myparameters(5) = New OleDbParameter("[账面金额]", SqlDbType.VarChar)
        Myparameters(6) = New OleDbParameter("[核对金额]", SqlDbType.VarChar)
        Myparameters(7) = New OleDbParameter("[打印发票时间]", SqlDbType.DateTime)
        Myparameters(8) = New OleDbParameter("[发票送出人]", SqlDbType.VarChar)
        Myparameters(9) = New OleDbParameter("[发票确认接收]", SqlDbType.VarChar)
        Myparameters(10) = New OleDbParameter("[预计支付时间]", SqlDbType.DateTime)
        Myparameters(11) = New OleDbParameter("[客户支付金额]", SqlDbType.VarChar)
        Myparameters(12) = New OleDbParameter("[客户支付时间]", SqlDbType.DateTime)
        Myparameters(13) = New OleDbParameter("[是否完结]", SqlDbType.VarChar)
        Myparameters(14) = New OleDbParameter("[备注]", SqlDbType.VarChar)
        Myparameters(15) = New OleDbParameter("[负责业务员]", SqlDbType.VarChar)
        Myparameters(16) = New OleDbParameter("[月份标识]", SqlDbType.VarChar)
        Myparameters(17) = New OleDbParameter("[月结款账单号码]", SqlDbType.VarChar)

        sqlConnection = Db.sqlConnection
        Dim myCmd = New System.Data.OleDb.OleDbCommand(sqlcmd, sqlConnection)

        If (Myparameters IsNot Nothing) Then
            myCmd.Parameters.AddRange(Myparameters)
        End If

        ' As in Editonedata, the month tag is derived from the account month before binding,
        ' replacing whatever the object held.
        myshougong.yuefenbiaoshi = getshijian(myshougong.zhangmuyuefen)
        Myparameters(0).Value = myshougong.zhangmuyuefen
        Myparameters(1).Value = myshougong.kuhumingcheng
        Myparameters(2).Value = myshougong.qishiriqi
        Myparameters(3).Value = myshougong.jieshuriqi
        Myparameters(4).Value = myshougong.zhifuleixing
        Myparameters(5).Value = myshougong.zhangmianjine
        Myparameters(6).Value = myshougong.heduijinge
        Myparameters(7).Value = myshougong.dayinfapiaoshijian
        Myparameters(8).Value = myshougong.fapiaosongchuren
        Myparameters(9).Value = myshougong.fapiaoquerenjieshou
        Myparameters(10).Value = myshougong.yujizhifushijian
        Myparameters(11).Value = myshougong.kehuzhifujine
        Myparameters(12).Value = myshougong.kehuzhifushijian
        Myparameters(13).Value = myshougong.shifouwanjie
        Myparameters(14).Value = myshougong.beizhu
        Myparameters(15).Value = myshougong.fuzeyewuyuan
        Myparameters(16).Value = myshougong.yuefenbiaoshi
        Myparameters(17).Value = myshougong.yuejiekuanzhangdanhaoma

        ' No existence check runs here. Callers can use Isnothing beforehand to learn whether the
        ' month and customer already have a row.
        If myCmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '生成月结款账单时，根据单号修改收件记录的月结款生成日期和账单号码
    Public Shared Function Editonedata_ShengChengZD(ByVal danhao As String, ByVal shengchengriqi As Date, ByVal zhangdanhaoma As String) As Boolean
        ' Marks receipts with this order number as included in a settlement. The '是' flag is what
        ' every unsettled-receipt query above filters out, so after this call those receipts drop
        ' out of GetOneVal, GetzhangdanTableData and GetKeHuPiaoShu.
        Dim sqlConnection As OleDbConnection
        Dim sqlcmd As String
        Dim Myparameters() As OleDbParameter

        sqlcmd = "Update ShouJianJilu set " & _
                            "shifoushengchengyjk = ?, " & _
                            "shengchengyjkriqi = ?, " & _
                            "yjkzhangdanhaoma = ? " & _
                            "where danhao = '" & Replace(danhao, "'", "''") & "'"

        ReDim Myparameters(2)
        Myparameters(0) = New OleDbParameter("shifoushengchengyjk", SqlDbType.VarChar)
        Myparameters(1) = New OleDbParameter("shengchengyjkriqi", SqlDbType.DateTime)
        Myparameters(2) = New OleDbParameter("yjkzhangdanhaoma", SqlDbType.VarChar)

        sqlConnection = Db.sqlConnection
        Dim myCmd = New System.Data.OleDb.OleDbCommand(sqlcmd, sqlConnection)

        If (Myparameters IsNot Nothing) Then
            myCmd.Parameters.AddRange(Myparameters)
        End If

        Myparameters(0).Value = "是"
        Myparameters(1).Value = shengchengriqi
        Myparameters(2).Value = zhangdanhaoma

        ' Returns False when no receipt has that number. Every receipt sharing the number is
        ' updated.
        If myCmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    '获取账面金额
    Public Shared Function GetYuanShiJinE(ByVal zhangdanhaoma As String) As Double
        ' Returns the stored book amount of the first settlement row with this bill number, as a
        ' Double. Val reads the leading numeric part of the value, so "120.5" becomes 120.5 and
        ' text without a leading number becomes 0. A conversion error or a missing bill also gives
        ' 0.
        Dim sqlConnection As OleDbConnection
        Dim sqlcmd As String
        Dim myjine As Double = 0.0
        sqlConnection = Db.sqlConnection
        sqlcmd = "select [账面金额] from ZhangDanYueJieKuan where [月结款账单号码] = '" & Replace(zhangdanhaoma, "'", "''") & "'"
        Dim mycom = New System.Data.OleDb.OleDbCommand(sqlcmd, sqlConnection)
        Dim myReader As OleDb.OleDbDataReader
        myReader = mycom.ExecuteReader()
        If myReader.Read() Then
            Try
                myjine = Val(myReader.GetValue(0))
            Catch ex As Exception
                myjine = 0.0
            End Try
            myReader.Close()
            Return myjine
        Else
            myjine = 0.0
            myReader.Close()
            Return myjine
        End If
    End Function

    '根据账单号码修改月结款数据的金额
    Public Shared Function Editonedata_YueJieKuanJinE(ByVal zhangdanhaoma As String, ByVal zengliang As Double) As Boolean
        ' Adds zengliang to the bill's current book amount and stores the sum as text, so a
        ' negative increment lowers it: a stored "100.5" plus 20 writes "120.5". The read and the
        ' write are separate commands. A bill number with no row reads as 0, then updates nothing,
        ' and the method returns False.
        Dim sqlConnection As OleDbConnection
        Dim sqlcmd As String
        Dim Myparameters() As OleDbParameter
        Dim yuanshijine As Double = 0.0
        yuanshijine = GetYuanShiJinE(zhangdanhaoma)
        sqlcmd = "Update ZhangDanYueJieKuan set " & _
                            "[账面金额] = ? " & _
                            "where [月结款账单号码] = '" & Replace(zhangdanhaoma, "'", "''") & "'"

        ReDim Myparameters(0)
        Myparameters(0) = New OleDbParameter("[账面金额]", SqlDbType.VarChar)

        sqlConnection = Db.sqlConnection
        Dim myCmd = New System.Data.OleDb.OleDbCommand(sqlcmd, sqlConnection)

        If (Myparameters IsNot Nothing) Then
            myCmd.Parameters.AddRange(Myparameters)
        End If

        ' The sum is sent as a string because the amount column is bound as VarChar here, just as
        ' in Addonedata and Editonedata.
        Myparameters(0).Value = CStr(yuanshijine + zengliang)

        If myCmd.ExecuteNonQuery() > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

End Class

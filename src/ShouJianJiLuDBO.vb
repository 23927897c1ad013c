' Reads and writes rows of the ShouJianJilu table with OleDb commands on the connection in
' Db.sqlConnection, and also offers a letter-to-code lookup that touches no data. GetAllTableData
' builds a date-range query and hands it to GetDataTable, which fills a DataTable and turns any
' failure into a message box and an empty table. Isnothing, Addonedata, Editonedata and
' DeleteOneDanHao each build their own command keyed on the danhao column and let database
' exceptions reach the caller. The write methods report success as whether at least one row was
' affected. The class keeps no state of its own, and every method is Shared.
Imports System.Data
Imports System.Data.OleDb
''' <summary>
''' Data access for the ShouJianJilu parcel log. Every method uses the shared CommonTools.Db
''' connection.
''' </summary>
Public Class ShouJianJiLuDBO
    ''' <summary>
    ''' Returns the rows whose shoujianriqi falls between the dates of the two pickers, both ends
    ''' included, and gives back whatever GetDataTable gives, including an empty table on error.
    ''' </summary>
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        ' Only the date part of each picker value is kept and wrapped in # delimiters as a date
        ' literal, so a time chosen in shijian2 becomes midnight of that day. A row on that day
        ' that stores a later time of day falls outside the range, while date-only values still
        ' match. If shijian1 is later than shijian2, no rows match.
        sqlcmd = "select * from ShouJianJilu where shoujianriqi between #" & Format(shijian1.Value, "yyyy-MM-dd") & "# and #" & Format(shijian2.Value, "yyyy-MM-dd") & "#"
        tablename = "ShouJianJilu"
        Return GetDataTable(sqlcmd, tablename, sqlConnection)
    End Function

    ''' <summary>
    ''' Runs any select text on the given connection and returns the result as a DataTable named
    ''' tablename. Failures are caught here and never reach the caller.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim da As OleDbDataAdapter = New OleDbDataAdapter()
        Dim ds As DataSet = New DataSet()
        Dim dt As DataTable = New DataTable()
        Dim com As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            da.SelectCommand = com
            ' Fill opens the connection itself if it is closed and closes it again afterwards, so
            ' callers need not open it first.
            da.Fill(ds, tablename)
            ' The table is looked up by the same name passed to Fill, so the two names must stay
            ' equal or Nothing is returned.
            dt = ds.Tables(tablename)
            Return dt
        Catch ex As Exception
            ' The full exception text is shown to the user, and the fresh DataTable from the start
            ' of the method is returned with no columns or rows, so callers cannot tell a failure
            ' from an empty result by the return value alone.
            MsgBox(ex.ToString)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one ShouJianJilu row has the given danhao and False when none
    ''' does. Only the first row is read, so duplicates give the same answer as a single match.
    ''' </summary>
    Public Shared Function Isnothing(ByVal danhao As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim com As OleDbCommand
        Dim dr As OleDbDataReader
        Dim sqlcmd As String
        sqlcmd = "select * from ShouJianJilu where danhao=?"
        com = New OleDbCommand(sqlcmd, sqlConnection)
        ' OleDb binds parameters by position, not by name, so this value fills the single ?
        ' placeholder. A Nothing danhao is sent as an empty string.
        com.Parameters.AddWithValue("@danhao", If(danhao, ""))
        dr = com.ExecuteReader()
        If dr.Read() = True Then
            ' The reader is closed on both paths before returning, which frees the shared
            ' connection for the next command.
            dr.Close()
            Return True
        Else
            dr.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Inserts one record built from the fields of myshougong and returns True when the insert
    ''' affected a row.
    ''' </summary>
    Public Shared Function Addonedata(ByVal myshougong As ShouJianJiLu) As Boolean
        Dim Rn As Integer
        Dim sqlcmd As String
        sqlcmd = "insert into ShouJianJilu(shoujianriqi,danhao,mudidi,mudidishengfen,zhongliang,jine,jineleixing,kehumingcheng,kehudianhua,kehudizhi,shoujianrenmingcheng,shoujianrendianhua,shoujianrendizhi,yewuyuanxingming,yewuyuangonghao,shifoushengchengzd,shengchengzdriqi,zhangdanhaoma,beizhu,shifoushengchengyjk,shengchengyjkriqi,yjkzhangdanhaoma)"
        sqlcmd = sqlcmd & " values(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        ' The order of this array must match both the column list and the ? placeholders above,
        ' because OleDb ignores the names and binds each value to the placeholder in the same
        ' position. Index 0 goes to shoujianriqi, index 21 to yjkzhangdanhaoma.
        Dim Params() As OleDbParameter = {New OleDbParameter("@shoujianriqi", SqlDbType.DateTime), _
                                           New OleDbParameter("@danhao", SqlDbType.VarChar), _
                                           New OleDbParameter("@mudidi", SqlDbType.VarChar), _
                                           New OleDbParameter("@mudidishengfen", SqlDbType.VarChar), _
                                           New OleDbParameter("@zhongliang", SqlDbType.VarChar), _
                                           New OleDbParameter("@jine", SqlDbType.VarChar), _
                                           New OleDbParameter("@jineleixing", SqlDbType.VarChar), _
                                           New OleDbParameter("@kehumingcheng", SqlDbType.VarChar), _
                                           New OleDbParameter("@kehudianhua", SqlDbType.VarChar), _
                                           New OleDbParameter("@kehudizhi", SqlDbType.VarChar), _
                                           New OleDbParameter("@shoujianrenmingcheng", SqlDbType.VarChar), _
                                           New OleDbParameter("@shoujianrendianhua", SqlDbType.VarChar), _
                                           New OleDbParameter("@shoujianrendizhi", SqlDbType.VarChar), _
                                           New OleDbParameter("@yewuyuanxingming", SqlDbType.VarChar), _
                                           New OleDbParameter("@yewuyuangonghao", SqlDbType.VarChar), _
                                           New OleDbParameter("@shifoushengchengzd", SqlDbType.VarChar), _
                                           New OleDbParameter("@shengchengzdriqi", SqlDbType.DateTime), _
                                           New OleDbParameter("@zhangdanhaoma", SqlDbType.VarChar), _
                                           New OleDbParameter("@beizhu", SqlDbType.VarChar), _
                                           New OleDbParameter("@shifoushengchengyjk", SqlDbType.VarChar), _
                                           New OleDbParameter("@shengchengyjkriqi", SqlDbType.DateTime), _
                                           New OleDbParameter("@yjkzhangdanhaoma", SqlDbType.VarChar)}
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim com As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)
        If (Params IsNot Nothing) Then com.Parameters.AddRange(Params)
        ' Values are set after AddRange, which works because the command holds these same
        ' parameter objects.
        Params(0).Value = myshougong.shoujianriqi
        Params(1).Value = myshougong.danhao
        Params(2).Value = myshougong.mudidi
        Params(3).Value = myshougong.mudidishengfen
        Params(4).Value = myshougong.zhongliang
        Params(5).Value = myshougong.jine
        Params(6).Value = myshougong.jineleixing
        Params(7).Value = myshougong.kehumingcheng
        Params(8).Value = myshougong.kehudianhua
        Params(9).Value = myshougong.kehudizhi
        Params(10).Value = myshougong.shoujianrenmingcheng
        Params(11).Value = myshougong.shoujianrendianhua
        Params(12).Value = myshougong.shoujianrendizhi
        Params(13).Value = myshougong.yewuyuanxingming
        Params(14).Value = myshougong.yewuyuangonghao
        Params(15).Value = myshougong.shifoushengchengzd
        Params(16).Value = myshougong.shengchengzdriqi
        Params(17).Value = myshougong.zhangdanhaoma
        Params(18).Value = myshougong.beizhu
        Params(19).Value = myshougong.shifoushengchengyjk
        Params(20).Value = myshougong.shengchengyjkriqi
        Params(21).Value = myshougong.yjkzhangdanhaoma
        ' Exceptions from the database, such as a closed connection or a rejected value, are not
        ' caught and reach the caller.
        Rn = com.ExecuteNonQuery()
        Return If(Rn > 0, True, False)
    End Function
    ''' <summary>
    ''' Overwrites one record's columns from myshougong and returns True when at least one row was
    ''' updated.
    ''' </summary>
    Public Shared Function Editonedata(ByVal myshougong As ShouJianJiLu) As Boolean
        Dim Rn As Integer
        Dim sqlcmd As String
        ' Only 19 columns are set, so shifoushengchengyjk, shengchengyjkriqi and yjkzhangdanhaoma
        ' keep their stored values on update.
        sqlcmd = "update ShouJianJilu set shoujianriqi=?,danhao=?,mudidi=?,mudidishengfen=?,zhongliang=?,jine=?,jineleixing=?,kehumingcheng=?,kehudianhua=?,kehudizhi=?,shoujianrenmingcheng=?,shoujianrendianhua=?,shoujianrendizhi=?,yewuyuanxingming=?,yewuyuangonghao=?,shifoushengchengzd=?,shengchengzdriqi=?,zhangdanhaoma=?,beizhu=?"
        sqlcmd = sqlcmd & " where danhao=?"
        Dim Params() As OleDbParameter = {New OleDbParameter("@shoujianriqi", SqlDbType.DateTime), _
                                           New OleDbParameter("@danhao", SqlDbType.VarChar), _
                                           New OleDbParameter("@mudidi", SqlDbType.VarChar), _
                                           New OleDbParameter("@mudidishengfen", SqlDbType.VarChar), _
                                           New OleDbParameter("@zhongliang", SqlDbType.VarChar), _
                                           New OleDbParameter("@jine", SqlDbType.VarChar), _
                                           New OleDbParameter("@jineleixing", SqlDbType.VarChar), _
                                           New OleDbParameter("@kehumingcheng", SqlDbType.VarChar), _
                                           New OleDbParameter("@kehudianhua", SqlDbType.VarChar), _
                                           New OleDbParameter("@kehudizhi", SqlDbType.VarChar), _
                                           New OleDbParameter("@shoujianrenmingcheng", SqlDbType.VarChar), _
                                           New OleDbParameter("@shoujianrendianhua", SqlDbType.VarChar), _
                                           New OleDbParameter("@shoujianrendizhi", SqlDbType.VarChar), _
                                           New OleDbParameter("@yewuyuanxingming", SqlDbType.VarChar), _
                                           New OleDbParameter("@yewuyuangonghao", SqlDbType.VarChar), _
                                           New OleDbParameter("@shifoushengchengzd", SqlDbType.VarChar), _
                                           New OleDbParameter("@shengchengzdriqi", SqlDbType.DateTime), _
                                           New OleDbParameter("@zhangdanhaoma", SqlDbType.VarChar), _
                                           New OleDbParameter("@beizhu", SqlDbType.VarChar)}
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim com As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)
        If (Params IsNot Nothing) Then com.Parameters.AddRange(Params)
        ' Added after the 19 array parameters, this becomes the 20th positional value and fills
        ' the ? in the where clause. Because it comes from the same danhao that is written to the
        ' danhao column, the row is found by the record's current number. Changing danhao in
        ' myshougong therefore targets a different row instead of renaming this one.
        com.Parameters.AddWithValue("@wheredanhao", If(myshougong.danhao, ""))
        Params(0).Value = myshougong.shoujianriqi
        Params(1).Value = myshougong.danhao
        Params(2).Value = myshougong.mudidi
        Params(3).Value = myshougong.mudidishengfen
        Params(4).Value = myshougong.zhongliang
        Params(5).Value = myshougong.jine
        Params(6).Value = myshougong.jineleixing
        Params(7).Value = myshougong.kehumingcheng
        Params(8).Value = myshougong.kehudianhua
        Params(9).Value = myshougong.kehudizhi
        Params(10).Value = myshougong.shoujianrenmingcheng
        Params(11).Value = myshougong.shoujianrendianhua
        Params(12).Value = myshougong.shoujianrendizhi
        Params(13).Value = myshougong.yewuyuanxingming
        Params(14).Value = myshougong.yewuyuangonghao
        Params(15).Value = myshougong.shifoushengchengzd
        Params(16).Value = myshougong.shengchengzdriqi
        Params(17).Value = myshougong.zhangdanhaoma
        Params(18).Value = myshougong.beizhu
        Rn = com.ExecuteNonQuery()
        Return If(Rn > 0, True, False)
    End Function


    ''' <summary>
    ''' Deletes every row carrying this danhao, not just the first one, and returns True if any were
    ''' removed. A Nothing danhao is sent as an empty string.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal danhao As String) As Boolean
        Dim Rn As Integer
        Dim sqlcmd As String
        sqlcmd = "delete from shoujianjilu where danhao=?"
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim com As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)
        com.Parameters.AddWithValue("@danhao", If(danhao, ""))
        Rn = com.ExecuteNonQuery()
        Return If(Rn > 0, True, False)
    End Function

    ''' <summary>
    ''' Maps a single letter, in either case, to a fixed code string through a chain of comparisons,
    ''' for example "B" or "b" to "BJSJ".
    ''' </summary>
    Public Shared Function ZMTODIMING(ByVal zimu As String) As String
        Dim mynameen As String = ""
        ' Lowercasing makes the match case-insensitive. A Nothing argument throws a
        ' NullReferenceException here instead of falling through to the empty result.
        zimu = zimu.ToLower
        If zimu = "a" Then
            mynameen = "分区1总管理处"
        ElseIf zimu = "b" Then
            mynameen = "BJSJ"
        ElseIf zimu = "c" Then
            mynameen = "TJNK"
        ElseIf zimu = "d" Then
            mynameen = "JLJX"
        ElseIf zimu = "e" Then
            mynameen = "HENG"
        ElseIf zimu = "f" Then
            mynameen = "TAHC"
        ElseIf zimu = "g" Then
            mynameen = "SJZC"
        ElseIf zimu = "h" Then
            mynameen = "QDHX"
        ElseIf zimu = "i" Then
            mynameen = "YTWC"
        ElseIf zimu = "j" Then
            mynameen = "JNHS"
        ElseIf zimu = "k" Then
            mynameen = "ZZZZ"
        ElseIf zimu = "l" Then
            mynameen = "XINT"
        ElseIf zimu = "m" Then
            mynameen = "ZZBD"
        ElseIf zimu = "n" Then
            mynameen = "LFLX"
        ElseIf zimu = "o" Then
            mynameen = "XTHD"
        ElseIf zimu = "p" Then
            mynameen = "DZSB"
        ElseIf zimu = "q" Then
            mynameen = "TSLR"
        ElseIf zimu = "r" Then
            mynameen = "QDHP"
        ElseIf zimu = "s" Then
            mynameen = "JNLC"
        ElseIf zimu = "t" Then
            mynameen = "JNTY"
        ElseIf zimu = "u" Then
            mynameen = "LINY"
        ElseIf zimu = "v" Then
            mynameen = "WEHC"
        ElseIf zimu = "w" Then
            mynameen = "HENT"
        ElseIf zimu = "x" Then
            mynameen = "TAAY"
        ElseIf zimu = "y" Then
            mynameen = "RZKL"
        ElseIf zimu = "z" Then
            mynameen = "JINF"
        End If
        ' Any input that is not exactly one letter from a to z, including longer strings and
        ' digits, matches no branch and returns the empty string set at the start.
        Return mynameen
    End Function

End Class

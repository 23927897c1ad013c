' Stores and reads per-carrier, per-destination weight rates in the ShouZhongXuZhongBiao table and
' turns those rates into a shipping fee. Every query runs on the shared connection returned by
' Db.sqlConnection. Names and destinations are pasted into SQL text with single quotes doubled,
' while insert and update values go through positional parameters. ShengChengMoBan copies rows
' from the 首重续重模板 table through the same existence check, edit and add methods. The two
' JiSuanFeiYong functions load one rate row with GetShouZhongXuZhongData, then charge a base fee,
' whole weight steps and a capped amount for finer sub-steps.
Imports System.Data.OleDb
Imports CreatingData_kdczy
Public Class ShouZhongXuZhongDBO
    ''' <summary>
    ''' Fills mystr with each distinct 快递名称 (GROUP BY makes them distinct) and returns True when at
    ''' least one exists.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim str As String = "select 快递名称 from ShouZhongXuZhongBiao group by 快递名称"
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim sqlReader As OleDbDataReader = sqlComm.ExecuteReader()
        ' The index starts at -1, so the first row lands at index 0. ReDim Preserve then grows the
        ' array by one slot per row and keeps the earlier names.
        Dim i As Long = -1
        If sqlReader.HasRows Then
            While sqlReader.Read
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = sqlReader.GetValue(0)
            End While
            sqlReader.Close()
            Return True
        End If
        ' With no rows, mystr is left exactly as the caller passed it and the result is False.
        sqlReader.Close()
        Return False
    End Function
    ''' <summary>
    ''' Returns every rate row for one carrier name through GetDataTable.
    ''' </summary>
    Public Shared Function GetTableData(ByVal kehuming As String) As DataTable
        Dim conn As OleDbConnection = Db.sqlConnection
        ' A quote in the name is doubled, so O'Neil becomes O''Neil and stays inside the string
        ' literal.
        Dim sql As String = "select * from ShouZhongXuZhongBiao where 快递名称='" + Replace(kehuming, "'", "''") + "'"
        Dim tablename As String = "ShouZhongXuZhongBiao"
        Return GetDataTable(sql, tablename, conn)
    End Function
    ''' <summary>
    ''' Fills a new DataSet under the given table name and returns that table.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim sqlComm As OleDbCommand
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        sqlComm = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            da.SelectCommand = sqlComm
            da.Fill(ds, tablename)
            dt = ds.Tables(tablename)
            Return dt
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return dt
        End Try
    End Function
    ''' <summary>
    ''' Despite its name, this returns True when a row already exists for this carrier and
    ''' destination, and False when none does.
    ''' </summary>
    Public Shared Function Isnothing(ByVal kehuming As String, ByVal mudidi As String) As Boolean
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim str As String = "select * from ShouZhongXuZhongBiao where 快递名称='" + Replace(kehuming, "'", "''") + "' and 目的地='" + Replace(mudidi, "'", "''") + "'"
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim sqlReader As OleDbDataReader = sqlComm.ExecuteReader()
        If sqlReader.Read Then
            sqlReader.Close()
            Return True
        End If
        sqlReader.Close()
        Return False
    End Function
    ''' <summary>
    ''' Returns the 首重 value of the first matching row as a string.
    ''' </summary>
    Public Shared Function GetShouZhong(ByVal kehuming As String, ByVal mudidi As String) As String
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim str As String = "select 首重 from ShouZhongXuZhongBiao where 快递名称='" + Replace(kehuming, "'", "''") + "' and 目的地='" + Replace(mudidi, "'", "''") + "'"
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim sqlReader As OleDbDataReader = sqlComm.ExecuteReader()
        If sqlReader.Read Then
            GetShouZhong = sqlReader.GetValue(0)
            sqlReader.Close()
            Return GetShouZhong
        End If
        ' With no matching row the result is "0", which Val later reads as zero.
        GetShouZhong = "0"
        sqlReader.Close()
        Return GetShouZhong
    End Function
    ''' <summary>
    ''' Returns True when the carrier has at least one row for any destination.
    ''' </summary>
    Public Shared Function Isnothing_kehuming(ByVal kehuming As String) As Boolean
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim str As String = "select * from ShouZhongXuZhongBiao where 快递名称='" + Replace(kehuming, "'", "''") + "'"
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim sqlReader As OleDbDataReader = sqlComm.ExecuteReader()
        If sqlReader.Read Then
            sqlReader.Close()
            Return True
        End If
        sqlReader.Close()
        Return False
    End Function
    ''' <summary>
    ''' Inserts one rate row and returns True when the insert affected a row.
    ''' </summary>
    Public Shared Function Addonedata(ByVal myshougong As ShouZhongXuZhong) As Boolean
        Dim str As String
        str = "Insert Into ShouZhongXuZhongBiao(快递名称,目的地,首重,续重,首重价,续重价,续费重量,续费价) values(?,?,?,?,?,?,?,?) "
        Dim paras As OleDbParameter() = New OleDbParameter() {
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar)
               }
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        If (Not paras Is Nothing) Then sqlComm.Parameters.AddRange(paras)
        ' OleDb matches "?" placeholders by position only, so paras(0) to paras(7) must stay in
        ' the same order as the column list. Setting Value after AddRange still works because the
        ' command holds these same parameter objects.
        paras(0).Value = myshougong.kehuming
        paras(1).Value = myshougong.mudidi
        paras(2).Value = myshougong.shouzhong
        paras(3).Value = myshougong.xuzhong
        paras(4).Value = myshougong.shouzhongzhi
        paras(5).Value = myshougong.xuzhongzhi
        paras(6).Value = myshougong.xifenzhongliang
        paras(7).Value = myshougong.xifenjine
        Dim mycount As Integer = sqlComm.ExecuteNonQuery()
        Return mycount > 0
    End Function
    ''' <summary>
    ''' Rewrites every column of the rows whose carrier and destination equal the object's own
    ''' kehuming and mudidi. Because the key comes from the new values, this cannot move a row to
    ''' another carrier or destination.
    ''' </summary>
    Public Shared Function Editonedata(ByVal myshougong As ShouZhongXuZhong) As Boolean
        ' If no row has that carrier and destination, nothing is updated and the result is False.
        ' If several rows match, all of them are overwritten.
        Dim str As String = "update ShouZhongXuZhongBiao Set 快递名称=?,目的地=?,首重=?,续重=?,首重价=?,续重价=?,续费重量=?,续费价=?  where 快递名称='" + Replace(myshougong.kehuming, "'", "''") + "' and 目的地='" + Replace(myshougong.mudidi, "'", "''") + "'"

        Dim paras As OleDbParameter() = New OleDbParameter() {
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar)
                }
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        If (Not paras Is Nothing) Then sqlComm.Parameters.AddRange(paras)
        paras(0).Value = myshougong.kehuming
        paras(1).Value = myshougong.mudidi
        paras(2).Value = myshougong.shouzhong
        paras(3).Value = myshougong.xuzhong
        paras(4).Value = myshougong.shouzhongzhi
        paras(5).Value = myshougong.xuzhongzhi
        paras(6).Value = myshougong.xifenzhongliang
        paras(7).Value = myshougong.xifenjine

        Dim mycount As Integer = sqlComm.ExecuteNonQuery()
        Return mycount > 0
    End Function
    ''' <summary>
    ''' Same update as Editonedata, but the row is found by 序号. This lets the carrier and
    ''' destination themselves be changed.
    ''' </summary>
    Public Shared Function Editonedata1(ByVal myshougong As ShouZhongXuZhong) As Boolean
        ' xuhao is pasted into the SQL as a bare number with no quotes.
        Dim str As String = "update ShouZhongXuZhongBiao Set 快递名称=?,目的地=?,首重=?,续重=?,首重价=?,续重价=?,续费重量=?,续费价=?  where 序号=" & myshougong.xuhao & ""

        Dim paras As OleDbParameter() = New OleDbParameter() {
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar),
                   New OleDbParameter("?", SqlDbType.VarChar)
                }
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        If (Not paras Is Nothing) Then sqlComm.Parameters.AddRange(paras)
        paras(0).Value = myshougong.kehuming
        paras(1).Value = myshougong.mudidi
        paras(2).Value = myshougong.shouzhong
        paras(3).Value = myshougong.xuzhong
        paras(4).Value = myshougong.shouzhongzhi
        paras(5).Value = myshougong.xuzhongzhi
        paras(6).Value = myshougong.xifenzhongliang
        paras(7).Value = myshougong.xifenjine

        Dim mycount As Integer = sqlComm.ExecuteNonQuery()
        Return mycount > 0
    End Function
    ''' <summary>
    ''' Deletes the rows for one carrier and destination. It returns False when none existed.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal kehuming As String, ByVal mudidi As String) As Boolean
        Dim str As String = "delete * from ShouZhongXuZhongBiao where 快递名称='" + Replace(kehuming, "'", "''") + "' and 目的地='" + Replace(mudidi, "'", "''") + "'"
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim mycount As Integer = sqlComm.ExecuteNonQuery()
        Return mycount > 0
    End Function
    ''' <summary>
    ''' Deletes every destination row of the carrier.
    ''' </summary>
    Public Shared Function Delete(ByVal kehuming As String) As Boolean
        Dim str As String = "delete * from ShouZhongXuZhongBiao where 快递名称='" + Replace(kehuming, "'", "''") + "'"
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim mycount As Integer = sqlComm.ExecuteNonQuery()
        Return mycount > 0

    End Function

    ''' <summary>
    ''' Copies every 首重续重模板 row to this carrier, updating a destination it already has
    ''' and inserting the rest. Destinations missing from the template are kept. The result of each
    ''' add or edit is ignored. Returns False, with nothing changed, when the template is empty.
    ''' </summary>
    Public Shared Function ShengChengMoBan(ByVal kehuming As String) As Boolean
        Dim conn As OleDbConnection = Db.sqlConnection
        ' Template columns are read by position. 首重运费, 续重运费, 系数重量kg and 系数金额 fill shouzhongzhi,
        ' xuzhongzhi, xifenzhongliang and xifenjine, and Addonedata stores those in 首重价, 续重价, 续费重量
        ' and 续费价.
        Dim str As String = "select 目的地,首重,续重,首重运费,续重运费,系数重量kg,系数金额 from 首重续重模板"
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim sqlReader As OleDbDataReader = sqlComm.ExecuteReader()
        Dim i As Long = -1
        If sqlReader.HasRows Then
            While sqlReader.Read
                Dim myshouzhong As ShouZhongXuZhong = New ShouZhongXuZhong
                myshouzhong.mudidi = sqlReader.GetValue(0)
                myshouzhong.shouzhong = sqlReader.GetValue(1)
                myshouzhong.xuzhong = sqlReader.GetValue(2)
                myshouzhong.shouzhongzhi = sqlReader.GetValue(3)
                myshouzhong.xuzhongzhi = sqlReader.GetValue(4)
                myshouzhong.xifenzhongliang = sqlReader.GetValue(5)
                myshouzhong.xifenjine = sqlReader.GetValue(6)
                myshouzhong.kehuming = kehuming
                ' A destination the carrier already has is overwritten through Editonedata; a new
                ' one is inserted. This keeps one row per carrier and destination.
                If Isnothing(myshouzhong.kehuming, myshouzhong.mudidi) Then
                    Editonedata(myshouzhong)
                Else
                    Addonedata(myshouzhong)
                End If
            End While
            sqlReader.Close()
            Return True
        End If
        sqlReader.Close()
        Return False
    End Function
    ''' <summary>
    ''' Loads the first row for this carrier and destination into a new object.
    ''' </summary>
    Public Shared Function GetShouZhongXuZhongData(ByVal jifeimingcheng As String, ByVal mudidi As String) As ShouZhongXuZhong
        Dim mytiaokuan As New ShouZhongXuZhong
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim str As String = "select  快递名称,目的地,首重,续重,首重价,续重价,续费重量,续费价  from ShouZhongXuZhongBiao where 快递名称='" + Replace(jifeimingcheng, "'", "''") + "' and 目的地='" + Replace(mudidi, "'", "''") + "'"
        Dim sqlComm As OleDbCommand = New OleDbCommand(str, conn)
        Dim sqlReader As OleDbDataReader = sqlComm.ExecuteReader()
        If sqlReader.Read Then
            mytiaokuan.kehuming = sqlReader.GetValue(0)
            mytiaokuan.mudidi = sqlReader.GetValue(1)
            mytiaokuan.shouzhong = sqlReader.GetValue(2)
            mytiaokuan.xuzhong = sqlReader.GetValue(3)
            mytiaokuan.shouzhongzhi = sqlReader.GetValue(4)
            mytiaokuan.xuzhongzhi = sqlReader.GetValue(5)
            mytiaokuan.xifenzhongliang = sqlReader.GetValue(6)
            mytiaokuan.xifenjine = sqlReader.GetValue(7)
            sqlReader.Close()
            Return mytiaokuan
        End If
        ' With no row, the fresh object is returned with whatever defaults ShouZhongXuZhong gives
        ' its fields.
        sqlReader.Close()
        Return mytiaokuan
    End Function
    ''' <summary>
    ''' Computes the fee for weight zhongliang. The fee is the shouzhong value once, plus the
    ''' xuzhong price for each whole step of xuzhongzhi above the shouzhongzhi allowance, plus a
    ''' sub-step amount. zhongliang is converted implicitly to Double wherever it is used in
    ''' arithmetic.
    ''' </summary>
    Public Shared Function JiSuanFeiYong(ByVal zhongliang As String, ByVal mudidi As String, ByVal jifeimingcheng As String) As String
        Dim myshouzhong As ShouZhongXuZhong = GetShouZhongXuZhongData(jifeimingcheng, mudidi)
        Dim mshouzhong As Double
        Dim mxuzhong As Double
        Dim mshouzhongzhi As Double
        Dim mxuzhongzhi As Double
        Dim mxifenzhongliang As Single
        Dim mxifenjine As Single
        Dim myjine As Double
        Dim mybuchangzhong As Double
        Dim mybuchangzhongjine As Double
        Dim myyuzhong As Double
        ' Val reads the leading number of each stored string and gives 0 for text that does not
        ' start with a number, so a missing rate acts as zero.
        mshouzhong = Val(myshouzhong.shouzhong)
        mxuzhong = Val(myshouzhong.xuzhong)
        mshouzhongzhi = Val(myshouzhong.shouzhongzhi)
        mxuzhongzhi = Val(myshouzhong.xuzhongzhi)
        mxifenzhongliang = Val(myshouzhong.xifenzhongliang)
        mxifenjine = Val(myshouzhong.xifenjine)
        ' myjine stays 1, so the base fee is always added exactly once.
        myjine = 1
        ' This branch handles an excess over the first weight that is larger than one step. With no
        ' step weight (no rate row) it is skipped, so no division by zero makes the fee NaN.
        If mxuzhongzhi > 0 And zhongliang - mshouzhongzhi > mxuzhongzhi Then
            ' This tests for an excess that is an exact multiple of the step, on values scaled by
            ' 1000. For example, weight 3, allowance 1 and step 0.5 give 2000 Mod 500 = 0, which
            ' is 4 steps with no sub-step amount.
            If ((zhongliang - mshouzhongzhi) * 1000 Mod (mxuzhongzhi * 1000)) = 0 Then
                mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi)
            Else
                ' With no sub-step weight, a partial step is rounded up. For example, an excess of
                ' 2.2 with step 1 gives Fix(2.2) + 1 = 3 steps.
                If mxifenzhongliang = 0 Then
                    mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi) + 1
                Else
                    ' Whole steps are charged normally. The remainder is charged per sub-step, and
                    ' a partial sub-step is rounded up. For example, with step 1, sub-step 0.25 at
                    ' price 2 and an excess of 2.5, there are 2 steps, the remainder is 0.5 and
                    ' the sub-step amount is 0.5 / 0.25 * 2 = 4.
                    mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi)
                    myyuzhong = (zhongliang - mshouzhongzhi) Mod mxuzhongzhi
                    If myyuzhong Mod mxifenzhongliang = 0 Then
                        mybuchangzhongjine = (myyuzhong / mxifenzhongliang) * mxifenjine
                        ' The sub-step amount never exceeds one step price. With step price 5, a
                        ' remainder of 0.75 gives 3 * 2 = 6, which is cut to 5.
                        If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                        ' When the remainder is within one sub-step of a full step and something
                        ' is owed, a whole step price is charged. Here 0.25 >= 1 - 0.75, so the
                        ' charge is 5.
                        If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong
                    Else
                        ' The remainder is not a whole number of sub-steps, so the sub-step count
                        ' rounds up. For example, 0.3 / 0.25 gives Fix(1.2) + 1 = 2 sub-steps,
                        ' which costs 4.
                        mybuchangzhongjine = ((Fix(myyuzhong / mxifenzhongliang)) + 1) * mxifenjine
                        If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                        If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong
                    End If
                End If
            End If

        ElseIf zhongliang > mshouzhongzhi Then
            ' This branch is reached when the excess is at most one step, or when the step weight
            ' is not positive. With no sub-step weight, one full step is charged; for example,
            ' weight 1.5 with allowance 1 costs the base plus one step.
            If mxifenzhongliang = 0 Then
                mybuchangzhong = 1
            Else
                ' Fix gives 1 only when the excess equals the step exactly, and then the remainder
                ' is 0 so nothing extra is added. Otherwise it gives 0 and the remainder is
                ' charged by sub-steps with the same caps as above.
                mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi)
                myyuzhong = (zhongliang - mshouzhongzhi) Mod mxuzhongzhi
                If myyuzhong Mod mxifenzhongliang = 0 Then
                    mybuchangzhongjine = (myyuzhong / mxifenzhongliang) * mxifenjine
                    If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                    If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong

                Else
                    mybuchangzhongjine = ((Fix(myyuzhong / mxifenzhongliang)) + 1) * mxifenjine
                    If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                    If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong
                End If

            End If
        Else
            ' Weight at or below the allowance pays only the base fee. The sub-step amount keeps
            ' its default of 0.
            mybuchangzhong = 0
        End If
        ' The sum is returned as text, formatted with FormatNumber to two decimals.
        Return FormatNumber(myjine * mshouzhong + mybuchangzhong * mxuzhong + mybuchangzhongjine, 2)
    End Function
    ''' <summary>
    ''' Same fee rules as JiSuanFeiYong, except that the step price is first multiplied by the rate
    ''' zhekoulv.
    ''' </summary>
    Public Shared Function JiSuanFeiYong_XuZhongZheKou(ByVal zhongliang As String, ByVal mudidi As String, ByVal jifeimingcheng As String, ByVal zhekoulv As String) As String
        Dim myshouzhong As ShouZhongXuZhong = GetShouZhongXuZhongData(jifeimingcheng, mudidi)
        Dim mshouzhong As Double
        Dim mxuzhong As Double
        Dim mshouzhongzhi As Double
        Dim mxuzhongzhi As Double
        Dim mxifenzhongliang As Single
        Dim mxifenjine As Single
        Dim myjine As Double
        Dim mybuchangzhong As Double
        Dim mybuchangzhongjine As Double
        Dim myyuzhong As Double
        mshouzhong = Val(myshouzhong.shouzhong)
        ' The discount also lowers both sub-step caps, because they compare against this mxuzhong.
        ' For example, xuzhong 5 with zhekoulv "0.8" gives 4 per step. A non-numeric rate reads as
        ' 0, which makes every step and capped sub-step free. The base fee is never discounted.
        mxuzhong = Val(myshouzhong.xuzhong) * Val(zhekoulv)
        mshouzhongzhi = Val(myshouzhong.shouzhongzhi)
        mxuzhongzhi = Val(myshouzhong.xuzhongzhi)
        mxifenzhongliang = Val(myshouzhong.xifenzhongliang)
        mxifenjine = Val(myshouzhong.xifenjine)
        myjine = 1
        ' Apart from the discounted step price, the branches repeat JiSuanFeiYong line for line,
        ' so a change to one function's rules must be copied to the other.
        If mxuzhongzhi > 0 And zhongliang - mshouzhongzhi > mxuzhongzhi Then
            If ((zhongliang - mshouzhongzhi) * 1000 Mod (mxuzhongzhi * 1000)) = 0 Then
                mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi)
            Else
                If mxifenzhongliang = 0 Then
                    mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi) + 1
                Else
                    mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi)
                    myyuzhong = (zhongliang - mshouzhongzhi) Mod mxuzhongzhi
                    If myyuzhong Mod mxifenzhongliang = 0 Then
                        mybuchangzhongjine = (myyuzhong / mxifenzhongliang) * mxifenjine
                        If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                        If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong
                    Else
                        mybuchangzhongjine = ((Fix(myyuzhong / mxifenzhongliang)) + 1) * mxifenjine
                        If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                        If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong
                    End If
                End If
            End If

        ElseIf zhongliang > mshouzhongzhi Then
            If mxifenzhongliang = 0 Then
                mybuchangzhong = 1
            Else
                mybuchangzhong = Fix((zhongliang - mshouzhongzhi) / mxuzhongzhi)
                myyuzhong = (zhongliang - mshouzhongzhi) Mod mxuzhongzhi
                If myyuzhong Mod mxifenzhongliang = 0 Then
                    mybuchangzhongjine = (myyuzhong / mxifenzhongliang) * mxifenjine
                    If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                    If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong

                Else
                    mybuchangzhongjine = ((Fix(myyuzhong / mxifenzhongliang)) + 1) * mxifenjine
                    If mybuchangzhongjine > mxuzhong Then mybuchangzhongjine = mxuzhong
                    If mxifenzhongliang >= (mxuzhongzhi - myyuzhong) And mybuchangzhongjine > 0 Then mybuchangzhongjine = mxuzhong
                End If
            End If
        Else
            mybuchangzhong = 0
        End If
        ' The base fee plus the discounted steps and the sub-step amount, formatted to two
        ' decimals.
        Return FormatNumber(myjine * mshouzhong + mybuchangzhong * mxuzhong + mybuchangzhongjine, 2)
    End Function
End Class

''' <summary>
''' Reads and writes discount rules in 优惠表 through the shared connection Db.sqlConnection. Each rule
''' is identified by 客户名称, 目的地 and a 下标 to 上标 range. Lookups either read values straight from a data
''' reader or fill a DataTable through GetDataTable, and writes go through Addonedata, Editonedata,
''' Editonedata1 and DeleteOneDanHao. ShengChengMoBan copies rows from [优惠劵] into 优惠表 for one
''' customer, using Isnothing to choose between update and insert. The youhuijisuan_ functions find
''' the matching rule with GetYouHuiData and apply it to a total, each handling its own set of 优惠类型
''' values.
''' </summary>
Public Class YouHuiDBO
    '获取客户名称
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        ' Grouping by 客户名称 gives each customer name once, in whatever order the provider returns
        ' the groups.
        Dim objCommand As New OleDb.OleDbCommand("select 客户名称 from 优惠表 group by 客户名称", sqlConnection)
        Dim LResultReader As OleDb.OleDbDataReader = objCommand.ExecuteReader
        ' i starts at -1 so the first Read makes it 0, and the array grows by one slot per row;
        ' three names leave mystr with indexes 0 to 2.
        Dim i As Long = -1
        If LResultReader.HasRows = True Then
            While LResultReader.Read() '读取当前记录（行）
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = LResultReader.GetValue(0) '''具体的列结果
            End While
            LResultReader.Close()
            Return True
        Else
            LResultReader.Close()
            ' With no rows, mystr is left as the caller passed it, and the False return is the
            ' only signal.
            Return False
        End If
    End Function

    Public Shared Function GetTableData(ByVal kehuming As String) As DataTable
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection

        ' Single quotes are doubled before the value goes into the quoted literal, so a name a'b
        ' becomes 'a''b' in the SQL text.
        Dim sqlcmd As String = "select * from 优惠表 where 客户名称='" & Replace(kehuming, "'", "''") & "'"
        Dim tablename As String = "优惠表"
        Return GetDataTable(sqlcmd, tablename, sqlConnection)
    End Function

    Public Shared Function GetTableData(ByVal kehuming As String, ByVal mudi As String) As DataTable
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        ' Uses the same filter as the one-argument overload plus 目的地, with the same quote doubling
        ' on both values.
        Dim sqlcmd As String = "select * from 优惠表 where 客户名称='" & Replace(kehuming, "'", "''") & "' and  目的地='" & Replace(mudi, "'", "''") & "'"
        Dim tablename As String = "优惠表"
        Return GetDataTable(sqlcmd, tablename, sqlConnection)
    End Function

    ''' <summary>
    ''' Fills a new DataSet under tablename and returns that table; the DataAdapter opens and closes
    ''' the connection itself when it finds it closed.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDb.OleDbConnection) As DataTable
        Dim da As New OleDb.OleDbDataAdapter '数据适配器
        Dim ds As New DataSet   '数据集
        Dim dbDatatable As New DataTable   '数据表
        Dim SelectCommand As New OleDb.OleDbCommand(sqlcmd, sqlConnection)  '定义连接的命令
        Try
            da.SelectCommand = SelectCommand
            da.Fill(ds, tablename)
            dbDatatable = ds.Tables(tablename)
            Return dbDatatable
        Catch e As Exception
            ' On any failure the error text is shown in a message box and the empty DataTable
            ' created above is returned, so callers get zero rows instead of an exception.
            MsgBox(e.ToString)
            Return dbDatatable
        End Try
    End Function

    '判断此记录是否已经存在
    Public Shared Function Isnothing(ByVal kehuming As String, ByVal mudidi As String, ByVal xiabiao As String, ByVal shangbiao As String) As Boolean
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        ' Returns True when at least one row matches all four of 客户名称, 目的地, 下标 and 上标;
        ' ShengChengMoBan relies on this to choose update over insert.
        Dim objCommand As New OleDb.OleDbCommand("select * from 优惠表 where 客户名称='" & Replace(kehuming, "'", "''") & "' and 目的地='" & Replace(mudidi, "'", "''") & "' and 下标='" & Replace(xiabiao, "'", "''") & "' and 上标='" & Replace(shangbiao, "'", "''") & "'", sqlConnection)
        Dim LResultReader As OleDb.OleDbDataReader = objCommand.ExecuteReader
        If LResultReader.Read Then  '按行读取
            LResultReader.Close()
            Return True
        Else
            LResultReader.Close()
            Return False
        End If
    End Function
    '判断此记录是否已经存在
    Public Shared Function Isnothing_kehuming(ByVal kehuming As String) As Boolean
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        ' Runs the same existence test as Isnothing on 客户名称 alone, so any single rule for the
        ' customer makes it True.
        Dim objCommand As New OleDb.OleDbCommand("select * from 优惠表 where 客户名称='" & Replace(kehuming, "'", "''") & "'", sqlConnection)
        Dim LResultReader As OleDb.OleDbDataReader = objCommand.ExecuteReader
        If LResultReader.Read Then  '按行读取
            LResultReader.Close()
            Return True
        Else
            LResultReader.Close()
            Return False
        End If
    End Function

    '为优惠表增加记录
    Public Shared Function Addonedata(ByVal myshougong As YouHui) As Boolean
        Dim Mystr As String
        Dim mycom As OleDb.OleDbCommand
        Dim sqlConnection As OleDb.OleDbConnection
        Dim myprameters() As OleDb.OleDbParameter
        ' OleDb binds the ? placeholders by position, not by parameter name, so the order of
        ' myprameters must match the column list here.
        Mystr = "insert into 优惠表(客户名称, 目的地, 下标,上标, 优惠类型,  优惠值) values(?,?,?,?,?,?)"
        ReDim myprameters(5)
        myprameters(0) = New OleDb.OleDbParameter("客户名称", SqlDbType.VarChar)
        myprameters(1) = New OleDb.OleDbParameter("目的地", SqlDbType.VarChar)
        myprameters(2) = New OleDb.OleDbParameter("下标", SqlDbType.VarChar)
        myprameters(3) = New OleDb.OleDbParameter("上标", SqlDbType.VarChar)
        myprameters(4) = New OleDb.OleDbParameter("优惠类型", SqlDbType.VarChar)
        myprameters(5) = New OleDb.OleDbParameter("优惠值", SqlDbType.VarChar)
        sqlConnection = Db.sqlConnection
        mycom = New OleDb.OleDbCommand(Mystr, sqlConnection)

        If Not myprameters Is Nothing Then
            mycom.Parameters.AddRange(myprameters)
        End If
        ' Values are assigned after AddRange; this works because the command holds these same
        ' parameter objects.
        myprameters(0).Value = myshougong.kehuming '客户名称
        myprameters(1).Value = myshougong.mudidi '目的地
        myprameters(2).Value = myshougong.xiabiao '下标
        myprameters(3).Value = myshougong.shangbiao '上标
        myprameters(4).Value = myshougong.youhuileixing '优惠类型
        myprameters(5).Value = myshougong.youhuizhi  '优惠值
        ' True when the insert affected at least one row.
        If mycom.ExecuteNonQuery() > 0 Then
            Addonedata = True
        Else
            Addonedata = False
        End If
    End Function

    Public Shared Function Editonedata(ByVal myshougong As YouHui) As Boolean
        Dim Mystr As String
        Dim mycom As OleDb.OleDbCommand
        Dim sqlConnection As OleDb.OleDbConnection
        Dim myprameters() As OleDb.OleDbParameter
        ' The WHERE clause is built from the same four fields that SET writes, so those key
        ' columns are rewritten to their current values and only 优惠类型 and 优惠值 actually change;
        ' every row sharing that key is updated.
        Mystr = "update 优惠表 set 客户名称=?,目的地=?,下标=?,上标=?,优惠类型=?,优惠值=? where 客户名称='" + Replace(myshougong.kehuming, "'", "''") + "' and  目的地='" + Replace(myshougong.mudidi, "'", "''") + "' and 下标='" + Replace(myshougong.xiabiao, "'", "''") + "' and 上标='" + Replace(myshougong.shangbiao, "'", "''") + "'"
        ReDim myprameters(5)
        myprameters(0) = New OleDb.OleDbParameter("客户名称", SqlDbType.VarChar)
        myprameters(1) = New OleDb.OleDbParameter("目的地", SqlDbType.VarChar)
        myprameters(2) = New OleDb.OleDbParameter("下标", SqlDbType.VarChar)
        myprameters(3) = New OleDb.OleDbParameter("上标", SqlDbType.VarChar)
        myprameters(4) = New OleDb.OleDbParameter("优惠类型", SqlDbType.VarChar)
        myprameters(5) = New OleDb.OleDbParameter("优惠值", SqlDbType.VarChar)
        sqlConnection = Db.sqlConnection
        mycom = New OleDb.OleDbCommand(Mystr, sqlConnection)

        If Not myprameters Is Nothing Then
            mycom.Parameters.AddRange(myprameters)
        End If
        myprameters(0).Value = myshougong.kehuming '客户名称
        myprameters(1).Value = myshougong.mudidi '目的地
        myprameters(2).Value = myshougong.xiabiao '下标
        myprameters(3).Value = myshougong.shangbiao '上标
        myprameters(4).Value = myshougong.youhuileixing '优惠类型
        myprameters(5).Value = myshougong.youhuizhi  '优惠值
        ' False means no row had that four-part key, and no row is inserted in that case.
        If mycom.ExecuteNonQuery() > 0 Then

            Return True
        Else
            Return False

        End If
    End Function

    Public Shared Function Editonedata1(ByVal myshougong As YouHui) As Boolean
        Dim Mystr As String
        Dim mycom As OleDb.OleDbCommand
        Dim sqlConnection As OleDb.OleDbConnection
        Dim myprameters() As OleDb.OleDbParameter
        ' Here the row is picked by 序号 taken from xuhao and placed without quotes, so unlike
        ' Editonedata the four key columns themselves can be changed.
        Mystr = "update 优惠表 set 客户名称=?,目的地=?,下标=?,上标=?,优惠类型=?,优惠值=? where 序号=" & myshougong.xuhao
        ReDim myprameters(5)
        myprameters(0) = New OleDb.OleDbParameter("客户名称", SqlDbType.VarChar)
        myprameters(1) = New OleDb.OleDbParameter("目的地", SqlDbType.VarChar)
        myprameters(2) = New OleDb.OleDbParameter("下标", SqlDbType.VarChar)
        myprameters(3) = New OleDb.OleDbParameter("上标", SqlDbType.VarChar)
        myprameters(4) = New OleDb.OleDbParameter("优惠类型", SqlDbType.VarChar)
        myprameters(5) = New OleDb.OleDbParameter("优惠值", SqlDbType.VarChar)
        sqlConnection = Db.sqlConnection
        mycom = New OleDb.OleDbCommand(Mystr, sqlConnection)

        If Not myprameters Is Nothing Then
            mycom.Parameters.AddRange(myprameters)
        End If
        myprameters(0).Value = myshougong.kehuming '客户名称
        myprameters(1).Value = myshougong.mudidi '目的地
        myprameters(2).Value = myshougong.xiabiao '下标
        myprameters(3).Value = myshougong.shangbiao '上标
        myprameters(4).Value = myshougong.youhuileixing '优惠类型
        myprameters(5).Value = myshougong.youhuizhi  '优惠值
        If mycom.ExecuteNonQuery() > 0 Then

            Return True
        Else
            Return False

        End If
    End Function

    Public Shared Function DeleteOneDanHao(ByVal kehuming As String, ByVal mudidi As String, ByVal xiabiao As String, ByVal shangbiao As String) As Boolean
        Dim Mystr As String
        Dim mycom As OleDb.OleDbCommand
        Dim sqlConnection As OleDb.OleDbConnection
        ' Removes every row with this four-part key, and returns False when none matched.
        Mystr = "delete from 优惠表 where 客户名称='" + Replace(kehuming, "'", "''") + "' and 目的地='" & Replace(mudidi, "'", "''") & "' and 下标='" & Replace(xiabiao, "'", "''") & "' and 上标='" & Replace(shangbiao, "'", "''") & "'"
        sqlConnection = Db.sqlConnection
        mycom = New OleDb.OleDbCommand(Mystr, sqlConnection)
        If mycom.ExecuteNonQuery() > 0 Then
            DeleteOneDanHao = True
        Else
            DeleteOneDanHao = False
        End If
    End Function


    Public Shared Function ShengChengMoBan(ByVal kehuming As String, ByVal youhuileixing As String) As Boolean
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        ' The query returns five columns but only indexes 0, 1, 2 and 4 are copied; 优惠券类型 at index
        ' 3 is ignored, and the type comes from the youhuileixing argument instead.
        Dim objCommand As New OleDb.OleDbCommand("select 手工单号,下标,商标,优惠券类型,优惠券值 from [优惠劵]", sqlConnection)
        Dim LResultReader As OleDb.OleDbDataReader = objCommand.ExecuteReader
        Dim i As Long = -1
        If LResultReader.HasRows = True Then
            Try
                While LResultReader.Read() '读取当前记录（行）
                    Dim myyouhui As New YouHui
                    ' Column 0, 手工单号, is stored as the 目的地 of the new rule.
                    myyouhui.mudidi = LResultReader.GetValue(0) '''具体的列结果
                    myyouhui.xiabiao = LResultReader.GetValue(1) '''具体的列结果
                    myyouhui.shangbiao = LResultReader.GetValue(2) '''具体的列结果
                    myyouhui.youhuileixing = youhuileixing
                    myyouhui.youhuizhi = LResultReader.GetValue(4) '''具体的列结果
                    myyouhui.kehuming = kehuming
                    If youhuileixing = "首重续重" Then
                        ' For 首重续重 the value from GetShouZhong replaces 优惠值 only when Val gives a
                        ' positive number; an empty or non-numeric result keeps the 优惠券值 read
                        ' above.
                        Dim jssz As String = ShouZhongXuZhongDBO.GetShouZhong(kehuming, myyouhui.mudidi)
                        If Val(jssz) > 0 Then     '若首重存在，则用现在的首重覆盖老的优惠值，目的是为了保留老的续重折扣
                            myyouhui.youhuizhi = jssz
                        End If
                    End If
                    ' Upserts on the four-part key: existing rows get their type and value
                    ' overwritten through Editonedata, and other rows are inserted; the Boolean
                    ' results of both calls are not checked.
                    If Isnothing(myyouhui.kehuming, myyouhui.mudidi, myyouhui.xiabiao, myyouhui.shangbiao) = True Then
                        Editonedata(myyouhui)
                    Else
                        Addonedata(myyouhui)
                    End If
                End While
            Finally
                ' Finally closes the reader even when a write throws, and the exception still
                ' reaches the caller.
                LResultReader.Close()
            End Try
            ' True only means the source table had rows, not that every write succeeded.
            Return True
        Else
            LResultReader.Close()
            Return False
        End If
    End Function

    '根据客户名称和目的地，从优惠表中提取其信息
    Public Shared Function GetYouHuiData(ByVal jifeimingcheng As String, ByVal mudidi As String, ByVal zhongliang As String) As YouHui
        Dim myyouhui As New YouHui
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        ' A rule matches when zhongliang falls inside its range, 下标 <= zhongliang <= 上标; for
        ' zhongliang 3, a row with 下标 1 and 上标 5 qualifies. If several rows match, only the first
        ' one read is used.
        Dim myselectstr As String = "select * from 优惠表 where 上标>='" & Replace(zhongliang, "'", "''") & "' and 下标<='" & Replace(zhongliang, "'", "''") & "' and 客户名称='" & Replace(jifeimingcheng, "'", "''") & "' and  目的地='" & Replace(mudidi, "'", "''") & "'"

        Dim objCommand As New OleDb.OleDbCommand(myselectstr, sqlConnection)
        Dim LResultReader As OleDb.OleDbDataReader = objCommand.ExecuteReader
        If LResultReader.Read Then  '按行读取
            ' Fields are taken by ordinal, so select * maps correctly only while the first six
            ' columns of 优惠表 are 客户名称, 目的地, 下标, 上标, 优惠类型, 优惠值 in that order.
            myyouhui.kehuming = LResultReader.GetValue(0)
            myyouhui.mudidi = LResultReader.GetValue(1)
            myyouhui.xiabiao = LResultReader.GetValue(2)
            myyouhui.shangbiao = LResultReader.GetValue(3)
            myyouhui.youhuileixing = LResultReader.GetValue(4)
            myyouhui.youhuizhi = LResultReader.GetValue(5)
            LResultReader.Close()
            Return myyouhui
        Else
            LResultReader.Close()
            ' With no match a fresh YouHui is returned, and the youhuijisuan_ functions compare
            ' its kehuming with an empty string to tell that no rule was found.
            Return myyouhui
        End If

    End Function

    Public Shared Function youhuijisuan_shizhong(ByVal zongjine As String, ByVal youhuiming As String, ByVal mudidi As String, ByVal zhongliang As String, ByVal jijiamoban As String) As String
        ' The total is returned unchanged unless a rule is found and its type is one of those
        ' handled below.
        Dim Str1 As String = zongjine
        Dim myyouhui As New YouHui
        myyouhui = YouHuiDBO.GetYouHuiData(youhuiming, mudidi, zhongliang)
        ' A rule applies only if it has a customer name and a 上标 that is neither empty nor 无.
        If myyouhui.kehuming <> "" And (myyouhui.shangbiao <> "" And myyouhui.shangbiao <> "无") Then
            If myyouhui.youhuileixing = "金额" Then
                ' 金额 subtracts a fixed amount: a total of 20 with 优惠值 3 gives 17. Val turns
                ' non-numeric text into 0, so a bad 优惠值 leaves the total as it was.
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "首重续重" Then
                ' 首重续重 is applied the same way as 金额, by subtracting 优惠值.
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "续重折扣" Then
                ' 续重折扣 multiplies by 优惠值 as a factor: 20 with 0.8 gives 16. A non-numeric 优惠值
                ' becomes 0 through Val and gives a total of 0.
                Str1 = Val(zongjine) * Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "时效物流" Then
                ' 时效物流 recomputes the fee from weight, destination and jijiamoban, passing 优惠值
                ' along, instead of adjusting zongjine.
                Str1 = ShiZhongDBO.JiSuanFeiYong_ShiZhongYouHui(zhongliang, mudidi, jijiamoban, myyouhui.youhuizhi)

            End If
        End If
        ' The numeric result is converted to String on assignment, so 17 comes back as "17".
        Return Str1
    End Function

    ''' <summary>
    ''' Uses the same rule lookup and arithmetic as youhuijisuan_shizhong but has no 时效物流 case, so
    ''' such a rule leaves the total unchanged.
    ''' </summary>
    Public Shared Function youhuijisuan_piaoshu(ByVal zongjine As String, ByVal youhuiming As String, ByVal mudidi As String, ByVal zhongliang As String) As String
        Dim Str1 As String = zongjine
        Dim myyouhui As New YouHui
        myyouhui = YouHuiDBO.GetYouHuiData(youhuiming, mudidi, zhongliang)
        If myyouhui.kehuming <> "" And (myyouhui.shangbiao <> "" And myyouhui.shangbiao <> "无") Then
            If myyouhui.youhuileixing = "金额" Then
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "首重续重" Then
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "续重折扣" Then
                Str1 = Val(zongjine) * Val(myyouhui.youhuizhi)
            End If
        End If
        Return Str1
    End Function

    ''' <summary>
    ''' Behaves the same as youhuijisuan_piaoshu: only 金额, 首重续重 and 续重折扣 change the total.
    ''' </summary>
    Public Shared Function youhuijisuan_zidingyi(ByVal zongjine As String, ByVal youhuiming As String, ByVal mudidi As String, ByVal zhongliang As String) As String
        Dim Str1 As String = zongjine
        Dim myyouhui As New YouHui
        myyouhui = YouHuiDBO.GetYouHuiData(youhuiming, mudidi, zhongliang)
        If myyouhui.kehuming <> "" And (myyouhui.shangbiao <> "" And myyouhui.shangbiao <> "无") Then
            If myyouhui.youhuileixing = "金额" Then
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "首重续重" Then
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "续重折扣" Then
                Str1 = Val(zongjine) * Val(myyouhui.youhuizhi)
            End If
        End If
        Return Str1
    End Function

    ''' <summary>
    ''' Uses the same lookup and the same three basic types as youhuijisuan_piaoshu, plus a 续重重量
    ''' case that depends on jijiamoban.
    ''' </summary>
    Public Shared Function youhuijisuan_xuzhong(ByVal zongjine As String, ByVal youhuiming As String, ByVal mudidi As String, ByVal zhongliang As String, ByVal jijiamoban As String) As String
        Dim Str1 As String = zongjine
        Dim myyouhui As New YouHui
        myyouhui = YouHuiDBO.GetYouHuiData(youhuiming, mudidi, zhongliang)
        If myyouhui.kehuming <> "" And (myyouhui.shangbiao <> "" And myyouhui.shangbiao <> "无") Then
            If myyouhui.youhuileixing = "金额" Then
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "首重续重" Then
                Str1 = Val(zongjine) - Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "续重折扣" Then
                Str1 = Val(zongjine) * Val(myyouhui.youhuizhi)
            ElseIf myyouhui.youhuileixing = "续重重量" Then
                ' 续重重量 passes weight, destination, jijiamoban and 优惠值 to
                ' ShouZhongXuZhongDBO.JiSuanFeiYong_XuZhongZheKou and returns its fee in place of
                ' zongjine.
                Str1 = ShouZhongXuZhongDBO.JiSuanFeiYong_XuZhongZheKou(zhongliang, mudidi, jijiamoban, myyouhui.youhuizhi)
            End If
        End If
        Return Str1
    End Function

End Class

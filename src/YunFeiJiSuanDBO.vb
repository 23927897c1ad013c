Imports System.Data.OleDb
''' <summary>
''' Reads and updates rows of the ShouJianJilu table through the shared Db.sqlConnection, and works
''' out a fee string for one record. Every read filters on an inclusive shoujianriqi range built
''' from two DateTimePicker values, written as Access #yyyy-MM-dd# literals. Several methods take
''' tiaojianstr and paste it into the SQL as written, so the caller supplies its leading connective
''' and spacing. Every DataTable reader goes through GetDataTable, while the single-column update
''' methods bind the new value as a positional ? parameter. JiSuanFeiYong loads the kehuming record,
''' may swap in a weight-band template, then hands off to one of four pricing classes and an
''' optional YouHuiDBO step.
''' </summary>
Public Class YunFeiJiSuanDBO

    ''' <summary>
    ''' Collects the distinct kehumingcheng values in the date range into mystr, one element per
    ''' group. It returns True when the query yields rows. With no rows it returns False and leaves
    ''' mystr as the caller passed it. ExecuteReader needs Db.sqlConnection to be open already.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr As String(), ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Boolean
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As OleDbCommand
        Dim sqlcmd As String
        sqlcmd = "SELECT kehumingcheng FROM ShouJianJilu WHERE (shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#) GROUP BY kehumingcheng;"
        mycommand = New OleDbCommand(sqlcmd, sqlConnection1)
        Dim myReader As OleDbDataReader = mycommand.ExecuteReader

        ' Starts at -1 so the first Read makes it 0 and the first ReDim creates a one-element
        ' array; three groups leave mystr with indexes 0 to 2.
        Dim i As Long = -1
        Try
            If myReader.HasRows Then
                While myReader.Read
                    i = i + 1
                    ' Each row reallocates the array and keeps the earlier entries.
                    ReDim Preserve mystr(i)
                    mystr(i) = myReader.GetValue(0)
                End While
                Return True
            Else
                Return False
            End If
        Finally
            ' The Finally runs on both Return paths. An open reader blocks other commands on the
            ' same connection, so skipping this would break the next call.
            myReader.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same as the first overload, but tiaojianstr goes between the date clause and GROUP BY. It
    ''' must start with a connective such as " AND ...". An empty string gives the plain date
    ''' filter.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr As String(), ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String) As Boolean
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As OleDbCommand
        Dim sqlcmd As String
        sqlcmd = "SELECT kehumingcheng FROM ShouJianJilu WHERE (shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#) " & tiaojianstr & " GROUP BY kehumingcheng"
        mycommand = New OleDbCommand(sqlcmd, sqlConnection1)
        Dim myReader As OleDbDataReader = mycommand.ExecuteReader

        Dim i As Long = -1
        Try
            If myReader.HasRows Then
                While myReader.Read
                    i = i + 1
                    ReDim Preserve mystr(i)
                    mystr(i) = myReader.GetValue(0)
                End While
                Return True
            Else
                Return False
            End If
        Finally
            myReader.Close()
        End Try
    End Function

    ''' <summary>
    ''' All columns of the rows in the date range, loaded through GetDataTable under the table name
    ''' yunfeijisuan.
    ''' </summary>
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        sqlcmd = "SELECT * FROM ShouJianJilu WHERE  (shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#)  ;"
        tablename = "yunfeijisuan"
        Return GetDataTable(sqlcmd, tablename, sqlConnection1)
    End Function

    Public Shared Function GetAllTableData_tiaojian(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        ' tiaojianstr follows the closing parenthesis directly, so it needs its own leading AND or
        ' OR to be valid SQL.
        sqlcmd = "SELECT * FROM ShouJianJilu WHERE  (shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#) " & tiaojianstr
        tablename = "yunfeijisuan"
        Return GetDataTable(sqlcmd, tablename, sqlConnection1)
    End Function

    ''' <summary>
    ''' Keeps only rows in the range whose jine is 0 or NULL. The IS NULL test is needed because a
    ''' NULL never equals 0.
    ''' </summary>
    Public Shared Function GetAllTableData_ojine(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        sqlcmd = "SELECT * FROM ShouJianJilu WHERE  (shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#) AND (jine=0 OR jine IS NULL);"
        tablename = "yunfeijisuan"
        Return GetDataTable(sqlcmd, tablename, sqlConnection1)
    End Function

    Public Shared Function GetAllTableData_tiaojian(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String, ByVal kehuming As String) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        ' Doubling single quotes keeps the name inside the SQL literal, so a'b is sent as 'a''b'.
        ' The date range is ANDed inside the same parentheses before tiaojianstr is added.
        sqlcmd = "SELECT * FROM ShouJianJilu WHERE  (kehumingcheng = '" & Replace(kehuming, "'", "''") & "' and shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#) " & tiaojianstr
        tablename = "yunfeijisuan"
        Return GetDataTable(sqlcmd, tablename, sqlConnection1)
    End Function

    ''' <summary>
    ''' Same filter as the overload above with kehuming, with no extra condition.
    ''' </summary>
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal kehuming As String) As DataTable
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        sqlcmd = "SELECT * FROM ShouJianJilu WHERE  (kehumingcheng = '" & Replace(kehuming, "'", "''") & "' and shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#)  ;"
        tablename = "yunfeijisuan"
        Return GetDataTable(sqlcmd, tablename, sqlConnection1)
    End Function

    ''' <summary>
    ''' Fills a new DataSet under tablename and returns that table. Fill opens and closes the
    ''' connection itself if it finds it closed. On any exception the full exception text is shown
    ''' in a message box. The method then returns an empty DataTable with no columns, so callers get
    ''' an empty table and never Nothing.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim Da As OleDb.OleDbDataAdapter
        Dim Ds As DataSet
        Dim dt As DataTable
        Dim mycommand As OleDbCommand

        Da = New OleDbDataAdapter()
        Ds = New DataSet
        ' Created up front so the Catch path has a non-Nothing table to return.
        dt = New DataTable

        mycommand = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            Da.SelectCommand = mycommand
            Da.Fill(Ds, tablename)
            dt = Ds.Tables(tablename)
            Return dt
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return dt
        End Try
    End Function

    ''' <summary>
    ''' Counts rows in the range for kehuming that have a non-null danhao; COUNT skips NULLs. On
    ''' Error Resume Next keeps every error from reaching the caller. If no count is assigned, the
    ''' Long return keeps its default of 0.
    ''' </summary>
    Public Shared Function GetKeHuPiaoShu(ByVal kehuming As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Long
        On Error Resume Next
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As OleDbCommand
        Dim sqlcmd As String
        sqlcmd = "SELECT count(danhao) FROM ShouJianJilu WHERE kehumingcheng = '" & Replace(kehuming, "'", "''") & "' and shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#;"
        mycommand = New OleDbCommand(sqlcmd, sqlConnection1)
        Dim myReader As OleDbDataReader = mycommand.ExecuteReader
        If myReader.Read Then
            ' COUNT returns one row whenever the query succeeds, so this branch is the normal
            ' path. The Int32 result is widened to Long.
            GetKeHuPiaoShu = myReader.GetInt32(0)
            myReader.Close()
        Else
            GetKeHuPiaoShu = 0
            myReader.Close()
        End If
    End Function

    Public Shared Function GetKeHuPiaoShu_tiaojian(ByVal kehuming As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal tiaojianstr As String) As Long
        On Error Resume Next
        Dim sqlConnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As OleDbCommand
        Dim sqlcmd As String
        ' tiaojianstr is appended right after the closing # with no space, so it must begin with a
        ' space, as in " AND ...".
        sqlcmd = "SELECT count(danhao) FROM ShouJianJilu WHERE kehumingcheng = '" & Replace(kehuming, "'", "''") & "' and shoujianriqi >= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# AND shoujianriqi <= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#" & tiaojianstr
        mycommand = New OleDbCommand(sqlcmd, sqlConnection1)
        Dim myReader As OleDbDataReader = mycommand.ExecuteReader
        If myReader.Read Then
            GetKeHuPiaoShu_tiaojian = myReader.GetInt32(0)
            myReader.Close()
        Else
            GetKeHuPiaoShu_tiaojian = 0
            myReader.Close()
        End If
    End Function

    ''' <summary>
    ''' Overwrites nineteen columns of the row whose xuhao matches myshougong.xuhao. It returns True
    ''' when at least one row changed, and False if no row has that xuhao. The command runs on the
    ''' shared connection, which must already be open.
    ''' </summary>
    Public Shared Function Editonedata1(ByVal myshougong As ShouJianJiLu) As Boolean
        Dim sqlcmd As String
        ' xuhao is concatenated without quotes, so it is compared as a number.
        sqlcmd = "update ShouJianJilu set shoujianriqi=?,danhao=?,mudidi=?,mudidishengfen=?,zhongliang=?,jine=?,jineleixing=?,kehumingcheng=?,kehudianhua=?,kehudizhi=?,shoujianrenmingcheng=?,shoujianrendianhua=?,shoujianrendizhi=?,yewuyuanxingming=?,yewuyuangonghao=?,shifoushengchengzd=?,shengchengzdriqi=?,zhangdanhaoma=?,beizhu=? where xuhao=" & myshougong.xuhao & ""
        ' OleDb binds ? markers by position, not by name. The array order must match the SET list
        ' exactly, and the names here, such as riqi, are only labels.
        Dim myparameter As OleDbParameter() = {
            New OleDbParameter("riqi", SqlDbType.DateTime),
            New OleDbParameter("danhao", SqlDbType.VarChar),
            New OleDbParameter("mudidi", SqlDbType.VarChar),
            New OleDbParameter("mudishengfen", SqlDbType.VarChar),
            New OleDbParameter("zhongliang", SqlDbType.VarChar),
            New OleDbParameter("jine", SqlDbType.VarChar),
            New OleDbParameter("jineleixing", SqlDbType.VarChar),
            New OleDbParameter("kehumingcheng", SqlDbType.VarChar),
            New OleDbParameter("kehudianhua", SqlDbType.VarChar),
            New OleDbParameter("kehudizhi", SqlDbType.VarChar),
            New OleDbParameter("shoujianrenmingcheng", SqlDbType.VarChar),
            New OleDbParameter("shoujianrendianhua", SqlDbType.VarChar),
            New OleDbParameter("shoujianrendizhi", SqlDbType.VarChar),
            New OleDbParameter("yewuyuanxingming", SqlDbType.VarChar),
            New OleDbParameter("yewuyuangonghao", SqlDbType.VarChar),
            New OleDbParameter("shifoushengchengzd", SqlDbType.VarChar),
            New OleDbParameter("shengchengzdriqi", SqlDbType.DateTime),
            New OleDbParameter("zhangdanhaoma", SqlDbType.VarChar),
            New OleDbParameter("beizhu", SqlDbType.VarChar)
        }
        Dim sqlconnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As New OleDbCommand(sqlcmd, sqlconnection1)
        ' The command holds these same parameter objects, so values set after AddRange still reach
        ' the query.
        If myparameter IsNot Nothing Then mycommand.Parameters.AddRange(myparameter)
        ' Index n fills the n-th ? in the SET list, from shoujianriqi at 0 to beizhu at 18.
        myparameter(0).Value = myshougong.shoujianriqi
        myparameter(1).Value = myshougong.danhao
        myparameter(2).Value = myshougong.mudidi
        myparameter(3).Value = myshougong.mudidishengfen
        myparameter(4).Value = myshougong.zhongliang
        myparameter(5).Value = myshougong.jine
        myparameter(6).Value = myshougong.jineleixing
        myparameter(7).Value = myshougong.kehumingcheng
        myparameter(8).Value = myshougong.kehudianhua
        myparameter(9).Value = myshougong.kehudizhi
        myparameter(10).Value = myshougong.shoujianrenmingcheng
        myparameter(11).Value = myshougong.shoujianrendianhua
        myparameter(12).Value = myshougong.shoujianrendizhi
        myparameter(13).Value = myshougong.yewuyuanxingming
        myparameter(14).Value = myshougong.yewuyuangonghao
        myparameter(15).Value = myshougong.shifoushengchengzd
        myparameter(16).Value = myshougong.shengchengzdriqi
        myparameter(17).Value = myshougong.zhangdanhaoma
        myparameter(18).Value = myshougong.beizhu
        Return mycommand.ExecuteNonQuery > 0
    End Function

    ''' <summary>
    ''' Sets mudidishengfen on every row whose danhao matches, so more than one row can change. The
    ''' result is True if any row did. danhao is put into the SQL text with quotes doubled, while
    ''' the new value is bound as the only ? parameter.
    ''' </summary>
    Public Shared Function Editonedata_mudishengfen(ByVal danhao As String, ByVal mudishengfen As String) As Boolean
        Dim sqlcmd As String = "update ShouJianJilu set mudidishengfen=? where danhao='" & Replace(danhao, "'", "''") & "';"
        Dim myparameter As OleDbParameter() = {
            New OleDbParameter("mudishengfen", SqlDbType.VarChar)
        }
        Dim sqlconnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As New OleDbCommand(sqlcmd, sqlconnection1)
        If myparameter IsNot Nothing Then mycommand.Parameters.AddRange(myparameter)
        myparameter(0).Value = mudishengfen
        Return mycommand.ExecuteNonQuery > 0
    End Function

    ''' <summary>
    ''' Writes jine as a string value to every row with the given danhao. It returns True when at
    ''' least one row was updated.
    ''' </summary>
    Public Shared Function Editonedata_SetJinE(ByVal danhao As String, ByVal jine As String) As Boolean
        Dim sqlcmd As String = "update ShouJianJilu set jine=? where danhao='" & Replace(danhao, "'", "''") & "';"
        Dim myparameter As OleDbParameter() = {
            New OleDbParameter("jine", SqlDbType.VarChar)
        }
        Dim sqlconnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As New OleDbCommand(sqlcmd, sqlconnection1)
        If myparameter IsNot Nothing Then mycommand.Parameters.AddRange(myparameter)
        myparameter(0).Value = jine
        Return mycommand.ExecuteNonQuery > 0
    End Function

    ''' <summary>
    ''' Same pattern for jineleixing: one positional parameter for the value, with danhao matched as
    ''' a quoted literal.
    ''' </summary>
    Public Shared Function Editonedata_SetJinELeiXing(ByVal danhao As String, ByVal leixing As String) As Boolean
        Dim sqlcmd As String = "update ShouJianJilu set jineleixing=? where danhao='" & Replace(danhao, "'", "''") & "';"
        Dim myparameter As OleDbParameter() = {
            New OleDbParameter("jineleixing", SqlDbType.VarChar)
        }
        Dim sqlconnection1 As OleDbConnection = Db.sqlConnection
        Dim mycommand As New OleDbCommand(sqlcmd, sqlconnection1)
        If myparameter IsNot Nothing Then mycommand.Parameters.AddRange(myparameter)
        myparameter(0).Value = leixing
        Return mycommand.ExecuteNonQuery > 0
    End Function

    ''' <summary>
    ''' Returns the fee as a string. The result is "" when the record has no jijialeixing or no
    ''' jijiamoban after the weight-band step, or when jijialeixing matches none of the four type
    ''' members. The starting "0" is replaced in every case that matches.
    ''' </summary>
    Public Shared Function JiSuanFeiYong(ByVal kehuming As String, ByVal mudidi As String, ByVal zhongliang As String) As String
        Dim feiyong As String = "0"
        Dim mykehuxinxi As New KeHuXinXi

        '查询客户信息
        mykehuxinxi = KeHuXinXiDBO.ChaXunOneKeHuXinXi(kehuming)

        '检索重量是否属于措施区间，如果属于，就提取该措施区间的客户指定参数
        If mykehuxinxi.zhongliangqujian <> "" Then
            ' The band row is looked up by zhongliangqujian and the weight. A non-empty kehuming
            ' on the result counts as found. Only then are the type and template on mykehuxinxi
            ' replaced, so the band settings win over the record's own for this calculation.
            Dim myanzhongliangjijia As anzhongliangjijia = anzhongliangjijiaDBO.GetOneData(mykehuxinxi.zhongliangqujian, zhongliang)
            If myanzhongliangjijia.kehuming <> "" Then
                mykehuxinxi.jijialeixing = myanzhongliangjijia.jijialeixing
                mykehuxinxi.jijiamoban = myanzhongliangjijia.jijiamoban
            End If
        End If

        '如果有客户计价类型  且有计价模板，则开始计算实际费用
        If mykehuxinxi.jijialeixing <> "" And mykehuxinxi.jijiamoban <> "" Then
            ' Each Case compares against a type member of the loaded record, and the first match
            ' decides the pricing class.
            Select Case mykehuxinxi.jijialeixing
                Case mykehuxinxi.kehujijialeixingShiZhong '实重计价
                    '如果是实重计价，则按照实重进行计费
                    feiyong = ShiZhongDBO.JiSuanFeiYong(zhongliang, mudidi, mykehuxinxi.jijiamoban)
                    If mykehuxinxi.youhuimoban <> "" Then
                        ' The discount takes the computed fee as input. The shizhong and xuzhong
                        ' variants also receive jijiamoban, while the piaoshu and zidingyi ones do
                        ' not.
                        feiyong = YouHuiDBO.youhuijisuan_shizhong(feiyong, mykehuxinxi.youhuimoban, mudidi, zhongliang, mykehuxinxi.jijiamoban)
                    End If
                Case mykehuxinxi.kehujijialeixingtongpiao '票数计价
                    '如果是票数计价，则按照目的地进行计费
                    feiyong = TongPiaoDBO.JiSuanFeiYong(zhongliang, mudidi, mykehuxinxi.jijiamoban)
                    If mykehuxinxi.youhuimoban <> "" Then
                        feiyong = YouHuiDBO.youhuijisuan_piaoshu(feiyong, mykehuxinxi.youhuimoban, mudidi, zhongliang)
                    End If
                Case mykehuxinxi.kehujijialeixingZiDingYi

                    ' Priced by ZiDingYiDBO with the record's template; the discount step below
                    ' runs only when youhuimoban is non-empty.
                    feiyong = ZiDingYiDBO.JiSuanFeiYong(zhongliang, mudidi, mykehuxinxi.jijiamoban)
                    If mykehuxinxi.youhuimoban <> "" Then
                        feiyong = YouHuiDBO.youhuijisuan_zidingyi(feiyong, mykehuxinxi.youhuimoban, mudidi, zhongliang)
                    End If

                Case mykehuxinxi.kehujijialeixingShouZhongXuZhong '首重续重计价
                    ' Priced by ShouZhongXuZhongDBO, then discounted through youhuijisuan_xuzhong
                    ' when a youhuimoban is set.
                    feiyong = ShouZhongXuZhongDBO.JiSuanFeiYong(zhongliang, mudidi, mykehuxinxi.jijiamoban)
                    If mykehuxinxi.youhuimoban <> "" Then
                        feiyong = YouHuiDBO.youhuijisuan_xuzhong(feiyong, mykehuxinxi.youhuimoban, mudidi, zhongliang, mykehuxinxi.jijiamoban)
                    End If
                Case Else
                    ' A type that matches no case gives an empty fee, the same as a missing type
                    ' or template.
                    feiyong = ""
            End Select
        Else
            ' Leaves without calling any pricing class when either required value is empty.
            Return ""
        End If
        Return feiyong
    End Function

End Class

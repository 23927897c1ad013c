''' <summary>
''' Every method uses the shared connection CommonTools.Db.sqlConnection, so that connection must already be
''' open before any of them is called.
''' </summary>
Public Class KeHuXinXiDBO

    ''' <summary>
    ''' Fills mystr with each distinct 客户名称 in row order and returns True, or returns False and
    ''' leaves mystr untouched when the table has no rows. The array belongs to the caller and is
    ''' resized here, so any old contents past the new size are lost.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand("select distinct 客户名称 from 客户信息", sqlConnection)
        Dim dataReader As OleDb.OleDbDataReader = SqlCommand.ExecuteReader
        ' Starts at -1 so the first row lands at index 0; after three rows num is 2 and mystr has
        ' exactly three elements.
        Dim num As Int64 = -1
        If (dataReader.HasRows) Then
            While dataReader.Read
                num += 1
                ' ReDim Preserve grows the array by one slot per row and copies the earlier names
                ' across, so reading n rows costs n reallocations.
                ReDim Preserve mystr(num)
                mystr(num) = dataReader.GetValue(0)
            End While
            ' The reader is closed on both exits because every method here shares one connection,
            ' and an open reader on it blocks the next command issued on that connection.
            dataReader.Close()
            Return True
        End If
        dataReader.Close()
        Return False
    End Function

    ''' <summary>
    ''' Looks up a customer by exact name and maps the first matching row onto a new KeHuXinXi. With
    ''' no match the freshly constructed object is returned unchanged, so a miss shows only as
    ''' fields still holding their initial values.
    ''' </summary>
    Public Shared Function GetOneKeHuXinXi(ByVal kehuming As String) As KeHuXinXi
        Dim mykehu As New KeHuXinXi
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand("select * from 客户信息 where 客户名称=@客户名称", sqlConnection)
        ' If() turns a Nothing name into an empty string so the parameter always carries a value;
        ' an empty name then matches only rows whose name is empty.
        SqlCommand.Parameters.AddWithValue("@客户名称", If(kehuming, ""))
        Dim dataReader As OleDb.OleDbDataReader = SqlCommand.ExecuteReader
        ' Only the first row is read; with duplicate names, which row comes first depends on the
        ' order the provider returns, since the query has no ORDER BY.
        If (dataReader.Read) Then
            ' Columns are read by position, so these indexes depend on the table's column order:
            ' index 0 fills xuhao, 1 to 10 follow the same order as the insert's column list, and
            ' 11 and 12 fill youhuimoban and zhongliangqujian.
            mykehu.xuhao = dataReader.GetValue(0)
            mykehu.kehumingcheng = dataReader.GetValue(1)
            mykehu.kehubianma = dataReader.GetValue(2)
            mykehu.lianxidianhua = dataReader.GetValue(3)
            mykehu.kehuleixing = dataReader.GetValue(4)
            mykehu.qitamingcheng = dataReader.GetValue(5)
            mykehu.yewuyuan = dataReader.GetValue(6)
            mykehu.gongsitaitou = dataReader.GetValue(7)
            mykehu.jijialeixing = dataReader.GetValue(8)
            mykehu.jijiamoban = dataReader.GetValue(9)
            mykehu.kehudizhi = dataReader.GetValue(10)
            ' Only the last two columns are guarded: if reading or assigning index 12 throws, for
            ' example on a null value or a table without that column, the field falls back to an
            ' empty string.
            Try
                mykehu.zhongliangqujian = dataReader.GetValue(12)
            Catch ex As Exception
                mykehu.zhongliangqujian = ""
            End Try
            Try
                mykehu.youhuimoban = dataReader.GetValue(11)
            Catch ex As Exception
                mykehu.youhuimoban = ""
            End Try
            GetOneKeHuXinXi = mykehu
            dataReader.Close()
        Else
            GetOneKeHuXinXi = mykehu
            dataReader.Close()
        End If
    End Function


    ''' <summary>
    ''' Same mapping as GetOneKeHuXinXi, but the query sorts by 序号 descending, so among rows sharing
    ''' a name the one with the largest 序号 is returned; with 序号 values 3 and 7 the row with 7 wins.
    ''' </summary>
    Public Shared Function ChaXunOneKeHuXinXi(ByVal kehuming As String) As KeHuXinXi
        Dim mykehu As New KeHuXinXi
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand("select * from 客户信息 where 客户名称=@客户名称 order by 序号 desc", sqlConnection)
        SqlCommand.Parameters.AddWithValue("@客户名称", If(kehuming, ""))
        Dim dataReader As OleDb.OleDbDataReader = SqlCommand.ExecuteReader
        If (dataReader.Read) Then
            mykehu.xuhao = dataReader.GetValue(0)
            mykehu.kehumingcheng = dataReader.GetValue(1)
            mykehu.kehubianma = dataReader.GetValue(2)
            mykehu.lianxidianhua = dataReader.GetValue(3)
            mykehu.kehuleixing = dataReader.GetValue(4)
            mykehu.qitamingcheng = dataReader.GetValue(5)
            mykehu.yewuyuan = dataReader.GetValue(6)
            mykehu.gongsitaitou = dataReader.GetValue(7)
            mykehu.jijialeixing = dataReader.GetValue(8)
            mykehu.jijiamoban = dataReader.GetValue(9)
            mykehu.kehudizhi = dataReader.GetValue(10)
            Try
                mykehu.zhongliangqujian = dataReader.GetValue(12)
            Catch ex As Exception
                mykehu.zhongliangqujian = ""
            End Try
            Try
                mykehu.youhuimoban = dataReader.GetValue(11)
            Catch ex As Exception
                mykehu.youhuimoban = ""
            End Try
            ChaXunOneKeHuXinXi = mykehu
            dataReader.Close()
        Else
            ChaXunOneKeHuXinXi = mykehu
            dataReader.Close()
        End If
    End Function

    ''' <summary>
    ''' Returns True when a row with this name and 客户编码 exists.
    ''' </summary>
    Public Shared Function Isnothing(ByVal kehuming As String, ByVal kehubianma As String) As Boolean
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand("select * from 客户信息 where 客户名称=@客户名称 and 客户编码=@客户编码", sqlConnection)
        SqlCommand.Parameters.AddWithValue("@客户名称", If(kehuming, ""))
        SqlCommand.Parameters.AddWithValue("@客户编码", If(kehubianma, ""))
        Dim dataReader As OleDb.OleDbDataReader = SqlCommand.ExecuteReader
        If (dataReader.Read) Then
            dataReader.Close()
            Return True
        Else
            dataReader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Runs the same query as Isnothing and gives the same result for the same arguments.
    ''' </summary>
    Public Shared Function Isnothing1(ByVal kehuming As String, ByVal kehubianma As String) As Boolean
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand("select * from 客户信息 where 客户名称=@客户名称 and 客户编码=@客户编码", sqlConnection)
        SqlCommand.Parameters.AddWithValue("@客户名称", If(kehuming, ""))
        SqlCommand.Parameters.AddWithValue("@客户编码", If(kehubianma, ""))
        Dim dataReader As OleDb.OleDbDataReader = SqlCommand.ExecuteReader
        If (dataReader.Read) Then
            dataReader.Close()
            Return True
        Else
            dataReader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Inserts one row from the KeHuXinXi fields and returns True when the database reports at
    ''' least one row added. xuhao is not in the column list, so its value on the object is not
    ''' written.
    ''' </summary>
    Public Shared Function Addonedata(ByVal myshougong As KeHuXinXi) As Boolean
        Dim commandText As String = "insert into 客户信息(客户名称,客户编码,联系电话,客户类型,其他名称,业务员,公司抬头,计价类型,计价模板,客户地址,优惠模板,重量区间) values(@客户名称,@客户编码,@联系电话,@客户类型,@其他名称,@业务员,@公司抬头,@计价类型,@计价模板,@客户地址,@优惠模板,@重量区间)"
        ' OleDb binds parameters by position, not by name, so this array must list the twelve
        ' placeholders in exactly the order they appear in the insert text.
        Dim parameterArray As OleDb.OleDbParameter() = New OleDb.OleDbParameter() _
        {
            New OleDb.OleDbParameter("@客户名称", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@客户编码", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@联系电话", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@客户类型", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@其他名称", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@业务员", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@公司抬头", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@计价类型", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@计价模板", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@客户地址", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@优惠模板", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@重量区间", SqlDbType.VarChar)
        }
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand(commandText, sqlConnection)
        If (parameterArray IsNot Nothing) Then
            SqlCommand.Parameters.AddRange(parameterArray)
        End If
        ' Values are set after AddRange; this works because the collection holds these same
        ' parameter objects, so index k here is the k-th placeholder, e.g. index 10 is 优惠模板.
        parameterArray(0).Value = myshougong.kehumingcheng
        parameterArray(1).Value = myshougong.kehubianma
        parameterArray(2).Value = myshougong.lianxidianhua
        parameterArray(3).Value = myshougong.kehuleixing
        parameterArray(4).Value = myshougong.qitamingcheng
        parameterArray(5).Value = myshougong.yewuyuan
        parameterArray(6).Value = myshougong.gongsitaitou
        parameterArray(7).Value = myshougong.jijialeixing
        parameterArray(8).Value = myshougong.jijiamoban
        parameterArray(9).Value = myshougong.kehudizhi
        parameterArray(10).Value = myshougong.youhuimoban
        parameterArray(11).Value = myshougong.zhongliangqujian
        Dim flag As Boolean = SqlCommand.ExecuteNonQuery > 0
        Return flag
    End Function

    ''' <summary>
    ''' Updates every row matching the original name and code (the given ones unless the originals
    ''' are passed). Returns True if at least one row changed.
    ''' </summary>
    Public Shared Function Editonedata(ByVal myshougong As KeHuXinXi, Optional ByVal yuanmingcheng As String = Nothing, Optional ByVal yuanbianma As String = Nothing) As Boolean
        ' All twelve data columns are overwritten from the object, so any field left empty on it
        ' is saved as empty; 序号 is not touched.
        Dim commandText As String = "update 客户信息 Set 客户名称=@客户名称,客户编码=@客户编码,联系电话=@联系电话,客户类型=@客户类型,其他名称=@其他名称,业务员=@业务员,公司抬头=@公司抬头,计价类型=@计价类型,计价模板=@计价模板,客户地址=@客户地址,优惠模板=@优惠模板,重量区间=@重量区间 where 客户名称=@原客户名称 and 客户编码=@原客户编码"
        Dim parameterArray As OleDb.OleDbParameter() = New OleDb.OleDbParameter() _
        {
            New OleDb.OleDbParameter("@客户名称", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@客户编码", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@联系电话", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@客户类型", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@其他名称", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@业务员", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@公司抬头", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@计价类型", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@计价模板", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@客户地址", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@优惠模板", SqlDbType.VarChar), _
            New OleDb.OleDbParameter("@重量区间", SqlDbType.VarChar)
        }
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand(commandText, sqlConnection)
        If (parameterArray IsNot Nothing) Then
            SqlCommand.Parameters.AddRange(parameterArray)
        End If
        parameterArray(0).Value = myshougong.kehumingcheng
        parameterArray(1).Value = myshougong.kehubianma
        parameterArray(2).Value = myshougong.lianxidianhua
        parameterArray(3).Value = myshougong.kehuleixing
        parameterArray(4).Value = myshougong.qitamingcheng
        parameterArray(5).Value = myshougong.yewuyuan
        parameterArray(6).Value = myshougong.gongsitaitou
        parameterArray(7).Value = myshougong.jijialeixing
        parameterArray(8).Value = myshougong.jijiamoban
        parameterArray(9).Value = myshougong.kehudizhi
        parameterArray(10).Value = myshougong.youhuimoban
        parameterArray(11).Value = myshougong.zhongliangqujian
        ' These are added after the twelve SET parameters because the WHERE placeholders come last
        ' in the text. Positional binding requires that order. Both take the record's original name
        ' and code, so a changed name or code is saved onto the row that had the old ones.
        SqlCommand.Parameters.AddWithValue("@原客户名称", If(yuanmingcheng, If(myshougong.kehumingcheng, "")))
        SqlCommand.Parameters.AddWithValue("@原客户编码", If(yuanbianma, If(myshougong.kehubianma, "")))
        ' Example: renaming customer A to B works only when yuanmingcheng is "A"; if it is omitted
        ' the WHERE uses "B", matches no row, and the method returns False.
        Dim flag As Boolean = SqlCommand.ExecuteNonQuery > 0
        Return flag
    End Function

    ''' <summary>
    ''' Removes every row with this exact name and code, returning True if at least one was deleted
    ''' and False when nothing matched.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal kehuming As String, ByVal kehubianma As String) As Boolean
        Dim commandText As String = "delete * From 客户信息 where 客户名称=@客户名称 and 客户编码=@客户编码"
        Dim sqlConnection As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlCommand As New OleDb.OleDbCommand(commandText, sqlConnection)
        ' Nothing becomes an empty string here too, so a missing code deletes only rows whose code
        ' is empty.
        SqlCommand.Parameters.AddWithValue("@客户名称", If(kehuming, ""))
        SqlCommand.Parameters.AddWithValue("@客户编码", If(kehubianma, ""))
        Dim flag As Boolean = SqlCommand.ExecuteNonQuery > 0
        Return flag
    End Function

End Class

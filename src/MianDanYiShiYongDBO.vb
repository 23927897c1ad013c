Imports System.Data.OleDb

''' <summary>
''' Reads and updates rows of the MianDanLingYong table, always through the shared connection from
''' Db.sqlConnection. The two GetAllTableData overloads and GetKeHuPiaoShu build queries with the
''' dates inside # delimiters and formatted as yyyy-MM-dd, and double each single quote in text
''' values. The two overloads pass their query to GetDataTable. DeleteOneData and ShiYongMianDan
''' each work on one DanHao and return whether any row changed. None of these methods opens or
''' closes the connection.
''' </summary>
Public Class MianDanYiShiYongDBO

    ''' <summary>
    ''' Only rows marked 已使用 are returned. Both bounds are inclusive and drop the picker's time of
    ''' day, so two pickers on the same day select that single day.
    ''' </summary>
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As DataTable
        '获得数据库连接
        Dim clsSqltemp As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String

        '要执行的SQL语句
        sqlcmd = "SELECT * FROM " & " MianDanLingYong " & " WHERE ShiFouShiYong='已使用' And " & " ShiYongRiQi " & ">= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# And " & " ShiYongRiQi " & "<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#;"
        Dim tablename As String = "MianDanLingYong"
        Return GetDataTable(sqlcmd, tablename, clsSqltemp)
    End Function
    ''' <summary>
    ''' This is the same date filter as the overload above, with an exact KeHuMingCheng match added.
    ''' A name such as A'B is sent as A''B, so the quote does not end the string literal.
    ''' </summary>
    Public Shared Function GetAllTableData(ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker, ByVal kehuming As String) As DataTable
        '获得数据库连接
        Dim clsSqltemp As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String

        '要执行的SQL语句
        sqlcmd = "SELECT * FROM " & " MianDanLingYong " & "WHERE ShiFouShiYong='已使用' And " & "KeHuMingCheng " & "= '" & Replace(kehuming, "'", "''") & "' And " & " ShiYongRiQi " & ">= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# And " & " ShiYongRiQi " & "<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#;"
        Dim tablename As String = "MianDanLingYong"
        Return GetDataTable(sqlcmd, tablename, clsSqltemp)
    End Function

    '获取数据表datatable
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim adapter As New OleDbDataAdapter()
        Dim ds As New DataSet()
        Dim dt As New DataTable()

        Dim commd As New OleDbCommand(sqlcmd, sqlConnection)
        Try
            adapter.SelectCommand = commd
            adapter.Fill(ds, tablename)

            dt = ds.Tables(tablename)
            Return dt
        Catch ex As Exception
            MsgBox(ex.ToString())
            Return dt
        End Try
    End Function

    '按客户查询票数
    Public Shared Function GetKeHuPiaoShu(ByVal kehuming As String, ByVal shijian1 As DateTimePicker, ByVal shijian2 As DateTimePicker) As Long
        ' Any error is skipped, so a failed query returns 0, the same as a customer with no uses.
        On Error Resume Next
        '获得数据库连接
        Dim clsSqltemp As OleDbConnection = Db.sqlConnection
        Dim reader As OleDbDataReader
        Dim sqlcmd As String
        Dim mycommand As OleDbCommand
        '要执行的SQL语句
        sqlcmd = "SELECT " & "Count(KeHuMingCheng)" & " FROM " & " MianDanLingYong " & "WHERE ShiFouShiYong='已使用' And " & "KeHuMingCheng " & "= '" & Replace(kehuming, "'", "''") & "' And " & " ShiYongRiQi " & ">= #" & Format(shijian1.Value, "yyyy-MM-dd") & "# And " & " ShiYongRiQi " & "<= #" & Format(shijian2.Value, "yyyy-MM-dd") & "#;"

        mycommand = New OleDbCommand(sqlcmd, clsSqltemp)
        reader = mycommand.ExecuteReader()
        ' The count query always returns one row.
        If reader.Read() Then
            ' Count comes back in column 0 and is read as a 32-bit integer before it widens to the
            ' Long result.
            GetKeHuPiaoShu = reader.GetInt32(0)
            reader.Close()
        Else
            GetKeHuPiaoShu = 0
            reader.Close()
        End If
    End Function

    '删除一条数据
    Public Shared Function DeleteOneData(ByVal danhao As String) As Boolean
        Dim mycommand As OleDb.OleDbCommand
        Dim strDeleteCommand As String
        Dim clsSqltemp As OleDbConnection

        ' Every row with this DanHao is deleted, so duplicate numbers are all removed and the
        ' result is True.
        strDeleteCommand = "DELETE FROM " & " MianDanLingYong " & "WHERE " & "DanHao = '" & Replace(danhao, "'", "''") & "';"
        clsSqltemp = Db.sqlConnection
        mycommand = New OleDbCommand(strDeleteCommand, clsSqltemp)
        ' The result is False when no record has this number.
        Return (mycommand.ExecuteNonQuery() > 0)
    End Function

    Public Shared Function ShiYongMianDan(ByVal myshougong As MianDanLingYong) As Boolean
        Dim mycommand As OleDbCommand
        Dim strUpdateCommand As String
        Dim clsSqltemp As OleDbConnection

        ' OleDb binds parameters by position and ignores the @names, so myParams must be added in
        ' the same order as the placeholders here.
        strUpdateCommand = "UPDATE " & " MianDanLingYong " & "SET " & "ShiYongRiQi=@shiyongriqi,ShiFouShiYong=@shifoushiyong WHERE DanHao='" & Replace(myshougong.danhao, "'", "''") & "';"

        ' The array bound of 1 gives two elements, one for each placeholder.
        Dim myParams(1) As OleDbParameter
        myParams(0) = New OleDbParameter("@shiyongriqi", SqlDbType.DateTime)
        myParams(1) = New OleDbParameter("@shifoushiyong", SqlDbType.VarChar)

        clsSqltemp = Db.sqlConnection
        mycommand = New OleDbCommand(strUpdateCommand, clsSqltemp)
        If Not myParams Is Nothing Then mycommand.Parameters.AddRange(myParams)

        ' The values are set after AddRange. This works because the collection holds these same
        ' parameter objects.
        myParams(0).Value = myshougong.shiyongriqi
        myParams(1).Value = myshougong.shifoushiyong

        ' The result is True when at least one row with this DanHao was updated.
        Return (mycommand.ExecuteNonQuery() > 0)
    End Function

End Class

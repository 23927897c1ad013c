' Reads and writes MianDanLingYong rows through the shared Db.sqlConnection. The date-range
' queries build SQL text with #yyyy-MM-dd# literals taken from two pickers. GetDataTable fills a
' DataTable from that text, and GetKeHuPiaoShu counts the same filtered rows. Lookups, the insert,
' the update and the deletes bind values as OleDb parameters. Updates and deletes match rows by
' danhao alone and report success when at least one row is affected.
Imports System.Data.OleDb

Public Class MianDanLingYongDBO

    Public Shared Function GetAllTableData(shijian1 As DateTimePicker, shijian2 As DateTimePicker) As DataTable
        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection

        ' The dates are cut to yyyy-MM-dd inside # so Access reads them as date literals. BETWEEN
        ' includes both bounds, but each bound is at midnight, so a row stamped later on the
        ' second picker's day falls outside the range.
        Dim specSql As String = "select * from MianDanLingYong  where ([LingYongRiQi] between #" + Format(shijian1.Value, "yyyy-MM-dd") + "# and #" + Format(shijian2.Value, "yyyy-MM-dd") + "#);"
        Dim tableName As String = "MianDanLingYong"

        Return GetDataTable(specSql, tableName, sqlconn)
    End Function

    ''' <summary>
    ''' Uses the same inclusive date range as the two-picker overload, narrowed to one exact
    ''' customer name.
    ''' </summary>
    Public Shared Function GetAllTableData(shijian1 As DateTimePicker, shijian2 As DateTimePicker, kehuming As String) As DataTable
        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection

        ' Doubling single quotes keeps the name inside the SQL literal.
        Dim specSql As String = "select * from MianDanLingYong where (kehumingcheng = '" + Replace(kehuming, "'", "''") + "') and ([LingYongRiQi] between #" + Format(shijian1.Value, "yyyy-MM-dd") + "# and #" + Format(shijian2.Value, "yyyy-MM-dd") + "#);"
        Dim tableName As String = "MianDanLingYong"

        Return GetDataTable(specSql, tableName, sqlconn)
    End Function

    ''' <summary>
    ''' Fills a fresh DataSet under tablename and returns that table. On any error the exception
    ''' text goes to a message box and the empty DataTable made at the start is returned, so callers
    ''' see no rows instead of an exception.
    ''' </summary>
    Public Shared Function GetDataTable(sqlcmd As String, tablename As String, sqlConnection As OleDb.OleDbConnection) As DataTable
        Dim da As New OleDb.OleDbDataAdapter()
        Dim ds As New DataSet()
        Dim tb As New DataTable()

        Dim com As New OleDb.OleDbCommand(sqlcmd, sqlConnection)

        Try
            da.SelectCommand = com

            da.Fill(ds, tablename)

            tb = ds.Tables(tablename)

            Return tb

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return tb
        End Try
    End Function

    Public Shared Function GetKeHuPiaoShu(kehuming As String, shijian1 As DateTimePicker, shijian2 As DateTimePicker) As Long

        ' Any failing statement below is skipped instead of raised, so the caller gets a number
        ' back rather than an exception.
        On Error Resume Next

        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim Reader As OleDb.OleDbDataReader

        Dim mysql As String = "select count(*) from MianDanLingYong where (kehumingcheng = '" + Replace(kehuming, "'", "''") + "') and ([LingYongRiQi] between #" + Format(shijian1.Value, "yyyy-MM-dd") + "# and #" + Format(shijian2.Value, "yyyy-MM-dd") + "#);"

        Dim mycom As New OleDb.OleDbCommand(mysql, sqlconn)
        Reader = mycom.ExecuteReader()

        If Reader.Read Then

            ' count(*) yields one row holding an integer, which is read as Int32 and widened to
            ' Long.
            Dim num As Long = Reader.GetInt32(0)

            Reader.Close()
            Return num
        Else
            Reader.Close()
            Return 0
        End If


    End Function

    ''' <summary>
    ''' Returns True when at least one row carries this danhao and False when none does; Nothing is
    ''' searched as an empty string.
    ''' </summary>
    Public Shared Function Isnothing(danhao As String) As Boolean
        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim Reader As OleDb.OleDbDataReader

        Dim mysql As String = "select * from MianDanLingYong where danhao = @DanHao;"

        Dim mycom As New OleDb.OleDbCommand(mysql, sqlconn)
        mycom.Parameters.AddWithValue("@DanHao", If(danhao, ""))
        Reader = mycom.ExecuteReader()
        If Reader.Read Then
            Reader.Close()
            Return True
        Else
            Reader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Inserts one row from the record's five fields, leaving xuhao out, and returns True when the
    ''' insert affects a row.
    ''' </summary>
    Public Shared Function Addonedata(myshougong As MianDanLingYong) As Boolean
        Dim sql As String = "insert into MianDanLingYong(LingYongRiQi,ShiYongRiQi,DanHao,KeHuMingCheng,ShiFouShiYong) " _
                            & "values(@LingYongRiQi,@ShiYongRiQi,@DanHao,@KeHuMingCheng,@ShiFouShiYong)"


        ' OleDb binds parameters by position, not by name, so this array's order must match the
        ' placeholders in the VALUES list.
        Dim args As OleDbParameter() = New OleDbParameter() { _
             New OleDbParameter("@LingYongRiQi", SqlDbType.DateTime), _
             New OleDbParameter("@ShiYongRiQi", SqlDbType.DateTime), _
             New OleDbParameter("@DanHao", SqlDbType.VarChar), _
             New OleDbParameter("@KeHuMingCheng", SqlDbType.VarChar), _
             New OleDbParameter("@ShiFouShiYong", SqlDbType.VarChar) _
        }

        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim oleCom As New OleDb.OleDbCommand(sql, sqlconn)
        If Not (args Is Nothing) Then
            oleCom.Parameters.AddRange(args)
        End If


        ' Values are set after AddRange; the command holds these same parameter objects, so the
        ' assignments still reach the query.
        args(0).Value = myshougong.lingyongriqi
        args(1).Value = myshougong.shiyongriqi
        args(2).Value = myshougong.danhao
        args(3).Value = myshougong.kehumingcheng
        args(4).Value = myshougong.shifoushiyong

        Return (oleCom.ExecuteNonQuery > 0)
    End Function

    Public Shared Function Editonedata(myshougong As MianDanLingYong) As Boolean
        Dim sql As String = "update MianDanLingYong set LingYongRiQi = @LingYongRiQi, " _
                            & "ShiYongRiQi = @ShiYongRiQi," _
                            & "DanHao = @DanHao," _
                            & "KeHuMingCheng = @KeHuMingCheng," _
                            & "ShiFouShiYong = @ShiFouShiYong " _
                            & "where danhao = @OldDanHao;"


        Dim args As OleDbParameter() = New OleDbParameter() { _
             New OleDbParameter("@LingYongRiQi", SqlDbType.DateTime), _
             New OleDbParameter("@ShiYongRiQi", SqlDbType.DateTime), _
             New OleDbParameter("@DanHao", SqlDbType.VarChar), _
             New OleDbParameter("@KeHuMingCheng", SqlDbType.VarChar), _
             New OleDbParameter("@ShiFouShiYong", SqlDbType.VarChar) _
        }

        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim oleCom As New OleDb.OleDbCommand(sql, sqlconn)
        If Not (args Is Nothing) Then
            oleCom.Parameters.AddRange(args)
        End If
        ' Added after the five SET parameters because @OldDanHao is the last placeholder and OleDb
        ' binds by position.
        oleCom.Parameters.AddWithValue("@OldDanHao", If(myshougong.danhao, ""))


        args(0).Value = myshougong.lingyongriqi
        args(1).Value = myshougong.shiyongriqi
        args(2).Value = myshougong.danhao
        args(3).Value = myshougong.kehumingcheng
        args(4).Value = myshougong.shifoushiyong

        Return (oleCom.ExecuteNonQuery > 0)
    End Function

    ''' <summary>
    ''' Deletes every row sharing the record's danhao and returns True when at least one was
    ''' removed.
    ''' </summary>
    Public Shared Function DeleteOneData(myshougong As MianDanLingYong) As Boolean
        Dim sql As String = "delete from MianDanLingYong where danhao = @DanHao;"

        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim oleCom As New OleDb.OleDbCommand(sql, sqlconn)
        oleCom.Parameters.AddWithValue("@DanHao", If(myshougong.danhao, ""))

        Return (oleCom.ExecuteNonQuery > 0)
    End Function

    ''' <summary>
    ''' Performs the same delete keyed on a bare danhao, with Nothing treated as an empty string.
    ''' </summary>
    Public Shared Function DeleteOneData(danhao As String) As Boolean
        Dim sql As String = "delete from MianDanLingYong where danhao = @DanHao;"

        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim oleCom As New OleDb.OleDbCommand(sql, sqlconn)
        oleCom.Parameters.AddWithValue("@DanHao", If(danhao, ""))

        Return (oleCom.ExecuteNonQuery > 0)
    End Function


    ''' <summary>
    ''' Returns the customer name from the first row found for this danhao, or an empty string when
    ''' no row matches.
    ''' </summary>
    Public Shared Function GetKeHuName(danhao As String) As String
        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim Reader As OleDb.OleDbDataReader

        Dim mysql As String = "select KeHuMingCheng from MianDanLingYong where danhao = @DanHao;"
        Dim mycom As New OleDb.OleDbCommand(mysql, sqlconn)
        mycom.Parameters.AddWithValue("@DanHao", If(danhao, ""))
        Reader = mycom.ExecuteReader()
        If Reader.Read Then
            Dim kehuming As String = Reader.GetValue(0)
            Reader.Close()
            Return kehuming
        Else
            Reader.Close()
            Return ""
        End If
    End Function

End Class

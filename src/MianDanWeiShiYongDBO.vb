' Lists and counts MianDanLingYong rows whose ShiFouShiYong is 未使用 within a LingYongRiQi range,
' optionally for one customer name. Query text is built with #yyyy-MM-dd# literals and read
' through GetDataTable or a count reader. Deleting goes by danhao alone.
Imports System.Data.OleDb

Public Class MianDanWeiShiYongDBO

    Public Shared Function GetAllTableData(shijian1 As DateTimePicker, shijian2 As DateTimePicker) As DataTable
        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection

        ' The status test is an exact text match, so only rows holding 未使用 are listed; both date
        ' bounds are inclusive at midnight.
        Dim specSql As String = "select * from MianDanLingYong where ShiFouShiYong='未使用' and ([LingYongRiQi] between #" + Format(shijian1.Value, "yyyy-MM-dd") + "# and #" + Format(shijian2.Value, "yyyy-MM-dd") + "#);"
        Dim tableName As String = "MianDanLingYong"

        Return GetDataTable(specSql, tableName, sqlconn)
    End Function

    ''' <summary>
    ''' The customer name narrows the unused rows further, as an exact match.
    ''' </summary>
    Public Shared Function GetAllTableData(shijian1 As DateTimePicker, shijian2 As DateTimePicker, kehuming As String) As DataTable
        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection

        ' Quotes are doubled to stay inside the literal.
        Dim specSql As String = "select * from MianDanLingYong where ShiFouShiYong='未使用' and (kehumingcheng = '" + Replace(kehuming, "'", "''") + "') and ([LingYongRiQi] between #" + Format(shijian1.Value, "yyyy-MM-dd") + "# and #" + Format(shijian2.Value, "yyyy-MM-dd") + "#);"
        Dim tableName As String = "MianDanLingYong"

        Return GetDataTable(specSql, tableName, sqlconn)
    End Function

    ''' <summary>
    ''' On a fill error the exception text is shown and an empty table is returned rather than
    ''' thrown.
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

        ' Errors in the statements below are skipped rather than raised to the caller.
        On Error Resume Next

        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim Reader As OleDb.OleDbDataReader

        Dim mysql As String = "select count(*) from MianDanLingYong where ShiFouShiYong='未使用' and (kehumingcheng = '" + Replace(kehuming, "'", "''") + "') and ([LingYongRiQi] between #" + Format(shijian1.Value, "yyyy-MM-dd") + "# and #" + Format(shijian2.Value, "yyyy-MM-dd") + "#);"

        Dim mycom As New OleDb.OleDbCommand(mysql, sqlconn)
        Reader = mycom.ExecuteReader()

        If Reader.Read Then

            ' The single count(*) row is read as Int32 and widened to Long.
            Dim num As Long = Reader.GetInt32(0)

            Reader.Close()
            Return num
        Else
            Reader.Close()
            Return 0
        End If


    End Function


    ''' <summary>
    ''' Removes every row with this danhao whatever its ShiFouShiYong value, returning True when at
    ''' least one row was removed.
    ''' </summary>
    Public Shared Function DeleteOneData(danhao As String) As Boolean
        Dim sql As String = "delete from MianDanLingYong where danhao = @DanHao;"

        Dim sqlconn As OleDb.OleDbConnection = Db.sqlConnection
        Dim oleCom As New OleDb.OleDbCommand(sql, sqlconn)
        oleCom.Parameters.AddWithValue("@DanHao", If(danhao, ""))

        Return (oleCom.ExecuteNonQuery > 0)
    End Function


End Class

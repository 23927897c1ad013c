' Reads and writes rows of the [优惠劵] table through OleDb on the connection taken from
' Db.sqlConnection. The read methods list the first column, load the whole table into a DataTable,
' or test whether a 手工单号 exists. The write methods insert a row, update one by 序号, or delete by
' 手工单号, and each reports success as an affected-row count above zero. The reader and
' ExecuteNonQuery calls need that connection to be open already.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb
Public Class YouHuiMoBanDBO
    ''' <summary>
    ''' Fills mystr with the first column of every row and grows the array by one element per row.
    ''' When the table is empty it returns False and leaves mystr untouched.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim Cmd = New OleDbCommand("SELECT * FROM [优惠劵]", sqlConnection)
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        ' Starts at -1 so the first row lands at index 0; three rows give indices 0 to 2 and an
        ' array of length 3.
        Dim i As Long = -1
        If Reader.HasRows Then
            While Reader.Read
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = Reader.GetValue(0)
            End While
            Reader.Close()
            Return True
        End If
        Reader.Close()
        Return False
    End Function
    Public Shared Function GetAllTableData() As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "SELECT * FROM [优惠劵]"
        Dim tablename = "优惠劵"
        Return GetDataTable(sqlcmd, tablename, sqlConnection)

    End Function
    ''' <summary>
    ''' Fills a DataSet under tablename and returns the table of that name. On any error it shows
    ''' the exception text and returns the empty DataTable created above, so callers get an empty
    ''' table rather than Nothing.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As System.Data.OleDb.OleDbConnection) As DataTable
        Dim sqlDataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        Dim sqlDataSet As DataSet = New DataSet
        Dim sqlDataTable As DataTable = New DataTable
        Dim sqlCommand As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)

        Try
            sqlDataAdapter.SelectCommand = sqlCommand
            sqlDataAdapter.Fill(sqlDataSet, tablename)
            sqlDataTable = sqlDataSet.Tables(tablename)
            Return sqlDataTable
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return sqlDataTable
        End Try

    End Function
    ''' <summary>
    ''' Returns True when at least one row has this 手工单号 and False otherwise; a Nothing argument is
    ''' searched as an empty string.
    ''' </summary>
    Public Shared Function Isnothing(ByVal mudidi As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim Cmd = New OleDbCommand("SELECT * FROM [优惠劵] where 手工单号=@手工单号", sqlConnection)
        Cmd.Parameters.AddWithValue("@手工单号", If(mudidi, ""))
        Dim Reader As OleDbDataReader = Cmd.ExecuteReader
        If Reader.Read() Then
            Reader.Close()
            Return True
        Else
            Reader.Close()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Inserts one row built from the YouHui fields and returns True when a row was written.
    ''' </summary>
    Public Shared Function Addonedata(ByVal myshougong As YouHui) As Boolean
        Dim sqlInsertCommand As String = "insert into [优惠劵] (手工单号,下标,商标,优惠券类型,优惠券值) values (@手工单号,@下标,@商标,@优惠券类型,@优惠券值)"
        Dim myParameter() As OleDb.OleDbParameter = {New OleDb.OleDbParameter("@手工单号", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@下标", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@商标", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@优惠券类型", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@优惠券值", SqlDbType.VarChar)}

        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlCommand As OleDbCommand = New OleDbCommand(sqlInsertCommand, sqlConnection)
        If myParameter IsNot Nothing Then
            sqlCommand.Parameters.AddRange(myParameter)
        End If

        ' Values are set after AddRange, but the array holds the same parameter objects the
        ' command uses, so these assignments still reach the query.
        myParameter(0).Value = myshougong.mudidi
        myParameter(1).Value = myshougong.xiabiao
        myParameter(2).Value = myshougong.shangbiao
        myParameter(3).Value = myshougong.youhuileixing
        myParameter(4).Value = myshougong.youhuizhi

        Return sqlCommand.ExecuteNonQuery > 0
    End Function
    Public Shared Function Editonedata1(ByVal myshougong As YouHui) As Boolean

        ' Overwrites every listed column of the row whose 序号 matches; 序号 itself is not changed.
        Dim sqlInsertCommand As String = "UPDATE [优惠劵] SET 手工单号=@手工单号,下标=@下标,商标=@商标,优惠券类型=@优惠券类型,优惠券值=@优惠券值 WHERE 序号=@序号"
        Dim myParameter() As OleDb.OleDbParameter = {New OleDb.OleDbParameter("@手工单号", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@下标", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@商标", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@优惠券类型", SqlDbType.VarChar), _
                                                  New OleDb.OleDbParameter("@优惠券值", SqlDbType.VarChar)}

        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlCommand As OleDbCommand = New OleDbCommand(sqlInsertCommand, sqlConnection)
        If myParameter IsNot Nothing Then
            sqlCommand.Parameters.AddRange(myParameter)
        End If


        myParameter(0).Value = myshougong.mudidi
        myParameter(1).Value = myshougong.xiabiao
        myParameter(2).Value = myshougong.shangbiao

        myParameter(3).Value = myshougong.youhuileixing
        myParameter(4).Value = myshougong.youhuizhi
        ' OleDb binds parameters by position rather than by name, so @序号 must be added after the
        ' five SET values to match its place in the WHERE clause.
        sqlCommand.Parameters.AddWithValue("@序号", myshougong.xuhao)

        Return sqlCommand.ExecuteNonQuery > 0

    End Function
    ''' <summary>
    ''' Deletes every row with this 手工单号 and returns False when none matched; Nothing is treated as
    ''' an empty string.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal mudidi As String) As Boolean

        Dim sqlDeleteCommand As String = "Delete from [优惠劵] where 手工单号=@手工单号"
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlCommand As OleDbCommand = New OleDbCommand(sqlDeleteCommand, sqlConnection)
        sqlCommand.Parameters.AddWithValue("@手工单号", If(mudidi, ""))

        Return sqlCommand.ExecuteNonQuery > 0

    End Function

End Class

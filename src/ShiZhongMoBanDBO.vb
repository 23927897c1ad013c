' Reads and writes rows of the 石重模板 table through OleDb, looking rows up and deleting them by 目的地
' and updating them by 序号. Each method builds its own command on the connection returned by
' Db.sqlConnection and runs it at once; none opens that connection, so it must already be open.
' Readers are closed before returning, and writes report success as at least one affected row.
' GetAllTableData hands its query to GetDataTable, which fills a DataSet table named
' ShiZhongMoBan.
Imports System.Data.OleDb

Public Class ShiZhongMoBanDBO
    ''' <summary>
    ''' 获取所有的石重模板单号
    ''' </summary>
    ''' <param name="mystr"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim myConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String
        sqlcmd = "select 目的地 from 石重模板"
        Dim myData As OleDbCommand = New OleDbCommand(sqlcmd, myConnection)
        Dim sqlreader As OleDbDataReader
        sqlreader = myData.ExecuteReader
        Dim rownum As Int64
        ' Starts at -1 so the first row lands at index 0; with three rows rownum ends at 2 and
        ' mystr holds three destinations.
        rownum = -1
        If sqlreader.HasRows Then
            Do While (sqlreader.Read())
                rownum = rownum + 1
                ' ReDim Preserve grows the caller's array by one slot per row and keeps earlier
                ' values, which is why the parameter is ByRef.
                ReDim Preserve mystr(CInt(rownum))
                mystr(CInt(rownum)) = CStr(sqlreader.GetValue(0))
            Loop
            sqlreader.Close()
            Return True
        Else
            sqlreader.Close()
            ' With no rows the caller's array is left as passed in, so callers should check the
            ' False result before reading it.
            Return False
        End If
    End Function
    ''' <summary>
    ''' 读物所有石重模板的数据
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAllTableData() As DataTable
        Dim myconnection As OleDbConnection
        Dim mysqlcmd, mytablename As String
        myconnection = Db.sqlConnection
        mysqlcmd = "select * from 石重模板"
        mytablename = "ShiZhongMoBan"
        Return GetDataTable(mysqlcmd, mytablename, myconnection)
    End Function
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim myDataAdapter As New OleDbDataAdapter()
        Dim myDataSet As New DataSet()
        Dim myDataTable As New DataTable()
        Dim myComd As New OleDbCommand(sqlcmd, sqlConnection)
        Try
            myDataAdapter.SelectCommand = myComd
            ' Fill stores the rows under tablename, and the next line reads them back by that same
            ' name.
            myDataAdapter.Fill(myDataSet, tablename)
            myDataTable = myDataSet.Tables(tablename)
            Return myDataTable
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' On failure the error text is shown in a message box and the fresh empty DataTable is
            ' returned, so callers get an empty table rather than Nothing.
            Return myDataTable
        End Try
    End Function
    ''' <summary>
    ''' 判断石重模板中目的地是否存在
    ''' </summary>
    ''' <param name="mudidi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Isnothing(ByVal mudidi As String) As Boolean
        Dim myConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "select * from 石重模板 where 目的地 = @目的地"
        Dim myData As OleDbCommand = New OleDbCommand(sqlcmd, myConnection)
        ' A Nothing destination is sent as an empty string, so it only matches rows whose 目的地 is
        ' empty.
        myData.Parameters.Add(New OleDbParameter("@目的地", OleDbType.VarWChar)).Value = If(mudidi, "")
        Dim sqlreader As OleDbDataReader
        sqlreader = myData.ExecuteReader
        ' True means at least one row already has this destination; only the first row is read.
        If sqlreader.Read() Then
            sqlreader.Close()
            Return True
        Else
            sqlreader.Close()
            Return False
        End If
    End Function
    ''' <summary>
    ''' 添加石重模板的数据
    ''' </summary>
    ''' <param name="myshougong"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function Addonedata(ByVal myshougong As ShiZhong) As Boolean
        Dim mysqlcmd As String
        Dim myparameters(3) As OleDbParameter
        mysqlcmd = "insert into  石重模板(目的地,金额,固定节,最大手费) VALUES(@目的地,@金额,@固定节,@最大手费 )"
        myparameters(0) = New OleDbParameter("@目的地", SqlDbType.VarChar)
        myparameters(1) = New OleDbParameter("@金额", SqlDbType.VarChar)
        myparameters(2) = New OleDbParameter("@固定节", SqlDbType.VarChar)
        myparameters(3) = New OleDbParameter("@最大手费", SqlDbType.VarChar)
        Dim myConnection As OleDbConnection = Db.sqlConnection
        Dim myData As OleDbCommand = New OleDbCommand(mysqlcmd, myConnection)
        If (myparameters IsNot Nothing) Then
            ' OleDb binds parameters by position, so this array order must match the placeholder
            ' order in the SQL text.
            myData.Parameters.AddRange(myparameters)
        End If
        ' Values are set after AddRange; this works because the command holds these same parameter
        ' objects.
        myparameters(0).Value = myshougong.mudidi
        myparameters(1).Value = myshougong.jine
        myparameters(2).Value = myshougong.gudingjie
        myparameters(3).Value = myshougong.zuidingshoufei
        Return myData.ExecuteNonQuery > 0
    End Function
    ''' <summary>
    ''' 编辑石重模板的某一条数据
    ''' </summary>
    ''' <param name="myshougong"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function Editonedata1(ByVal myshougong As ShiZhong) As Boolean
        Dim mysqlcmd As String
        Dim myparameters(3) As OleDbParameter
        ' The target row is chosen by xuhao written into the SQL text, while the four column
        ' values go through parameters.
        mysqlcmd = "update 石重模板 set  目的地 = @目的地,金额 = @金额,固定节 = @固定节,最大手费 = @最大手费 where 序号 =" & myshougong.xuhao & ""
        myparameters(0) = New OleDbParameter("@目的地", SqlDbType.VarChar)
        myparameters(1) = New OleDbParameter("@金额", SqlDbType.VarChar)
        myparameters(2) = New OleDbParameter("@固定节", SqlDbType.VarChar)
        myparameters(3) = New OleDbParameter("@最大手费", SqlDbType.VarChar)
        Dim myConnection As OleDbConnection = Db.sqlConnection
        Dim myData As OleDbCommand = New OleDbCommand(mysqlcmd, myConnection)
        If (myparameters IsNot Nothing) Then
            myData.Parameters.AddRange(myparameters)
        End If
        myparameters(0).Value = myshougong.mudidi
        myparameters(1).Value = myshougong.jine
        myparameters(2).Value = myshougong.gudingjie
        myparameters(3).Value = myshougong.zuidingshoufei
        ' Returns False when no row has that 序号, since nothing is updated.
        Return myData.ExecuteNonQuery > 0
    End Function
    ''' <summary>
    ''' 删除石重模板中单个目的地的数据
    ''' </summary>
    ''' <param name="mudidi"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function DeleteOneDanHao(ByVal mudidi As String) As Boolean
        Dim mysqlcmd As String = "delete from 石重模板 where 目的地 = @目的地"
        Dim myConnection As OleDbConnection = Db.sqlConnection
        Dim myData As OleDbCommand = New OleDbCommand(mysqlcmd, myConnection)
        ' Every row with this destination is deleted; the result is True if at least one was
        ' removed.
        myData.Parameters.Add(New OleDbParameter("@目的地", OleDbType.VarWChar)).Value = If(mudidi, "")
        Return myData.ExecuteNonQuery > 0
    End Function
End Class

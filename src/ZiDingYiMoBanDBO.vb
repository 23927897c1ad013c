' Reads, inserts, updates and deletes rows of the kd_shoufei_ziding fee template table through
' OleDb commands. Lookups are keyed by the mudidi column and the update is keyed by xuhao. Every
' statement uses positional ? placeholders, so parameters are matched by the order they are added,
' not by their names. GetAllTableData hands its query to GetDataTable, which loads the rows into a
' DataTable. Each other method builds and runs its own command.
Imports System.Data.OleDb
''' <summary>
''' Data access for the custom fee templates in kd_shoufei_ziding. Every method uses the shared
''' Db.sqlConnection and never opens or closes it, so it must already be open before
''' a reader or non-query runs.
''' </summary>
Public Class ZiDingYiMoBanDBO
    ''' <summary>
    ''' Fills mystr with each distinct mudidi value and returns True, or returns False and leaves
    ''' mystr untouched when the table is empty.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr As String()) As Boolean
        Dim sqlComm As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlDataReader As OleDbDataReader
        Dim getVal_cmd As String = "select mudidi from kd_shoufei_ziding group by mudidi"
        sqlComm = New OleDbCommand(getVal_cmd, sqlConnection)
        sqlDataReader = sqlComm.ExecuteReader

        ' Starting at -1 makes the first row land at index 0, and ReDim Preserve grows the array
        ' by one slot per row, so three rows give indexes 0 to 2.
        Dim i As Long = -1
        If sqlDataReader.HasRows Then
            Do While sqlDataReader.Read
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = sqlDataReader.GetValue(0)
            Loop
            sqlDataReader.Close()
            Return True
        Else
            sqlDataReader.Close()
            Return False
        End If
    End Function
    Public Shared Function GetAllTableData() As Data.DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        ' Sorting by xuhao descending puts the highest xuhao first.
        Dim sqlcmd As String = "select * from kd_shoufei_ziding order by kd_shoufei_ziding.xuhao desc"
        Dim tablename As String = "kd_shoufei_ziding"
        Return GetDataTable(sqlcmd, tablename, sqlConnection)
    End Function
    ''' <summary>
    ''' Fill opens a closed connection itself and closes it again, so this path does not depend on
    ''' the shared connection already being open.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As Data.DataTable
        Dim sqlAdapter As New OleDbDataAdapter
        Dim sqlDataSet As New DataSet
        Dim myDataTable As New DataTable
        Dim sqlComm As OleDbCommand
        sqlComm = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            sqlAdapter.SelectCommand = sqlComm
            sqlAdapter.Fill(sqlDataSet, tablename)
            myDataTable = sqlDataSet.Tables(tablename)
            Return myDataTable
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return myDataTable
        End Try
    End Function
    '判断表中是否有
    Public Shared Function Isnothing(ByVal mudidi As String) As Boolean

        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd As String = "select xuhao from kd_shoufei_ziding where kd_shoufei_ziding.mudidi =?"

        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        ' A Nothing mudidi is sent as an empty string, so it only matches rows whose mudidi is
        ' empty.
        cmd.Parameters.AddWithValue("@mudidi", If(mudidi, String.Empty))
        Dim sqlDataReader As OleDbDataReader = cmd.ExecuteReader
        If sqlDataReader.Read() Then
            sqlDataReader.Close()
            Return True
        Else
            sqlDataReader.Close()
            Return False
        End If
    End Function
    '往表中添加数据
    Public Shared Function Addonedata(ByVal myshougong As ZiDingYi) As Boolean
        Dim sqlcmd As String
        sqlcmd = "insert into kd_shoufei_ziding (mudidi,xiabiao,shangbiao,shoufei,dizengdian,dizengliang,dizengjiage,fujiadanjia)values(?,?,?,?,?,?,?,?)"
        ' The eight parameters are bound in array order to the eight placeholders, so this order
        ' must match the column list in the insert.
        Dim params As OleDbParameter() = New OleDbParameter(7) {}
        params(0) = New OleDbParameter("@mudidi", SqlDbType.VarChar)
        params(1) = New OleDbParameter("@xiabiao", SqlDbType.VarChar)
        params(2) = New OleDbParameter("@shangbiao", SqlDbType.VarChar)
        params(3) = New OleDbParameter("@shoufei", SqlDbType.VarChar)
        params(4) = New OleDbParameter("@dizengdian", SqlDbType.VarChar)
        params(5) = New OleDbParameter("@dizengliang", SqlDbType.VarChar)
        params(6) = New OleDbParameter("@dizengjiage", SqlDbType.VarChar)
        params(7) = New OleDbParameter("@fujiadanjia", SqlDbType.VarChar)

        Dim sqlConnection = Db.sqlConnection
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        If Not params Is Nothing Then

            cmd.Parameters.AddRange(params)
        End If
        ' Values are set after AddRange, which still takes effect because the collection holds
        ' these same parameter objects.
        params(0).Value = myshougong.mudidi
        params(1).Value = myshougong.xiabiao
        params(2).Value = myshougong.shangbiao
        params(3).Value = myshougong.shoufei
        params(4).Value = myshougong.dizengdian
        params(5).Value = myshougong.dizengliang
        params(6).Value = myshougong.dizengjiage
        params(7).Value = myshougong.fujiadanjia
        ' Returns True when the row was inserted.
        Return (cmd.ExecuteNonQuery > 0)
    End Function
    '修改数据
    Public Shared Function Editonedata1(ByVal myshougong As ZiDingYi) As Boolean
        Dim sqlcmd As String
        sqlcmd = "update kd_shoufei_ziding set mudidi =?,xiabiao =?,shangbiao =?,shoufei =?,dizengdian =?,dizengliang =?," & _
        "dizengjiage =?,fujiadanjia =? where xuhao=?"
        ' The array order must follow the order of the columns in the set clause.
        Dim params As OleDbParameter() = New OleDbParameter(7) {}
        params(0) = New OleDbParameter("@mudidi", SqlDbType.VarChar)
        params(1) = New OleDbParameter("@xiabiao", SqlDbType.VarChar)
        params(2) = New OleDbParameter("@shangbiao", SqlDbType.VarChar)
        params(3) = New OleDbParameter("@shoufei", SqlDbType.VarChar)
        params(4) = New OleDbParameter("@dizengdian", SqlDbType.VarChar)
        params(5) = New OleDbParameter("@dizengliang", SqlDbType.VarChar)
        params(6) = New OleDbParameter("@dizengjiage", SqlDbType.VarChar)
        params(7) = New OleDbParameter("@fujiadanjia", SqlDbType.VarChar)

        Dim sqlConnection = Db.sqlConnection
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        If Not params Is Nothing Then

            cmd.Parameters.AddRange(params)
        End If
        ' xuhao is added after the eight set values because it fills the ninth placeholder, in the
        ' where clause. A Nothing xuhao is sent as an empty string.
        cmd.Parameters.AddWithValue("@xuhao", If(myshougong.xuhao, String.Empty))
        params(0).Value = myshougong.mudidi
        params(1).Value = myshougong.xiabiao
        params(2).Value = myshougong.shangbiao
        params(3).Value = myshougong.shoufei
        params(4).Value = myshougong.dizengdian
        params(5).Value = myshougong.dizengliang
        params(6).Value = myshougong.dizengjiage
        params(7).Value = myshougong.fujiadanjia
        ' Returns False when no row has this xuhao.
        Return (cmd.ExecuteNonQuery > 0)
    End Function
    ''' <summary>
    ''' Removes every row with this destination. It returns True if at least one row was deleted.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal mudidi As String) As Boolean
        Dim sqlcmd As String
        sqlcmd = "delete from kd_shoufei_ziding where kd_shoufei_ziding.mudidi =?"
        Dim sqlConnection = Db.sqlConnection
        Dim cmd As New OleDbCommand(sqlcmd, sqlConnection)
        ' A Nothing mudidi is sent as an empty string, so only rows with an empty mudidi are
        ' removed.
        cmd.Parameters.AddWithValue("@mudidi", If(mudidi, String.Empty))

        Return (cmd.ExecuteNonQuery > 0)

    End Function

End Class

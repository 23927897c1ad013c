' Reads and writes the 通票模板信息 table through the shared OleDb connection from Db.sqlConnection,
' passing each SQL text and its default through ConFun.LoadLang. Readers list or look up 使用说明
' values, and GetAllTableData loads the whole table ordered by 序号 via GetDataTable. The write
' methods insert or update from a TongPiao's fields, or delete by 使用说明. The reader and command
' methods neither open nor close the connection, so it must already be open, while the adapter's
' Fill in GetDataTable works either way.
Imports System.Data.OleDb
Public Class TongPiaoMoBanDBO
    ''' <summary>
    ''' Fills mystr with the template's destinations (使用说明). Returns False and leaves mystr
    ''' untouched when there are none.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr As String()) As Boolean
        Dim sqlCon As OleDbConnection
        sqlCon = Db.sqlConnection
        Dim myReader As OleDbDataReader
        Dim sqlcmd As String
        sqlcmd = ConFun.LoadLang(37940, "select 使用说明 from 通票模板信息")
        Dim sqlComm As New OleDbCommand(sqlcmd, sqlCon)
        myReader = sqlComm.ExecuteReader()
        Dim n As Long
        ' n starts at -1 so the first Read makes it 0, and the array grows to one slot per row;
        ' three rows give mystr(0) to mystr(2).
        n = -1
        If Not myReader.HasRows Then
            myReader.Close()
            GetOneVal = False
            Exit Function
        End If

        While myReader.Read()
            n = n + 1
            ' Preserve keeps the values already read, reallocating and copying the array on every
            ' row.
            ReDim Preserve mystr(n)
            mystr(n) = myReader.GetValue(0)
        End While
        myReader.Close()

        GetOneVal = True

    End Function

    Public Shared Function GetAllTableData() As DataTable
        Dim sqlConnection As OleDbConnection
        sqlConnection = Db.sqlConnection
        Dim sqlcmd As String
        Dim tablename As String
        sqlcmd = ConFun.LoadLang(38008, "select * from 通票模板信息 order by 序号 asc")
        tablename = ConFun.LoadLang(12934, "通票模板信息")
        ' Errors are not thrown here, because GetDataTable reports them in a message box and
        ' returns an empty table.
        GetAllTableData = GetDataTable(sqlcmd, tablename, sqlConnection)
    End Function

    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim sda As New OleDbDataAdapter()
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim oleDBCommand As New OleDbCommand(sqlcmd, sqlConnection)
        Try
            sda.SelectCommand = oleDBCommand
            sda.Fill(ds, tablename)
            ' Fill names the added table tablename, so the same name retrieves it from the
            ' DataSet.
            dt = ds.Tables(tablename)
            GetDataTable = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
            GetDataTable = dt
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one row has this destination.
    ''' </summary>
    Public Shared Function Isnothing(ByVal mudidi As String) As Boolean
        Dim sqlCon As OleDbConnection
        sqlCon = Db.sqlConnection
        Dim myReader As OleDbDataReader
        Dim sqlcmd As String
        ' Doubling single quotes keeps the value inside the SQL literal, so a'b is sent as 'a''b'.
        sqlcmd = ConFun.LoadLang(38076, "select * from 通票模板信息 where 使用说明='") + Replace(mudidi, "'", "''") + ConFun.LoadLang(10508, "'")
        Dim sqlComm As New OleDbCommand(sqlcmd, sqlCon)
        myReader = sqlComm.ExecuteReader()
        ' Reading only the first row is enough, because any match makes the answer True.
        If myReader.Read Then
            myReader.Close()
            Return True
        Else
            myReader.Close()
            Return False
        End If

    End Function

    Public Shared Function Addonedata(ByVal myshougong As TongPiao) As Boolean
        Dim sqlcmd As String
        sqlcmd = ConFun.LoadLang(38150, "insert into 通票模板信息 (使用说明,时间) values(?,?)")
        ' The bound 1 declares two elements, at indexes 0 and 1.
        Dim paras As OleDbParameter() = New OleDbParameter(1) {}
        paras(0) = New OleDbParameter(ConFun.LoadLang(28944, "使用说明"), SqlDbType.VarChar)
        paras(1) = New OleDbParameter(ConFun.LoadLang(33888, "时间"), SqlDbType.VarChar)
        Dim sqlConnection As OleDbConnection
        sqlConnection = Db.sqlConnection
        Dim cmdinsert As New OleDbCommand(sqlcmd, sqlConnection)

        If paras IsNot Nothing Then
            ' OleDb binds ? placeholders by position and not by name, so paras(0) fills 使用说明 and
            ' paras(1) fills 时间.
            cmdinsert.Parameters.AddRange(paras)
        End If
        ' Values set after AddRange still apply, because the command holds these same parameter
        ' objects.
        paras(0).Value = myshougong.mudidi
        paras(1).Value = myshougong.jine
        Return cmdinsert.ExecuteNonQuery() > 0
    End Function

    Public Shared Function Editonedata1(ByVal myshougong As TongPiao) As Boolean
        Dim sqlcmd As String
        ' Only the two SET values are parameters, and 序号 is appended as text, so xuhao 5 gives
        ' "where 序号=5".
        sqlcmd = ConFun.LoadLang(38250, "update 通票模板信息 set 使用说明=?,时间=? where 序号=") + CStr(myshougong.xuhao) + ""
        Dim paras As OleDbParameter() = New OleDbParameter(1) {}
        paras(0) = New OleDbParameter(ConFun.LoadLang(28944, "使用说明"), SqlDbType.VarChar)
        paras(1) = New OleDbParameter(ConFun.LoadLang(33888, "时间"), SqlDbType.VarChar)
        Dim sqlConnection As OleDbConnection
        sqlConnection = Db.sqlConnection
        Dim cmdinsert As New OleDbCommand(sqlcmd, sqlConnection)

        If paras IsNot Nothing Then
            cmdinsert.Parameters.AddRange(paras)
        End If
        paras(0).Value = myshougong.mudidi
        paras(1).Value = myshougong.jine
        ' If no row has that 序号, zero rows are affected and the method returns False.
        Return cmdinsert.ExecuteNonQuery() > 0
    End Function

    Public Shared Function DeleteOneDanHao(ByVal mudidi As String) As Boolean
        Dim sqlcmd As String
        ' Removes every row with this destination; True when at least one was deleted.
        sqlcmd = ConFun.LoadLang(38350, "delete from 通票模板信息 where 使用说明='") + Replace(mudidi, "'", "''") + ConFun.LoadLang(10508, "'")
        Dim sqlConnection As OleDbConnection
        sqlConnection = Db.sqlConnection

        Dim cmdinsert As New OleDbCommand(sqlcmd, sqlConnection)

        Return cmdinsert.ExecuteNonQuery() > 0
    End Function


End Class

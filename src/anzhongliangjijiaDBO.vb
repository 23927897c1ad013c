Imports System.Data
Imports System.Data.OleDb
Public Class anzhongliangjijiaDBO

    ''' <summary>
    ''' Fills mystr with each distinct 规则名称. On no rows it returns False and leaves the caller's
    ''' array as it was.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim conn As OleDbConnection = Db.sqlConnection
        ' Starting at -1 makes the first ReDim create one slot at index 0.
        Dim a As Long = -1
        Dim sqlcmd As String = "select distinct 规则名称 from 按重量计价"

        Dim cmd As OleDbCommand = New OleDbCommand(sqlcmd, conn)
        Dim reader As OleDbDataReader = cmd.ExecuteReader()
        If reader.HasRows Then
            Do While reader.Read()
                a = a + 1
                ' Grows the caller's array by one slot per row and keeps the earlier values.
                ReDim Preserve mystr(a)
                mystr(a) = reader.GetValue(0)
            Loop
            reader.Close()
            Return True
        Else
            reader.Close()
            Return False
        End If
    End Function
    Public Shared Function GetTableData(kehuming As String) As DataTable
        Dim conn As OleDbConnection = Db.sqlConnection
        ' Doubling single quotes keeps a name containing ' inside the SQL string literal.
        Dim sqlcmd As String = "select * from [按重量计价] where 规则名称=" & "'" & Replace(kehuming, "'", "''") & "'"
        Dim mytablename As String = "按重量计价"
        Return GetDataTable(sqlcmd, mytablename, conn)
    End Function
    ''' <summary>
    ''' On any error this shows a message box and returns an empty table, so callers cannot tell a
    ''' failure from a rule with no rows.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, sqlConnection As OleDb.OleDbConnection) As DataTable
        Dim da As New OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Dim myDataTable As New DataTable
        Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(sqlcmd, sqlConnection)

        Try
            da.SelectCommand = cmd
            da.Fill(ds, tablename)
            myDataTable = ds.Tables(tablename)
            Return myDataTable
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return myDataTable
        End Try

    End Function
    ''' <summary>
    ''' Returns True when a band with this rule name and these exact bounds already exists.
    ''' </summary>
    Public Shared Function Isnothing(ByVal mydata As anzhongliangjijia) As Boolean
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim str As String = "select * from 按重量计价 where 规则名称=? and 下表=? and 上表=?"
        Dim cmd As OleDbCommand = New OleDbCommand(str, conn)
        ' OLE DB matches ? placeholders by position, not by name, so these three calls must stay
        ' in WHERE-clause order.
        cmd.Parameters.AddWithValue("规则名称", If(mydata.kehuming, ""))
        cmd.Parameters.AddWithValue("下表", If(mydata.xiabiao, ""))
        cmd.Parameters.AddWithValue("上表", If(mydata.shangbiao, ""))
        Dim reader As OleDbDataReader = cmd.ExecuteReader()
        If reader.Read() Then
            reader.Close()
            Return True
        Else
            reader.Close()
            Return False
        End If
    End Function

    Public Shared Function Addonedata(myshougong As anzhongliangjijia) As Boolean
        Dim sqlcmd As String = "insert into 按重量计价(规则名称,下表,上表,计价类型,计价模板)" & " " & "values (?,?,?,?,?)"
        ' The parameter order must match the column list in the INSERT.
        Dim params As OleDbParameter() = New OleDbParameter(4) {New OleDbParameter("规则名称", SqlDbType.VarChar), New OleDbParameter("下表", SqlDbType.VarChar), New OleDbParameter("上表", SqlDbType.VarChar), New OleDbParameter("计价类型", SqlDbType.VarChar), New OleDbParameter("计价模板", SqlDbType.VarChar)}
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlcmd, conn)
        If params IsNot Nothing Then
            cmd.Parameters.AddRange(params)
        End If
        params(0).Value = myshougong.kehuming
        params(1).Value = myshougong.xiabiao
        params(2).Value = myshougong.shangbiao
        params(3).Value = myshougong.jijialeixing
        params(4).Value = myshougong.jijiamoban
        Return cmd.ExecuteNonQuery() > 0
    End Function
    Public Shared Function Editonedata1(myshougong As anzhongliangjijia) As Boolean
        ' The row is chosen by 序号, so the update changes nothing and returns False if no row has
        ' that number.
        Dim sqlcmd As String = "update 按重量计价 set 规则名称=?,下表=?,上表=?,计价类型=?,计价模板=? where 序号=" & myshougong.xuhao & ""
        Dim params As OleDbParameter() = New OleDbParameter(4) {New OleDbParameter("规则名称", SqlDbType.VarChar), New OleDbParameter("下表", SqlDbType.VarChar), New OleDbParameter("上表", SqlDbType.VarChar), New OleDbParameter("计价类型", SqlDbType.VarChar), New OleDbParameter("计价模板", SqlDbType.VarChar)}
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlcmd, conn)
        If params IsNot Nothing Then
            cmd.Parameters.AddRange(params)
        End If
        params(0).Value = myshougong.kehuming
        params(1).Value = myshougong.xiabiao
        params(2).Value = myshougong.shangbiao
        params(3).Value = myshougong.jijialeixing
        params(4).Value = myshougong.jijiamoban
        Return cmd.ExecuteNonQuery() > 0

    End Function
    ''' <summary>
    ''' Removes every row with this name and these bounds, and reports True if at least one was
    ''' deleted.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal mydata As anzhongliangjijia) As Boolean
        Dim sqlcmd As String = "delete from 按重量计价 where 规则名称=? and 下表=? and 上表=?"
        Dim conn As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlcmd, conn)
        cmd.Parameters.AddWithValue("规则名称", If(mydata.kehuming, ""))
        cmd.Parameters.AddWithValue("下表", If(mydata.xiabiao, ""))
        cmd.Parameters.AddWithValue("上表", If(mydata.shangbiao, ""))
        Return cmd.ExecuteNonQuery() > 0
    End Function
    Public Shared Function GetOneData(fanganming As String, zhongliang As String) As anzhongliangjijia
        Dim myanzhongliangjijia As New anzhongliangjijia
        Dim conn As OleDbConnection = Db.sqlConnection

        ' A band covers lower <= weight < upper, so a band of 1 to 3 matches 1 and 2.5 but not 3.
        ' If bands overlap, only the first row read is used.
        Dim strCmd As String = "select 规则名称,下表,上表,计价类型,计价模板 from [按重量计价] where 下表<=? and 上表>? and 规则名称=?"
        Dim cmd As OleDbCommand = New OleDbCommand(strCmd, conn)
        cmd.Parameters.AddWithValue("下表", If(zhongliang, ""))
        cmd.Parameters.AddWithValue("上表", If(zhongliang, ""))
        cmd.Parameters.AddWithValue("规则名称", If(fanganming, ""))

        Dim reader As OleDbDataReader = cmd.ExecuteReader()

        If reader.Read() Then
            myanzhongliangjijia.kehuming = reader.GetValue(0)
            myanzhongliangjijia.xiabiao = reader.GetValue(1)
            myanzhongliangjijia.shangbiao = reader.GetValue(2)
            myanzhongliangjijia.jijialeixing = reader.GetValue(3)
            myanzhongliangjijia.jijiamoban = reader.GetValue(4)
            reader.Close()
            Return myanzhongliangjijia
        Else
            reader.Close()
            ' When no band matches, this returns a new empty record, never Nothing.
            Return myanzhongliangjijia
        End If
    End Function
End Class

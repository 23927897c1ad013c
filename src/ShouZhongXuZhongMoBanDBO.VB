Option Explicit On
Imports System.Data.OleDb

Public Class ShouZhongXuZhongMoBanDBO
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim yvdr As OleDbDataReader = Nothing
        Dim x As Long
        Dim sqlstr As String
        Dim shuju As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        sqlstr = "select 目的地 from 首重续重模板"
        shuju = New OleDbCommand(sqlstr, sqlConnection)
        yvdr = shuju.ExecuteReader()
        x = -1
        If yvdr.HasRows Then
            While yvdr.Read()
                x += 1
                ReDim Preserve mystr(0 To x)
                mystr(x) = yvdr.GetValue(0)
            End While
            yvdr.Close()
            Return True
        End If
        yvdr.Close()
        Return False
    End Function
    Public Shared Function GetAllTableData() As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        sqlcmd = "select 序号,目的地,首重,续重,首重运费,续重运费,系数重量kg,系数金额 from 首重续重模板"
        tablename = "首重续重模板"
        GetAllTableData = GetDataTable(sqlcmd, tablename, sqlConnection)
    End Function
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim sda As OleDbDataAdapter = New OleDbDataAdapter()
        Dim shuju As OleDbCommand
        Dim ds As DataSet = New DataSet()
        Dim dt As DataTable = New DataTable()
        shuju = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            sda.SelectCommand = shuju
            sda.Fill(ds, tablename)
            dt = ds.Tables(tablename)
            GetDataTable = dt
            Exit Function
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        GetDataTable = dt
    End Function
    Public Shared Function Isnothing(ByVal mudidi As String) As Boolean
        Dim sqlstr As String
        Dim yvdr As OleDbDataReader
        Dim shuju As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        sqlstr = "select 目的地 from 首重续重模板 where 目的地 = '" + Replace(mudidi, "'", "''") + "'"
        shuju = New OleDbCommand(sqlstr, sqlConnection)
        yvdr = shuju.ExecuteReader()
        If yvdr.Read() Then
            yvdr.Close()
            Isnothing = True
            Exit Function
        End If
        yvdr.Close()
        Isnothing = False
    End Function
    Public Shared Function Addonedata(ByVal myshougong As ShouZhongXuZhong) As Boolean
        Dim numRowAffected As Integer
        Dim sqlstr As String = "insert into 首重续重模板(目的地,首重,续重,首重运费,续重运费,系数重量kg,系数金额) values(?,?,?,?,?,?,?)"
        Dim sp() As System.Data.OleDb.OleDbParameter = New System.Data.OleDb.OleDbParameter() {
            New OleDb.OleDbParameter("目的地", SqlDbType.VarChar),
            New OleDb.OleDbParameter("首重", SqlDbType.VarChar),
            New OleDb.OleDbParameter("续重", SqlDbType.VarChar),
            New OleDb.OleDbParameter("首重运费", SqlDbType.VarChar),
            New OleDb.OleDbParameter("续重运费", SqlDbType.VarChar),
            New OleDb.OleDbParameter("系数重量kg", SqlDbType.VarChar),
            New OleDb.OleDbParameter("系数金额", SqlDbType.VarChar)
        }
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        If (Not sp Is Nothing) Then cmd.Parameters.AddRange(sp)
        sp(0).Value = myshougong.mudidi
        sp(1).Value = myshougong.shouzhong
        sp(2).Value = myshougong.xuzhong
        sp(3).Value = myshougong.shouzhongzhi
        sp(4).Value = myshougong.xuzhongzhi
        sp(5).Value = myshougong.xifenzhongliang
        sp(6).Value = myshougong.xifenjine
        numRowAffected = cmd.ExecuteNonQuery()
        Return If(numRowAffected > 0, True, False)
    End Function
    Public Shared Function Editonedata1(ByVal myshougong As ShouZhongXuZhong) As Boolean
        Dim numRowAffected As Integer
        Dim sqlstr As String = "update 首重续重模板 set 目的地 = ?,首重 = ?,续重 = ?,首重运费 = ?,续重运费 = ?,系数重量kg = ?,系数金额 = ?  where 序号" + " = " & myshougong.xuhao & ""
        Dim sp() As System.Data.OleDb.OleDbParameter = New System.Data.OleDb.OleDbParameter() {
            New OleDb.OleDbParameter("目的地", SqlDbType.VarChar),
            New OleDb.OleDbParameter("首重", SqlDbType.VarChar),
            New OleDb.OleDbParameter("续重", SqlDbType.VarChar),
            New OleDb.OleDbParameter("首重运费", SqlDbType.VarChar),
            New OleDb.OleDbParameter("续重运费", SqlDbType.VarChar),
            New OleDb.OleDbParameter("系数重量kg", SqlDbType.VarChar),
            New OleDb.OleDbParameter("系数金额", SqlDbType.VarChar)
        }
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        If (Not sp Is Nothing) Then cmd.Parameters.AddRange(sp)
        sp(0).Value = myshougong.mudidi
        sp(1).Value = myshougong.shouzhong
        sp(2).Value = myshougong.xuzhong
        sp(3).Value = myshougong.shouzhongzhi
        sp(4).Value = myshougong.xuzhongzhi
        sp(5).Value = myshougong.xifenzhongliang
        sp(6).Value = myshougong.xifenjine
        numRowAffected = cmd.ExecuteNonQuery()
        Return If(numRowAffected > 0, True, False)
    End Function
    Public Shared Function DeleteOneDanHao(ByVal mudidi As String) As Boolean
        Dim numRowAffected As Integer
        Dim sqlstr As String = "delete from 首重续重模板 where 目的地 = '" + Replace(mudidi, "'", "''") + "'"
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        numRowAffected = cmd.ExecuteNonQuery()
        Return If(numRowAffected > 0, True, False)
    End Function
End Class

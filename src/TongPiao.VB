Option Explicit On
Imports System.Data.OleDb

Public Class TongPiao
    Public xuhao As Long
    Public kehuming, mudidi, jine, gudingjine As String
    Sub IntLoad()
        xuhao = 0
        kehuming = ""
        mudidi = ""
        jine = "0"
        gudingjine = "0"
    End Sub
    Sub New()
        IntLoad()
    End Sub
End Class

Public Class TongPiaoDBO
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim yvdr As OleDbDataReader = Nothing
        Dim x As Long
        Dim sqlstr As String
        Dim shuju As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        sqlstr = "select 客户名 from 统票码单价 group by 客户名"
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
    Public Shared Function GetTableData(ByVal kehuming As String) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlcmd, tablename As String
        sqlcmd = "select 序号,客户名,目的地,[000根6则收费3镑] from 统票码单价 where 客户名 = '" & Replace(kehuming, "'", "''") & "'"
        tablename = "统票码单价"
        GetTableData = GetDataTable(sqlcmd, tablename, sqlConnection)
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
    Public Shared Function Isnothing(ByVal kehuming As String, ByVal mudidi As String) As Boolean
        Dim sqlstr As String
        Dim yvdr As OleDbDataReader
        Dim shuju As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        sqlstr = "select 客户名 from 统票码单价 where 客户名 = '" + Replace(kehuming, "'", "''") + "' and 目的地 = '" + Replace(mudidi, "'", "''") + "'"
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
    Public Shared Function Isnothing_kehuming(ByVal kehuming As String) As Boolean
        Dim sqlstr As String
        Dim yvdr As OleDbDataReader
        Dim shuju As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        sqlstr = "select 客户名 from 统票码单价 where 客户名 = '" + Replace(kehuming, "'", "''") + "'"
        shuju = New OleDbCommand(sqlstr, sqlConnection)
        yvdr = shuju.ExecuteReader()
        If yvdr.Read() Then
            yvdr.Close()
            Isnothing_kehuming = True
            Exit Function
        End If
        yvdr.Close()
        Isnothing_kehuming = False
    End Function
    Public Shared Function Addonedata(ByVal myshougong As TongPiao) As Boolean
        Dim numRowAffected As Integer
        Dim sqlstr As String = "insert into 统票码单价(客户名,目的地,[000根6则收费3镑]) values(?,?,?)"
        Dim sp() As System.Data.OleDb.OleDbParameter = New System.Data.OleDb.OleDbParameter() {
            New OleDb.OleDbParameter("客户名", SqlDbType.VarChar),
            New OleDb.OleDbParameter("目的地", SqlDbType.VarChar),
            New OleDb.OleDbParameter("000根6则收费3镑", SqlDbType.VarChar)
        }
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        If (Not sp Is Nothing) Then cmd.Parameters.AddRange(sp)
        sp(0).Value = myshougong.kehuming
        sp(1).Value = myshougong.mudidi
        sp(2).Value = myshougong.jine
        numRowAffected = cmd.ExecuteNonQuery()
        Return If(numRowAffected > 0, True, False)
    End Function
    Public Shared Function Editonedata(ByVal myshougong As TongPiao) As Boolean
        Dim numRowAffected As Integer
        Dim sqlstr As String = "update 统票码单价 set 客户名 = ?,目的地 = ?,[000根6则收费3镑] = ? where 客户名 = '" + Replace(myshougong.kehuming, "'", "''") + "' and 目的地" + " = '" + Replace(myshougong.mudidi, "'", "''") + "'"
        Dim sp() As System.Data.OleDb.OleDbParameter = New System.Data.OleDb.OleDbParameter() {
            New OleDb.OleDbParameter("客户名", SqlDbType.VarChar),
            New OleDb.OleDbParameter("目的地", SqlDbType.VarChar),
            New OleDb.OleDbParameter("000根6则收费3镑", SqlDbType.VarChar)
        }
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        If (Not sp Is Nothing) Then cmd.Parameters.AddRange(sp)
        sp(0).Value = myshougong.kehuming
        sp(1).Value = myshougong.mudidi
        sp(2).Value = myshougong.jine
        numRowAffected = cmd.ExecuteNonQuery()
        Return If(numRowAffected > 0, True, False)
    End Function
    Public Shared Function Editonedata1(ByVal myshougong As TongPiao) As Boolean
        Dim numRowAffected As Integer
        Dim sqlstr As String = "update 统票码单价 set 客户名 = ?,目的地 = ?,[000根6则收费3镑] = ? where 序号" + " = " & myshougong.xuhao & ""
        Dim sp() As System.Data.OleDb.OleDbParameter = New System.Data.OleDb.OleDbParameter() {
            New OleDb.OleDbParameter("客户名", SqlDbType.VarChar),
            New OleDb.OleDbParameter("目的地", SqlDbType.VarChar),
            New OleDb.OleDbParameter("000根6则收费3镑", SqlDbType.VarChar)
        }
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        If (Not sp Is Nothing) Then cmd.Parameters.AddRange(sp)
        sp(0).Value = myshougong.kehuming
        sp(1).Value = myshougong.mudidi
        sp(2).Value = myshougong.jine
        numRowAffected = cmd.ExecuteNonQuery()
        Return If(numRowAffected > 0, True, False)
    End Function
    Public Shared Function DeleteOneDanHao(ByVal kehuming As String, ByVal mudidi As String) As Boolean
        Dim numRowAffected As Integer
        Dim sqlstr As String = "delete from 统票码单价 where 客户名 = '" + Replace(kehuming, "'", "''") + "' and 目的地 = '" + Replace(mudidi, "'", "''") + "'"
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        numRowAffected = cmd.ExecuteNonQuery()
        Return If(numRowAffected > 0, True, False)
    End Function
    Public Shared Function Delete(ByVal kehuming As String) As Boolean
        Dim NumRowAffected As Integer
        Dim sqlstr As String = "delete from 统票码单价 where 客户名 = '" + Replace(kehuming, "'", "''") + "'"
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim cmd As OleDbCommand = New OleDbCommand(sqlstr, sqlConnection)
        NumRowAffected = cmd.ExecuteNonQuery()
        Delete = If(NumRowAffected > 0, True, False)
    End Function
    Public Shared Function ShengChengMoBan(ByVal kehuming As String) As Boolean
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim sqlstr As String
        Dim shuju As OleDbCommand
        Dim yvdr As OleDbDataReader
        Dim x As Long
        Dim b As TongPiao
        sqlstr = "select 使用说明,时间 from 通票模板信息"
        shuju = New OleDbCommand(sqlstr, sqlConnection)
        yvdr = shuju.ExecuteReader()
        x = -1
        If yvdr.HasRows Then
            While yvdr.Read()
                b = New TongPiao
                b.mudidi = yvdr.GetValue(0)
                b.jine = yvdr.GetValue(1)
                b.kehuming = kehuming
                If Isnothing(b.kehuming, b.mudidi) Then
                    Editonedata(b)
                Else
                    Addonedata(b)
                End If
            End While
            yvdr.Close()
            Return True
        End If
        yvdr.Close()
        Return False
    End Function
    Public Shared Function GetPiaoShuData(ByVal jifeimingcheng As String, ByVal mudidi As String) As TongPiao
        Dim returndata As New TongPiao
        Dim sqlstr As String
        Dim shuju As OleDbCommand
        Dim yvdr As OleDbDataReader
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        sqlstr = "select 客户名,目的地,[000根6则收费3镑] from 统票码单价 where 客户名 = '" + Replace(jifeimingcheng, "'", "''") + "' and 目的地 = '" + Replace(mudidi, "'", "''") + "'"
        shuju = New OleDbCommand(sqlstr, sqlConnection)
        yvdr = shuju.ExecuteReader()
        If yvdr.Read() Then
            returndata.kehuming = yvdr.GetValue(0)
            returndata.mudidi = yvdr.GetValue(1)
            returndata.jine = yvdr.GetValue(2)
            yvdr.Close()
            Return returndata
        End If
        yvdr.Close()
        Return returndata
    End Function
    Public Shared Function JiSuanFeiYong(ByVal zhongliang As String, ByVal mudidi As String, ByVal jifeimingcheng As String) As String
        '先取统票码单价
        Dim mytongpiao As TongPiao = GetPiaoShuData(jifeimingcheng, mudidi)
        JiSuanFeiYong = Val(mytongpiao.jine)
    End Function
End Class

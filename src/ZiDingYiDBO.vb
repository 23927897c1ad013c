Imports System.Data.OleDb
''' <summary>
''' The query text comes from cmdchaxunziding, and only the first column of each row is kept.
''' </summary>
Public Class ZiDingYiDBO
    '获取数据库中的所有快递名称
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim mycmd As OleDbCommand
        Dim mysqlConnection As OleDbConnection
        Dim myreader As OleDbDataReader
        Dim cmdst As String
        Dim i As Long

        ' Every method here uses the shared Db.sqlConnection as it is and never opens or closes
        ' it, so it must already be open before any of them is called.
        mysqlConnection = Db.sqlConnection
        cmdst = cmdchaxunziding
        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        ' The reader holds the shared connection until it is closed, and both branches below close
        ' it before returning.
        myreader = mycmd.ExecuteReader
        ' The index starts at -1 so that the first row lands at position 0; with three rows the
        ' array ends with indices 0 to 2.
        i = -1

        If myreader.HasRows Then
            While myreader.Read
                i = i + 1
                ' The array grows by one slot per row and Preserve keeps earlier values; because
                ' mystr is ByRef, the caller's array is replaced. With no rows the caller's array
                ' is left untouched and False is returned.
                ReDim Preserve mystr(i)
                '将获取的值存入自己定义的数组
                mystr(i) = myreader.GetValue(0)
            End While
            myreader.Close()
            Return True
        Else
            myreader.Close()
            Return False
        End If
    End Function
    '根据客户名称查询该客户下的所有自定义数据
    Public Shared Function GetTableData(ByVal kehuming As String) As System.Data.DataTable
        Dim mysqlconnection As OleDbConnection
        Dim cmdst As String
        Dim tablename As String
        mysqlconnection = Db.sqlConnection
        cmdst = cmdchaxunbykehuming
        tablename = "tempTable"
        ' Only the customer name is passed, so the query text in cmdchaxunbykehuming is expected
        ' to hold exactly one parameter marker.
        GetTableData = GetDataTable(cmdst, tablename, mysqlconnection, kehuming)
    End Function
    '根据客户名称和目的地查询
    Public Shared Function GetTableData_mudi(ByVal kehuming As String, mudidi As String) As System.Data.DataTable
        Dim mysqlconnection As OleDbConnection
        Dim cmdst As String
        Dim tablename As String
        mysqlconnection = Db.sqlConnection
        ' The condition in cmdand1 is appended after the base query, and the customer name and
        ' destination are passed in that same order below.
        cmdst = cmdchaxunbykehuming + cmdand1
        tablename = "tempTable"
        GetTableData_mudi = GetDataTable(cmdst, tablename, mysqlconnection, kehuming, mudidi)
    End Function

    ''' <summary>
    ''' Each value in values becomes one parameter. OleDb ignores parameter names for text commands
    ''' and binds by order, so values must follow the order of the markers in sqlcmd.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection, ByVal ParamArray values() As String) As System.Data.DataTable
        Dim sqlDataadapter As New OleDbDataAdapter
        ' A fresh DataSet per call means the table named tablename never collides with an earlier
        ' result.
        Dim sqlset As New DataSet
        Dim sqltable As New DataTable
        Dim sqlcommand As OleDbCommand = New OleDbCommand(sqlcmd, sqlConnection)
        For Each v As String In values
            sqlcommand.Parameters.AddWithValue("?", v)
        Next
        Try

            sqlDataadapter.SelectCommand = sqlcommand
            sqlDataadapter.Fill(sqlset, tablename)
            sqltable = sqlset.Tables(tablename)

            GetDataTable = sqltable
        Catch ex As Exception
            ' On any failure the error text is shown in a message box and the empty DataTable
            ' created above is returned, so callers get an empty table rather than Nothing.
            MsgBox(ex.ToString)
            GetDataTable = sqltable
        End Try

    End Function
    '根据填入的信息联合查询该数据是否存在数据库中
    Public Shared Function Isnothing(ByVal kehuming As String, ByVal mudidi As String, ByVal xiabiao As String, ByVal shangbiao As String) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim myreader As OleDbDataReader
        Dim cmdst As String

        mysqlConnection = Db.sqlConnection
        ' The four values are bound by position: first to the marker in cmdchaxunone, then to
        ' those in cmdand1, cmdand4 and cmdand5. The Add calls below must keep this order.
        cmdst = cmdchaxunone + cmdand1 + cmdand4 + cmdand5
        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        mycmd.Parameters.AddWithValue("@客户名称", kehuming)
        mycmd.Parameters.AddWithValue("@目的地", mudidi)
        mycmd.Parameters.AddWithValue("@下标", xiabiao)
        mycmd.Parameters.AddWithValue("@上标", shangbiao)
        myreader = mycmd.ExecuteReader

        '判断是否已在数据库中
        If myreader.Read Then
            myreader.Close()
            Return True
        Else
            myreader.Close()
            Return False
        End If
    End Function
    '查询客户名称是否已在数据库中
    Public Shared Function Isnothing_kehuming(ByVal kehuming As String) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim myreader As OleDbDataReader
        Dim cmdst As String

        mysqlConnection = Db.sqlConnection
        ' The same check as Isnothing, but with only the base condition and the customer name, so
        ' any row for that customer makes the result True.
        cmdst = cmdchaxunone
        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        mycmd.Parameters.AddWithValue("@客户名称", kehuming)
        myreader = mycmd.ExecuteReader

        '判断是否已在数据库中
        If myreader.Read Then
            myreader.Close()
            Return True
        Else
            myreader.Close()
            Return False
        End If
    End Function
    '添加一条自定义单号(全部添加)
    Public Shared Function Addonedata(ByVal myshougong As ZiDingYi) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim cmdst As String
        Dim params As OleDbParameter()

        cmdst = cmdcharu
        ' New OleDbParameter(8) creates nine slots, indexes 0 to 8, one per stored value; their
        ' order must match the markers in cmdcharu.
        params = New OleDbParameter(8) {
                    New OleDbParameter("@客户名称", SqlDbType.VarChar),
                    New OleDbParameter("@目的地", SqlDbType.VarChar),
                    New OleDbParameter("@下标", SqlDbType.VarChar),
                    New OleDbParameter("@上标", SqlDbType.VarChar),
                    New OleDbParameter("@首重费用", SqlDbType.VarChar),
                    New OleDbParameter("@递增点", SqlDbType.VarChar),
                    New OleDbParameter("@递增量", SqlDbType.VarChar),
                    New OleDbParameter("@递增价格", SqlDbType.VarChar),
                    New OleDbParameter("@附加单价", SqlDbType.VarChar)
                    }
        mysqlConnection = Db.sqlConnection

        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        If Not params Is Nothing Then
            mycmd.Parameters.AddRange(params)
        End If

        ' Values are set after AddRange. The array and the command's collection hold the same
        ' parameter objects, so these assignments still reach the command.
        params(0).Value = myshougong.kehuming
        params(1).Value = myshougong.mudidi
        params(2).Value = myshougong.xiabiao
        params(3).Value = myshougong.shangbiao
        params(4).Value = myshougong.shoufei
        params(5).Value = myshougong.dizengdian
        params(6).Value = myshougong.dizengliang
        params(7).Value = myshougong.dizengjiage
        params(8).Value = myshougong.fujiadanjia


        Dim iResult As Integer = 0
        iResult = mycmd.ExecuteNonQuery
        ' True only when the insert affected at least one row; a database error throws instead of
        ' returning False.
        If iResult > 0 Then
            Return (True)
        Else
            Return (False)
        End If


    End Function
    '修改某条自定义信息
    Public Shared Function Editonedata(ByVal myshougong As ZiDingYi) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim cmdst As String
        Dim params As OleDbParameter()

        ' The statement ends with the same three fragments Isnothing uses, so thirteen values are
        ' bound in order: the nine record values first, then the four values added below.
        cmdst = cmdxiugai + cmdand1 + cmdand4 + cmdand5
        params = New OleDbParameter(8) {
                    New OleDbParameter("@客户名称", SqlDbType.VarChar),
                    New OleDbParameter("@目的地", SqlDbType.VarChar),
                    New OleDbParameter("@下标", SqlDbType.VarChar),
                    New OleDbParameter("@上标", SqlDbType.VarChar),
                    New OleDbParameter("@首重费用", SqlDbType.VarChar),
                    New OleDbParameter("@递增点", SqlDbType.VarChar),
                    New OleDbParameter("@递增量", SqlDbType.VarChar),
                    New OleDbParameter("@递增价格", SqlDbType.VarChar),
                    New OleDbParameter("@附加单价", SqlDbType.VarChar)
                    }
        mysqlConnection = Db.sqlConnection

        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        If Not params Is Nothing Then
            mycmd.Parameters.AddRange(params)
        End If
        ' These four bind by position to the markers of the fragments appended after cmdxiugai.
        ' Their names repeat those in params, but OleDb ignores the names.
        mycmd.Parameters.AddWithValue("@客户名称", myshougong.kehuming)
        mycmd.Parameters.AddWithValue("@目的地", myshougong.mudidi)
        mycmd.Parameters.AddWithValue("@下标", myshougong.xiabiao)
        mycmd.Parameters.AddWithValue("@上标", myshougong.shangbiao)

        params(0).Value = myshougong.kehuming
        params(1).Value = myshougong.mudidi
        params(2).Value = myshougong.xiabiao
        params(3).Value = myshougong.shangbiao
        params(4).Value = myshougong.shoufei
        params(5).Value = myshougong.dizengdian
        params(6).Value = myshougong.dizengliang
        params(7).Value = myshougong.dizengjiage
        params(8).Value = myshougong.fujiadanjia


        Dim iResult As Integer = 0
        iResult = mycmd.ExecuteNonQuery
        If iResult > 0 Then
            Return (True)
        Else
            Return (False)
        End If


    End Function
    Public Shared Function Editonedata1(ByVal myshougong As ZiDingYi) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim cmdst As String
        Dim params As OleDbParameter()

        ' The nine record values are bound first and xuhao last, so cmdgengxinbyxuhao must place
        ' its xuhao marker after the nine value markers.
        cmdst = cmdgengxinbyxuhao
        params = New OleDbParameter(8) {
                    New OleDbParameter("@客户名称", SqlDbType.VarChar),
                    New OleDbParameter("@目的地", SqlDbType.VarChar),
                    New OleDbParameter("@下标", SqlDbType.VarChar),
                    New OleDbParameter("@上标", SqlDbType.VarChar),
                    New OleDbParameter("@首重费用", SqlDbType.VarChar),
                    New OleDbParameter("@递增点", SqlDbType.VarChar),
                    New OleDbParameter("@递增量", SqlDbType.VarChar),
                    New OleDbParameter("@递增价格", SqlDbType.VarChar),
                    New OleDbParameter("@附加单价", SqlDbType.VarChar)
                    }
        mysqlConnection = Db.sqlConnection

        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        If Not params Is Nothing Then
            mycmd.Parameters.AddRange(params)
        End If
        ' Added after the range, so xuhao binds to the final marker.
        mycmd.Parameters.AddWithValue("@序号", myshougong.xuhao)

        params(0).Value = myshougong.kehuming
        params(1).Value = myshougong.mudidi
        params(2).Value = myshougong.xiabiao
        params(3).Value = myshougong.shangbiao
        params(4).Value = myshougong.shoufei
        params(5).Value = myshougong.dizengdian
        params(6).Value = myshougong.dizengliang
        params(7).Value = myshougong.dizengjiage
        params(8).Value = myshougong.fujiadanjia


        Dim iResult As Integer = 0
        iResult = mycmd.ExecuteNonQuery
        If iResult > 0 Then
            Return (True)
        Else
            Return (False)
        End If


    End Function
    '删除某座单号(三个联合的信息，中间以并且连接)
    Public Shared Function DeleteOneDanHao(ByVal kehuming As String, ByVal mudidi As String, ByVal xiabiao As String, ByVal shangbiao As String) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim cmdst As String

        ' Uses the same three appended fragments, with the same four values in the same order, as
        ' Isnothing and Editonedata.
        cmdst = cmddeletonedanhao + cmdand1 + cmdand4 + cmdand5
        mysqlConnection = Db.sqlConnection

        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        mycmd.Parameters.AddWithValue("@客户名称", kehuming)
        mycmd.Parameters.AddWithValue("@目的地", mudidi)
        mycmd.Parameters.AddWithValue("@下标", xiabiao)
        mycmd.Parameters.AddWithValue("@上标", shangbiao)

        Dim iResult As Integer = 0
        iResult = mycmd.ExecuteNonQuery
        ' False means no row was affected; a database error throws rather than returning False.
        If iResult > 0 Then
            Return (True)
        Else
            Return (False)
        End If
    End Function
    '删除某个客户名称下所有的自定义单号
    Public Shared Function Delete(ByVal kehuming As String) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim cmdst As String

        ' The same base statement as DeleteOneDanHao but without the extra fragments, so only the
        ' customer name is bound.
        cmdst = cmddeletonedanhao
        mysqlConnection = Db.sqlConnection

        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        mycmd.Parameters.AddWithValue("@客户名称", kehuming)

        Dim iResult As Integer = 0
        iResult = mycmd.ExecuteNonQuery
        ' A customer with no matching rows yields False, not an error.
        If iResult > 0 Then
            Return (True)
        Else
            Return (False)
        End If
    End Function
    '将模板数据添加到该客户的自定义数据中
    Public Shared Function ShengChengMoBan(ByVal kehuming As String) As Boolean
        Dim mysqlConnection As OleDbConnection
        Dim mycmd As OleDbCommand
        Dim cmdst As String
        Dim myreader As OleDbDataReader
        Dim m As Long

        mysqlConnection = Db.sqlConnection
        cmdst = cmdshengchengmoban
        mycmd = New OleDbCommand(cmdst, mysqlConnection)
        ' The template query supplies eight columns without a customer name, and each row is
        ' stamped with kehuming before it is saved.
        myreader = mycmd.ExecuteReader
        m = -1

        If myreader.HasRows Then
            Try
                While myreader.Read
                    ' A new ZiDingYi per row, so values from one template row never carry into the
                    ' next.
                    Dim myziding As New ZiDingYi
                    myziding.mudidi = myreader.GetValue(0)
                    myziding.xiabiao = myreader.GetValue(1)
                    myziding.shangbiao = myreader.GetValue(2)
                    myziding.shoufei = myreader.GetValue(3)
                    myziding.dizengdian = myreader.GetValue(4)
                    myziding.dizengliang = myreader.GetValue(5)
                    myziding.dizengjiage = myreader.GetValue(6)
                    myziding.fujiadanjia = myreader.GetValue(7)
                    myziding.kehuming = kehuming
                    ' Upsert: when a row with the same customer, destination and bounds already
                    ' exists it is edited, otherwise a new row is added. The Boolean results of
                    ' both calls are ignored.
                    If Isnothing(myziding.kehuming, myziding.mudidi, myziding.xiabiao, myziding.shangbiao) Then
                        '修改
                        Editonedata(myziding)
                    Else
                        '添加
                        Addonedata(myziding)
                    End If

                End While
            Finally
                ' The Finally block closes the reader even if a save throws, so the shared
                ' connection is released before the exception propagates.
                myreader.Close()
            End Try
            ' True means the template had rows, not that every row was saved.
            Return True
        Else
            myreader.Close()
            Return False
        End If

    End Function
    '根据(客户名称，重量，目的地)查询反馈自定义费用信息
    Public Shared Function GetZiDingYiData(ByVal jifeimingcheng As String, ByVal mudidi As String, ByVal zhongliang As String) As ZiDingYi
        ' Created up front so that a query with no match still returns an object, with its fields
        ' at their defaults, rather than Nothing.
        Dim myziding As New ZiDingYi
        Dim sqlcmd As String
        Dim myreader As OleDbDataReader
        Dim mysqlconnection As OleDbConnection

        mysqlconnection = Db.sqlConnection
        ' Values bind by position: the weight fills the first two markers, the customer name the
        ' third and the destination the fourth. Reordering the appended fragments requires
        ' reordering the Add calls below.
        sqlcmd = cmdchaxunbyzhongliang + cmdand2 + cmdand3 + cmdand1
        Dim mycmd As New OleDbCommand(sqlcmd, mysqlconnection)
        mycmd.Parameters.AddWithValue("@下标", zhongliang)
        mycmd.Parameters.AddWithValue("@上标", zhongliang)
        mycmd.Parameters.AddWithValue("@客户名称", jifeimingcheng)
        mycmd.Parameters.AddWithValue("@目的地", mudidi)
        myreader = mycmd.ExecuteReader
        ' Only the first matching row is used; columns 0 to 8 follow the order listed in
        ' JiSuanFeiYong's comment.
        If myreader.Read Then
            myziding.kehuming = myreader.GetValue(0)
            myziding.mudidi = myreader.GetValue(1)
            myziding.xiabiao = myreader.GetValue(2)
            myziding.shangbiao = myreader.GetValue(3)
            myziding.shoufei = myreader.GetValue(4)
            myziding.dizengdian = myreader.GetValue(5)
            myziding.dizengliang = myreader.GetValue(6)
            myziding.dizengjiage = myreader.GetValue(7)
            myziding.fujiadanjia = myreader.GetValue(8)
            myreader.Close()
            Return myziding
        Else
            myreader.Close()
            Return myziding
        End If
    End Function
    '根据(客户名称，重量，目的地)计算费用
    Public Shared Function JiSuanFeiYong(ByVal zhongliang As String, ByVal mudidi As String, ByVal jifeimingcheng As String) As String
        ' 客户名称,目的地, 下标, 上标, 首重费用, 递增点, 递增量, 递增价格, 附加单价

        Dim myzi As ZiDingYi = GetZiDingYiData(jifeimingcheng, mudidi, zhongliang)
        Dim yushu As Long
        ' Only whether dizengdian is empty picks the branch; its value is never used in the
        ' arithmetic.
        If myzi.dizengdian <> "" Then
            '有递增点
            yushu = Fix((Val(zhongliang) - Val(myzi.xiabiao)) / Val(myzi.dizengliang))
            If (Val(zhongliang) - Val(myzi.xiabiao)) Mod Val(myzi.dizengliang) <> 0 Then
                yushu = yushu + 1
            End If
            ' Continuing the example with shoufei 10, dizengjiage 2 and fujiadanjia 0: 10 + 3*2 +
            ' 0*3.5 = 16, rounded to two decimals. Val turns empty or non-numeric text into 0. In
            ' the Else branch, shoufei 8, fujiadanjia 0.5 and weight 4 give 8 + 2 = 10. In both
            ' branches the Double result becomes the String return value.
            Return Math.Round(Val(myzi.shoufei) + Val(yushu) * Val(myzi.dizengjiage) + Val(myzi.fujiadanjia) * Val(zhongliang), 2)
        Else
            '无递增点
            '首重费用+附加单价*重量
            Return Math.Round(Val(myzi.shoufei) + Val(myzi.fujiadanjia) * Val(zhongliang), 2)
        End If

    End Function
End Class

''' <summary>
''' Holds one customer's monthly-settlement bill as public fields, and queries the
''' ZhangDanYueJieKuan table by a range of months. The record class resets every field in IntLoad,
''' which its constructor calls. The query class turns each month argument into a yyyyMM key with
''' getshijian and compares it against 月份标识 with BETWEEN. It also appends the caller's tiaojian text
''' verbatim as extra SQL. GetOneVal1 reads distinct customer names through a data reader into a
''' caller-supplied array, while GetyuejiekuanTableData1 passes full rows through GetDataTable.
''' </summary>
Public Class KeHuYueJieKuan
    Public xuhao As Int64                       '序号
    Public zhangmuyuefen As String             '账目月份
    Public kuhumingcheng As String             '客户名称
    Public qishiriqi As Date                    '起始日期
    Public jieshuriqi As Date                   '截止日期
    Public zhifuleixing As String               '支付类型
    Public zhangmianjine As String             '帐面金额
    Public heduijinge As String                '核对金额
    Public dayinfapiaoshijian As Date           '打印发票时间
    Public fapiaosongchuren As String          '发票送出人
    Public fapiaoquerenjieshou As String       '发票确认接收
    Public yujizhifushijian As Date             '预计支付时间
    Public kehuzhifujine As String             '客户支付金额
    Public kehuzhifushijian As Date             '客户支付时间
    Public shifouwanjie As String              '是否完结
    Public beizhu As String                    '备注
    Public fuzeyewuyuan As String              '负责业务员
    Public yuefenbiaoshi As String               '月份标识
    Public caozuogonghao As String            '操作工号
    Public caozuoshijian As Date               '操作时间
    Public yuejiekuanzhangdanhaoma As String  '月结款帐单号码
    ''' <summary>
    ''' Each date field gets today's date formatted to text and converted back, so it holds today at
    ''' midnight. The amount fields are strings that start at "0", and the completion flag starts at
    ''' "否".
    ''' </summary>
    Public Sub IntLoad()
        xuhao = 0
        zhangmuyuefen = ""
        kuhumingcheng = ""
        qishiriqi = Format(Now, "yyyy-MM-dd")
        jieshuriqi = Format(Now, "yyyy-MM-dd")
        zhifuleixing = ""
        zhangmianjine = "0"
        heduijinge = "0"
        dayinfapiaoshijian = Format(Now, "yyyy-MM-dd")
        fapiaosongchuren = ""
        fapiaoquerenjieshou = ""
        yujizhifushijian = Format(Now, "yyyy-MM-dd")
        kehuzhifujine = "0"
        kehuzhifushijian = Format(Now, "yyyy-MM-dd")
        shifouwanjie = "否"
        beizhu = ""
        fuzeyewuyuan = ""
        yuefenbiaoshi = ""
        caozuogonghao = ""
        caozuoshijian = Format(Now, "yyyy-MM-dd")
        yuejiekuanzhangdanhaoma = ""
    End Sub
    Public Sub New()
        IntLoad()
    End Sub
End Class
''' <summary>
''' All members are Shared. Month arguments must be text that CDate can parse, or getshijian throws
''' before any query runs.
''' </summary>
Public Class KeHuYueJieKuanChaXunDBO


    Public Shared Function GetOneVal1(ByRef mystr() As String, yuefen1 As String, yuefen2 As String, tiaojian As String) As Boolean
        '获取数据库数据
        Dim sqlcon As OleDb.OleDbConnection = Db.sqlConnection
        ' tiaojian is added after a space with no checking, so it must be a complete SQL fragment
        ' such as an AND clause, or empty.
        Dim sqlcmd As String = "select distinct 客户名称  from  ZhangDanYueJieKuan" & _
        " where 月份标识 between '" & getshijian(yuefen1) & "' And '" & getshijian(yuefen2) & "' " & tiaojian

        Dim sqlComm As OleDb.OleDbCommand
        sqlComm = New OleDb.OleDbCommand(sqlcmd, sqlcon)
        Dim myReader As OleDb.OleDbDataReader
        ' ExecuteReader needs the connection to be open already, and nothing in this method opens
        ' it.
        myReader = sqlComm.ExecuteReader()
        ' Starting at -1 puts the first row at index 0. ReDim Preserve then grows the array by one
        ' slot per row and keeps the names already read.
        Dim i As Int64 = -1

        If myReader.HasRows Then
            ' Closed also when a row cannot be read, so the shared connection is free for later commands.
            Try
                While myReader.Read
                    i = i + 1
                    ReDim Preserve mystr(i)
                    mystr(i) = myReader.GetValue(0)
                End While
            Finally
                myReader.Close()
            End Try
            Return True
        Else
            myReader.Close()
            ' When there are no rows, mystr is left exactly as the caller passed it, so the return
            ' value must be checked before the array is read.
            Return False
        End If
    End Function
    Public Shared Function GetOneVal1(ByRef mystr() As String, yuefen1 As String, yuefen2 As String, kehuming As String, tiaojian As String) As Boolean
        '获取数据库数据
        Dim sqlcon As OleDb.OleDbConnection = Db.sqlConnection
        ' Single quotes in kehuming are doubled so the name stays inside its literal. tiaojian
        ' follows the closing quote directly, so it must begin with its own space.
        Dim sqlcmd As String = "select distinct 客户名称 from  ZhangDanYueJieKuan" & _
        " where 月份标识  between '" & getshijian(yuefen1) & "' And '" & getshijian(yuefen2) & "' AND 客户名称='" & Replace(kehuming, "'", "''") & "'" & tiaojian

        Dim sqlComm As OleDb.OleDbCommand
        sqlComm = New OleDb.OleDbCommand(sqlcmd, sqlcon)
        Dim myReader As OleDb.OleDbDataReader
        myReader = sqlComm.ExecuteReader()
        Dim i As Int64 = -1

        If myReader.HasRows Then
            ' Closed also when a row cannot be read, so the shared connection is free for later commands.
            Try
                While myReader.Read
                    i = i + 1
                    ReDim Preserve mystr(i)
                    mystr(i) = myReader.GetValue(0)
                End While
            Finally
                myReader.Close()
            End Try
            Return True
        Else
            myReader.Close()
            Return False
        End If
    End Function
    Public Shared Function GetyuejiekuanTableData1(ByVal yuefen1 As String, ByVal yuefen2 As String, ByVal tiaojian As String) As System.Data.DataTable
        Dim yue As String = "ZhangDanYueJieKuan"
        Dim sqlcon As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlText As String = "select * from " & yue & " where 月份标识 between '" & getshijian(yuefen1) & "' And '" & getshijian(yuefen2) & "' " & tiaojian

        ' 快递员 is only the DataSet table name under which Fill stores the rows. GetDataTable reads
        ' the rows back by that same name.
        Return GetDataTable(SqlText, "快递员", sqlcon)
    End Function
    Public Shared Function GetyuejiekuanTableData1(ByVal kehuming As String, yuefen1 As String, yuefen2 As String, tiaojian As String) As System.Data.DataTable
        Dim yue As String = "ZhangDanYueJieKuan"
        Dim sqlcon As OleDb.OleDbConnection = Db.sqlConnection
        Dim SqlText As String = "select * from " & yue & " where 月份标识 between '" & getshijian(yuefen1) & "' And '" & getshijian(yuefen2) & "' AND 客户名称='" & Replace(kehuming, "'", "''") & "'" & tiaojian

        Return GetDataTable(SqlText, "快递员", sqlcon)
    End Function
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDb.OleDbConnection) As System.Data.DataTable
        Dim sqlAdapter As New OleDb.OleDbDataAdapter
        Dim SqlDataSet As New System.Data.DataSet
        Dim dt As New System.Data.DataTable
        Dim sqlComm As OleDb.OleDbCommand

        sqlComm = New OleDb.OleDbCommand(sqlcmd, sqlConnection)
        Try


            sqlAdapter.SelectCommand = sqlComm
            ' Fill opens the connection if it is closed and puts it back in its earlier state
            ' afterwards.
            sqlAdapter.Fill(SqlDataSet, tablename)
            dt = SqlDataSet.Tables(tablename)
            Return dt
        Catch ex As Exception
            ' On any failure the error text is shown in a message box and the empty table created
            ' above is returned. Callers therefore get zero rows rather than an exception.
            MsgBox(ex.ToString)
            Return dt
        End Try
    End Function
    Public Shared Function getshijian(ByVal yuefen As String) As String
        ' CDate parses with the current culture and throws InvalidCastException on text it cannot
        ' read.
        Dim myshijian As Date = CDate(yuefen)
        Dim myyear As String = CStr(myshijian.Year)
        Dim mymonth As String = CStr(myshijian.Month)
        ' Month 3 becomes "03" while month 11 stays "11". Every key is therefore six characters,
        ' so text comparison in BETWEEN follows calendar order.
        If Len(mymonth) = 1 Then
            mymonth = "0" & mymonth
        End If
        Return myyear & mymonth
    End Function

End Class

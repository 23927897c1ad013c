''' <summary>
''' Reads month-settlement rows of ZhangDanYueJieKuan by exact match on the 月份标识 text: the distinct
''' customer names for one month, or all columns ordered by 序号 for that month or for one customer in
''' it. The two table readers build SQL with single quotes doubled and pass it to GetDataTable,
''' which fills a DataSet table named KeHu through an adapter on the shared Db.sqlConnection.
''' GetOneVal reads through a data reader on that same connection and closes it on both paths.
''' </summary>
Public Class KeHuYueJieKuanHeDuiDBO
    ''' <summary>
    ''' Fills mystr with the distinct customer names that have settlement rows for the given month.
    ''' Returns False and leaves mystr untouched when there are none.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String, ByVal yuefen As String) As Boolean
        Dim sqlcmd As String = "SELECT distinct 客户名称 FROM ZhangDanYueJieKuan WHERE (月份标识 = '" & Replace(yuefen, "'", "''") & "')"

        Dim objcmd As New OleDb.OleDbCommand(sqlcmd, Db.sqlConnection)
        Dim dr As OleDb.OleDbDataReader = objcmd.ExecuteReader()
        ' Starting at -1 lets the first row ReDim to mystr(0); three names give mystr(0) to
        ' mystr(2).
        Dim i As Long = -1
        If dr.HasRows Then      '  ''有数据
            Do While dr.Read()        ''依次循环取出数据
                i = i + 1
                ReDim Preserve mystr(i)     ' 加１
                mystr(i) = dr.GetValue(0)       ''把每行的第一个数据项取出，并放到数组mystr里。
            Loop
            ' An open reader holds the shared connection, so later commands on it would fail until
            ' this close.
            dr.Close()          ' (关键，一定要有)
            '   把所有的GetVal存入数组 mystr（）
            Return True
        Else
            dr.Close()
            Return False
        End If

    End Function
    Public Shared Function GetyuejiekuanTableData(ByVal yuefen As String) As DataTable
        Dim stcmd As String
        Dim strfnm As String
        Dim sqlcon As OleDb.OleDbConnection
        Dim ziduan As String = "*"
        sqlcon = Db.sqlConnection
        ' Doubling each single quote keeps a value containing an apostrophe inside the literal
        ' instead of ending it.
        stcmd = "SELECT " & ziduan & " FROM ZhangDanYueJieKuan WHERE (月份标识 = '" & Replace(yuefen, "'", "''") & "') ORDER BY 序号"
        strfnm = "KeHu"
        Return GetDataTable(stcmd, strfnm, sqlcon)

    End Function
    Public Shared Function GetyuejiekuanTableData(ByVal yuefen As String, ByVal kehuming As String) As DataTable
        Dim stcmd As String
        Dim strfnm As String
        Dim sqlcon As OleDb.OleDbConnection
        Dim ziduan As String = "*"
        sqlcon = Db.sqlConnection
        stcmd = "SELECT " & ziduan & " FROM ZhangDanYueJieKuan WHERE (月份标识 = '" & Replace(yuefen, "'", "''") & "') AND (客户名称 = '" & Replace(kehuming, "'", "''") & "') ORDER BY 序号"
        strfnm = "KeHu"
        Return GetDataTable(stcmd, strfnm, sqlcon)

    End Function
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDb.OleDbConnection) As DataTable
        Dim dtr As New OleDb.OleDbDataAdapter()
        Dim dts As New DataSet()
        Dim editTable As New DataTable()
        Dim sqlcmda As New OleDb.OleDbCommand(sqlcmd, sqlConnection)
        Try
            dtr.SelectCommand = sqlcmda
            dtr.Fill(dts, tablename)
            editTable = dts.Tables(tablename)

            Return editTable
        Catch Exa As Exception
            ' On any failure the error text is shown and the new, empty DataTable is returned, so
            ' callers get no exception.
            MsgBox(Exa.ToString())
            Return editTable
        End Try
    End Function
End Class

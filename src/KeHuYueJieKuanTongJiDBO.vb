Public Class KeHuYueJieKuanTongJiDBO
    ''' <summary>
    ''' Totals one customer's month-settlement amounts over an inclusive month range: the book,
    ''' checked and paid sums into a YueJieKuanTongJi, or book minus paid as a string. Both turn the
    ''' range ends into yyyyMM text with getshijian and compare 月份标识 as strings. Each reads one row
    ''' through a reader on the shared Db.sqlConnection and closes it before returning.
    ''' </summary>
    Public Shared Function GetTableZongJinE(ByVal kehuming As String, ByVal yuefen1 As String, ByVal yuefen2 As String) As YueJieKuanTongJi
        '''  返回  实体
        Dim myyuejkshuju As New YueJieKuanTongJi
        Dim stcmd As String
        Dim sqlcon As OleDb.OleDbConnection
        sqlcon = Db.sqlConnection
        stcmd = "SELECT Sum(账面金额) AS 总帐面总额, Sum(核对金额) AS 已核对总额, Sum(客户支付金额) as 已支付总额 FROM ZhangDanYueJieKuan WHERE (月份标识 >= '" & getshijian(yuefen1) & "')  and (月份标识 <= '" & getshijian(yuefen2) & "') AND (客户名称 = '" & Replace(kehuming, "'", "''") & "') "
        Dim objcmd As New OleDb.OleDbCommand(stcmd, sqlcon)
        Dim dr As OleDb.OleDbDataReader = objcmd.ExecuteReader()
        ' An aggregate returns one row even when nothing matches; its sums are then NULL, and any
        ' exception reading or storing a sum sets that field to "0".
        If dr.Read() Then        ''依次循环取出数据
            Try
                myyuejkshuju.zhangmianzonge = dr.GetValue(0)
            Catch ex As Exception
                myyuejkshuju.zhangmianzonge = "0"
            End Try
            Try
                myyuejkshuju.heduizonge = dr.GetValue(1)
            Catch ex As Exception
                myyuejkshuju.heduizonge = "0"
            End Try
            Try
                myyuejkshuju.yizhifuzonge = dr.GetValue(2)
            Catch ex As Exception
                myyuejkshuju.yizhifuzonge = "0"
            End Try
            dr.Close()          ' (关键，一定要有)
            Return myyuejkshuju
        Else
            dr.Close()
            Return myyuejkshuju
        End If
    End Function
    Public Shared Function GetTableWeiZhiFuZongJinE(ByVal kehuming As String, ByVal yuefen1 As String, ByVal yuefen2 As String) As String
        Dim stcmd As String
        Dim sqlcon As OleDb.OleDbConnection
        sqlcon = Db.sqlConnection
        stcmd = "SELECT Sum(账面金额) - Sum(客户支付金额) FROM ZhangDanYueJieKuan WHERE (月份标识 >= '" & getshijian(yuefen1) & "')  and (月份标识 <= '" & getshijian(yuefen2) & "') AND (客户名称 = '" & Replace(kehuming, "'", "''") & "')  "
        Dim objcmd As New OleDb.OleDbCommand(stcmd, sqlcon)
        Dim dr As OleDb.OleDbDataReader = objcmd.ExecuteReader()
        Dim zhongjine As String
        If dr.Read() Then        ''依次循环取出数据
            '''    总金额，已核对金额
            Try
                ' With no matching rows the difference is DBNull, which cannot convert to String,
                ' so the catch returns "0".
                zhongjine = dr.GetValue(0)
            Catch ex As Exception
                zhongjine = "0"
            End Try
            dr.Close()          ' (关键，一定要有)
            Return zhongjine
        Else
            zhongjine = "0"
            dr.Close()
            Return zhongjine
        End If
    End Function
    Public Shared Function getshijian(ByVal yuefen As String) As String
        ' CDate parses with the current culture; an unparseable string throws out to the caller,
        ' which has no handler around this call.
        Dim shijian As Date = CDate(yuefen)
        Dim myyear As String = CStr(shijian.Year)
        Dim mymonth As String = CStr(shijian.Month)
        ' Month 3 becomes "03", so values read like YYYY03 rather than YYYY3 and text comparison
        ' keeps month order.
        If Len(mymonth) = 1 Then mymonth = "0" + mymonth
        Return myyear + mymonth
    End Function
End Class

Public Class KeHuYueJieKuanTongJiDBO
    Public Shared Function GetTableZongJinE(ByVal kehuming As String, ByVal yuefen1 As String, ByVal yuefen2 As String) As YueJieKuanTongJi
        '''  返回  实体
        Dim myyuejkshuju As New YueJieKuanTongJi
        Dim stcmd As String
        Dim sqlcon As OleDb.OleDbConnection
        sqlcon = Db.sqlConnection
        ' Each total is cast through Money, then float. The third sum adds 往来补欠合计 to 总金额, with a
        ' null 往来补欠合计 counted as 0.
        stcmd = "SELECT Sum(CAST(CAST(YueJieKuanTongJi.总金额 AS Money) AS float)) AS 总帐面总额, Sum(CAST(CAST(YueJieKuanTongJi.已核对总额 AS Money) AS float)) AS 已核对总额, sum((cast(CAST(总金额 AS Money) AS float)+cast(isnull(往来补欠合计,'0') as money))) as 已支付总额 FROM KeHu INNER JOIN YueJieKuanTongJi ON KeHu.客户Id = YueJieKuanTongJi.KeHuYueJieKuanId WHERE (YueJieKuanTongJi.月份 = '" & getshijian(yuefen1) & "')  and (YueJieKuanTongJi.月份 = '" & getshijian(yuefen2) & "') AND (KeHu.客户名 = '" & Replace(kehuming, "'", "''") & "') "
        Dim objcmd As New OleDb.OleDbCommand(stcmd, sqlcon)
        Dim dr As OleDb.OleDbDataReader = objcmd.ExecuteReader()
        ' Each column is read on its own, so one that cannot be assigned becomes "0" without
        ' affecting the others.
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
    Public Shared Function GetTableWeiHeDuiZongJinE(ByVal kehuming As String, ByVal yuefen1 As String, ByVal yuefen2 As String) As String
        Dim stcmd As String
        Dim sqlcon As OleDb.OleDbConnection
        sqlcon = Db.sqlConnection
        ' Per row, the unreconciled amount is 总金额 − 已核对总额 + 往来补欠合计, with nulls as 0. For example,
        ' 500 − 300 + 20 gives 220.
        stcmd = "SELECT sum(cast(总金额 as Money)-cast(ISNULL(已核对总额,'0') as money)+cast(isnull(往来补欠合计,'0') as money)) FROM KeHu INNER JOIN YueJieKuanTongJi ON KeHu.客户Id = YueJieKuanTongJi.KeHuYueJieKuanId WHERE (YueJieKuanTongJi.月份 = '" & getshijian(yuefen1) & "')  and (YueJieKuanTongJi.月份 = '" & getshijian(yuefen2) & "') AND (KeHu.客户名 = '" & Replace(kehuming, "'", "''") & "')  "
        Dim objcmd As New OleDb.OleDbCommand(stcmd, sqlcon)
        Dim dr As OleDb.OleDbDataReader = objcmd.ExecuteReader()
        Dim zhongjine As String
        If dr.Read() Then        ''依次循环取出数据
            '''    总金额，已核对金额
            Try
                ' If the value cannot be read into the string, the result is "0".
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
    ''' <summary>
    ''' Turns any text CDate accepts into year plus two-digit month, so a March date gives yyyy03.
    ''' Text CDate cannot parse throws here.
    ''' </summary>
    Public Shared Function getshijian(ByVal yuefen As String) As String
        Dim shijian As New Date()
        shijian = CDate(yuefen)
        Dim a1 As String = CStr(shijian.Year)
        Dim b2 As String = CStr(shijian.Month)
        ' Pads single-digit months so the key always has six characters.
        If Len(b2) = 1 Then b2 = "0" + b2
        Return a1 + b2
    End Function
End Class

''' <summary>
''' ZiDingYiDBO 所用的 SQL 片段：客户的自定义计价表（按重量区间）与模板表 kd_shoufei_ziding。
''' </summary>
Public Module ZiDingYiSql
    Private Const cmdgengxin As String = "update 自定义计价表 set 客户名称=?,目的地=?,下标=?,上标=?,首重费用=?,递增点=?,递增量=?,递增价格=?,附加单价=? where "
    Public Const cmdchaxunziding As String = "select 客户名称 from 自定义计价表 group by 客户名称"
    Public Const cmdchaxunbykehuming As String = "select 序号,客户名称,目的地,下标,上标,首重费用,递增点,递增量,递增价格,附加单价 from 自定义计价表 where 客户名称=?"
    Public Const cmdand1 As String = " and 目的地=?"
    Public Const cmdand2 As String = " and 上标>?"
    Public Const cmdand3 As String = " and 客户名称=?"
    Public Const cmdand4 As String = " and 下标=?"
    Public Const cmdand5 As String = " and 上标=?"
    Public Const cmdchaxunone As String = "select 序号 from 自定义计价表 where 客户名称=?"
    Public Const cmdcharu As String = "insert into 自定义计价表 (客户名称,目的地,下标,上标,首重费用,递增点,递增量,递增价格,附加单价) values (?,?,?,?,?,?,?,?,?)"
    Public Const cmdgengxinbyxuhao As String = cmdgengxin & "序号=?"
    Public Const cmdxiugai As String = cmdgengxin & "客户名称=?"
    Public Const cmddeletonedanhao As String = "delete from 自定义计价表 where 客户名称=?"
    Public Const cmdshengchengmoban As String = "select mudidi,xiabiao,shangbiao,shoufei,dizengdian,dizengliang,dizengjiage,fujiadanjia from kd_shoufei_ziding"
    Public Const cmdchaxunbyzhongliang As String = "select 客户名称,目的地,下标,上标,首重费用,递增点,递增量,递增价格,附加单价 from 自定义计价表 where 下标<=?"
End Module

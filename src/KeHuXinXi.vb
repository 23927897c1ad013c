Public Class KeHuXinXi

    Public xuhao As Long
    Public kehumingcheng As String
    Public kehubianma As String
    Public lianxidianhua As String
    Public kehuleixing As String
    Public qitamingcheng As String
    Public yewuyuan As String
    Public gongsitaitou As String
    Public jijialeixing As String
    Public jijiamoban As String
    Public kehudizhi As String
    Public youhuimoban As String
    Public zhongliangqujian As String

    '计价类型，与客户信息中计价类型的选项一致
    Public ReadOnly kehujijialeixingShiZhong As String = "时重时金额"
    Public ReadOnly kehujijialeixingtongpiao As String = "统一重量"
    Public ReadOnly kehujijialeixingZiDingYi As String = "自定义重量"
    Public ReadOnly kehujijialeixingShouZhongXuZhong As String = "首重续重"

    Sub IntLoad()

        xuhao = 0
        kehumingcheng = ""
        kehubianma = ""
        lianxidianhua = ""
        kehuleixing = ""
        qitamingcheng = ""
        yewuyuan = ""
        gongsitaitou = ""
        jijialeixing = ""
        jijiamoban = ""
        kehudizhi = ""
        youhuimoban = ""
        zhongliangqujian = ""
    End Sub

    Sub New()
        IntLoad()
    End Sub

End Class

''' <summary>
''' Holds one record as public fields, and the constructor runs IntLoad so every new instance starts
''' from the same defaults: empty strings, "0" text, fixed flag text and today's date.
''' </summary>
Public Class ShouJianJiLu
    Public xuhao As Long
    Public shoujianriqi As Date
    Public danhao As String
    Public mudidi As String
    Public mudidishengfen As String
    Public zhongliang As String
    Public jine As String
    Public jineleixing As String
    Public kehumingcheng As String
    Public kehudianhua As String
    Public kehudizhi As String
    Public shoujianrenmingcheng As String
    Public shoujianrendianhua As String
    Public shoujianrendizhi As String
    Public yewuyuanxingming As String
    Public yewuyuangonghao As String
    Public shifoushengchengzd As String
    Public shengchengzdriqi As Date
    Public zhangdanhaoma As String
    Public beizhu As String
    Public shifoushengchengyjk As String
    Public shengchengyjkriqi As Date
    Public yjkzhangdanhaoma As String
    Sub IntLoad()
        xuhao = 0

        ' Format turns Now into text, and the implicit conversion back to Date parses it under the
        ' current culture, so the field gets today's date with the time at midnight.
        shoujianriqi = Format(Now(), "yyyy-MM-dd")

        danhao = ""

        mudidi = ""

        mudidishengfen = ""

        ' zhongliang and jine hold numbers as text, so "0" is a string and callers must convert it
        ' themselves.
        zhongliang = "0"

        jine = "0"

        jineleixing = "未知"

        kehumingcheng = ""

        kehudianhua = ""

        kehudizhi = ""

        shoujianrenmingcheng = ""

        shoujianrendianhua = ""

        shoujianrendizhi = ""

        yewuyuanxingming = ""

        yewuyuangonghao = ""

        shifoushengchengzd = "否"

        shengchengzdriqi = Format(Now(), "yyyy-MM-dd")

        zhangdanhaoma = ""

        beizhu = ""

        shifoushengchengyjk = "否"

        shengchengyjkriqi = Format(Now(), "yyyy-MM-dd")

        yjkzhangdanhaoma = ""
    End Sub
    ''' <summary>
    ''' IntLoad can be called again later to reset an existing instance to these same defaults.
    ''' </summary>
    Sub New()
        IntLoad()
    End Sub
End Class

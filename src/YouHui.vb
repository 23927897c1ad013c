''' <summary>
''' Holds one discount entry as public fields, and New runs IntLoad so xuhao starts at 0, the names
''' blank, and the other four take their ConFun.LoadLang values.
''' </summary>
Public Class YouHui
    Public xuhao As Long
    Public kehuming As String
    Public mudidi As String
    Public xiabiao As String
    Public shangbiao As String
    Public youhuileixing As String
    Public youhuizhi As String
    Sub IntLoad()
        xuhao = 0
        kehuming = ""
        mudidi = ""
        xiabiao = ConFun.LoadLang(5428, "")
        shangbiao = ConFun.LoadLang(5428, "")
        youhuileixing = ConFun.LoadLang(38416, "")
        youhuizhi = ConFun.LoadLang(5428, "")
    End Sub
    Sub New()
        IntLoad()
    End Sub
End Class

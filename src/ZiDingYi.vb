Public Class ZiDingYi

    Public kehuming, xuhao, mudidi, shangbiao, xiabiao, shoufei, dizengdian, dizengliang, dizengjiage, fujiadanjia As String
    ''' <summary>
    ''' dizengdian defaults to 深圳 instead of empty. Every other field starts as an empty string.
    ''' </summary>
    Sub IntLoad()
        kehuming = ""
        xuhao = ""
        mudidi = ""
        shangbiao = ""
        xiabiao = ""
        shoufei = ""
        dizengdian = "深圳"
        dizengliang = ""
        dizengjiage = ""
        fujiadanjia = ""


    End Sub
    Public Sub New()

        IntLoad()
    End Sub
End Class

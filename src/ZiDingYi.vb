''' <summary>
''' Holds ten public String fields; the constructor calls IntLoad, which sets each to an empty
''' string so none starts as Nothing, and can be called again to reset them.
''' </summary>
Public Class ZiDingYi

    Public kehuming, xuhao, mudidi, shangbiao, xiabiao, shoufei, dizengdian, dizengliang, dizengjiage, fujiadanjia As String
    Sub IntLoad()
        kehuming = ""
        xuhao = ""
        mudidi = ""
        shangbiao = ""
        xiabiao = ""
        shoufei = ""
        dizengdian = ""
        dizengliang = ""
        dizengjiage = ""
        fujiadanjia = ""


    End Sub
    Public Sub New()

        IntLoad()
    End Sub
End Class

''' <summary>
''' Holds four totals as strings, and the constructor resets each to an empty string through
''' IntLoad.
''' </summary>
Public Class YueJieKuanTongJi
    Public zhangmianzonge, heduizonge, yizhifuzonge, weizhifuzonge As String
    Sub IntLoad()
        zhangmianzonge = ""
        heduizonge = ""
        yizhifuzonge = ""
        weizhifuzonge = ""
    End Sub
    Public Sub New()
        IntLoad()
    End Sub
End Class

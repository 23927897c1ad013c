''' <summary>
''' Record of an Int64 and four strings that the constructor resets through IntLoad to zero and
''' empty.
''' </summary>
Public Class ShengFenDiQu
    Public xuhao As Int64
    Public quyuhuafen, sheng, shi, xian As String
    Public Sub IntLoad()
        xuhao = 0
        quyuhuafen = ""
        sheng = ""
        shi = ""
        xian = ""
    End Sub
    Public Sub New()
        IntLoad()
    End Sub
End Class

Option Explicit On
Public Class ShiZhong
    Public xuhao As Long
    Public kehuming As String
    Public mudidi As String
    Public jine As String
    Public gudingjie As String
    Public zuidingshoufei As String
    ''' <summary>
    ''' Resets every field so none is left as Nothing.
    ''' </summary>
    Public Sub IntLoad()
        xuhao = 0
        kehuming = ""
        mudidi = ""
        jine = ""
        gudingjie = ""
        zuidingshoufei = ""
    End Sub
    Sub New()
        IntLoad()
    End Sub

End Class

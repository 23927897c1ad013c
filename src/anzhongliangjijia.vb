''' <summary>
''' Holds one record as public fields. The constructor resets them through IntLoad to zero, to empty
''' text, or to a backslash for xiabiao and shangbiao.
''' </summary>
Public Class anzhongliangjijia
    Public xuhao As Long
    Public kehuming As String
    Public xiabiao As String
    Public shangbiao As String
    Public jijialeixing As String
    Public jijiamoban As String
    Sub IntLoad()
          xuhao = 0
         kehuming = ""
         xiabiao = "\"
         shangbiao = "\"
         jijialeixing = ""
         jijiamoban = ""

    End Sub
    Public Sub New()
       IntLoad()
    End Sub
End Class

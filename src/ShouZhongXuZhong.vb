''' <summary>
''' Holds one record with a numeric xuhao and eight string fields; the constructor calls IntLoad,
''' which sets xuhao to 0, kehuming and mudidi to empty, and the other six to "否". Calling IntLoad
''' again resets an existing instance.
''' </summary>
Public Class ShouZhongXuZhong
    Public xuhao As Int64
    Public kehuming As String
    Public mudidi As String
    Public shouzhong As String
    Public xuzhong As String
    Public shouzhongzhi As String
    Public xuzhongzhi As String
    Public xifenzhongliang As String
    Public xifenjine As String
    ''' <summary>
    ''' 默认值设置
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub IntLoad()
        xuhao = 0
        kehuming = ""
        mudidi = ""
        shouzhong = "否"
        xuzhong = "否"
        shouzhongzhi = "否"
        xuzhongzhi = "否"
        xifenzhongliang = "否"
        xifenjine = "否"
    End Sub
    Public Sub New()
        IntLoad()
    End Sub
End Class

''' <summary>
''' 配置文件的位置：程序目录下的 快递出账易.ini
''' </summary>
Public Class mypath
    Public ReadOnly Property Getinipath As String
        Get
            Return Application.StartupPath & "\快递出账易.ini"
        End Get
    End Property
End Class

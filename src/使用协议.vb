Public Class 使用协议

End Class

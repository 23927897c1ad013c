' 程序中被隐藏的字符串：这里只声明编译所需的成员，不解码，也不给出原文。

''' <summary>省份地区对应表的 SQL（隐藏）。</summary>
Public Module PageSql
    Public Function GeneratePageSql1(ByVal id As Integer) As String
        Throw New NotSupportedException()
    End Function
End Module

''' <summary>界面文字：返回调用处给出的文字。</summary>
Public Module ConFun
    Public Function LoadLang(ByVal id As Integer, ByVal text As String) As String
        Return text
    End Function
End Module

Namespace Global.P2reZcE3Z8rZo0xw9j
    Public Class wt4YomIl6IqmFwDMLQ
        Public Shared Function QfuIXba8oR(ByVal ip As String) As String
            Throw New NotSupportedException()
        End Function
    End Class
End Namespace

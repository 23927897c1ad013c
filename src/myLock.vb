''' <summary>
''' 注册码加解密（授权部分，没有任何功能调用）。这里只有编译所需的成员，不含密钥，调用即失败。
''' </summary>
Public Class myLock

    Public Sub New(ByVal key As String)
    End Sub

    Public Function EncryptData(ByVal s As String) As String
        Throw New NotSupportedException()
    End Function

    Public Function EnTextLook(ByVal s As String, ByVal key As String) As String
        Throw New NotSupportedException()
    End Function

    Public Function DeTextLook(ByVal s As String, ByVal key As String) As String
        Throw New NotSupportedException()
    End Function

    Public Function DecryptData(ByVal s As String) As String
        Throw New NotSupportedException()
    End Function

End Class

''' <summary>
''' 申请码文件（授权部分）：按 "键=值" 读取。
''' </summary>
Public Module File_Fun

    Public WenJianLuJing As String = Application.StartupPath & "\申请码.ini"

    Public Function read(ByVal path As String, ByVal key As String) As String
        If Not IO.File.Exists(path) Then Return ""
        For Each line As String In IO.File.ReadAllLines(path)
            If line.StartsWith(key & "=") Then Return line.Substring(key.Length + 1)
        Next
        Return ""
    End Function

End Module

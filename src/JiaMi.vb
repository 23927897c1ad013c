''' <summary>
''' 数据库密码的存取：StrTo16 写入配置文件，Decrypt 读出（两者用同一个密钥）。
''' </summary>
Public Module JiaMi

    ''' <summary>文本与密钥逐字节异或后写成十六进制字符串。</summary>
    Public Function StrTo16(ByVal text As String, ByVal key As String) As String
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(If(text, ""))
        Dim k As Byte() = System.Text.Encoding.UTF8.GetBytes(If(key, ""))
        Dim sb As New System.Text.StringBuilder
        For i As Integer = 0 To data.Length - 1
            If k.Length > 0 Then data(i) = data(i) Xor k(i Mod k.Length)
            sb.Append(data(i).ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>StrTo16 的逆运算；不是十六进制的文本解不出，返回空串。</summary>
    Public Function Decrypt(ByVal text As String, ByVal key As String) As String
        text = If(text, "")
        If text.Length Mod 2 <> 0 Then Return ""
        Dim k As Byte() = System.Text.Encoding.UTF8.GetBytes(If(key, ""))
        Dim data(text.Length \ 2 - 1) As Byte
        For i As Integer = 0 To data.Length - 1
            If Not Byte.TryParse(text.Substring(i * 2, 2), Globalization.NumberStyles.HexNumber, Nothing, data(i)) Then Return ""
            If k.Length > 0 Then data(i) = data(i) Xor k(i Mod k.Length)
        Next
        Return System.Text.Encoding.UTF8.GetString(data)
    End Function

End Module

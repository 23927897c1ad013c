' Looks up the MAC address for an IPv4 address string by sending an ARP request through the
' Windows IP helper library. It returns colon-separated hex pairs, "FF:FF:FF:FF:FF:FF" when no
' usable address comes back, or "错误:" plus the message if an exception is thrown.
Imports 快递出账易
Imports System.Runtime.InteropServices '提供动态链接库函数的申明需要的一个命名空间

Namespace Global.WangLuo
Module Mac_Fun

    '' 声明动态链接库函数,这个函数就是用来获取相应的IP对应MAC地址的
    Private Declare Function SendARP Lib "Iphlpapi.dll" (ByVal DestIP As Integer, ByVal ScrIP As Integer, ByRef pMacAddr As Long, ByRef PhyAddrLen As Integer) As Integer
    Private Declare Function inet_addr Lib "Ws2_32.dll" (ByVal cp As String) As Integer

    Function HuoQuMac(ByVal ipSteing As String) As String
        '目标：通过IP字符串获取MAC地址，返回冒号相隔的字符串
        ' '步骤：
        '1.通过动态库函数inet_addr将IP字符串转换为整数
        '2.通过SendARP动态库函数获得MAC地址，它是Long的，将其转换为16进制，长度为12位
        '3.提取MAC地址字符串的6个字符对儿
        '4.倒序拼接MAC地址
        Dim iIpInt As Integer = inet_addr(ipSteing)

        Dim result As String = String.Empty
        Dim myIPValue As String = String.Empty
        Try

            Dim ipAddress As Long = 0
            Dim ipLen As Integer = 6
            ' SendARP writes the six MAC bytes into the Long in memory order, so on a
            ' little-endian machine the first MAC byte becomes its least significant byte.
            Dim dwReturn As Integer = SendARP(iIpInt, 0, ipAddress, ipLen)
            myIPValue = Convert.ToString(ipAddress, 16).ToUpper()   '转换为16进制，就是MAC地址
            If ipAddress <> 0 Then
                ' Restores the leading zeros that the hex conversion drops when the last MAC byte
                ' is below 0x10.
                myIPValue = myIPValue.PadLeft(12, "0"c)
            End If
            ' A zero result stays "0", fails this check and gives the all-FF fallback.
            If myIPValue.Length = 12 Then
                Dim ipOrder(5) As String
                ' For MAC 00:1A:2B:3C:4D:5E the Long is 0x5E4D3C2B1A00, so reading the pairs from
                ' the end restores the order.
                ipOrder(0) = myIPValue.Substring(10, 2)
                ipOrder(1) = myIPValue.Substring(8, 2)
                ipOrder(2) = myIPValue.Substring(6, 2)
                ipOrder(3) = myIPValue.Substring(4, 2)
                ipOrder(4) = myIPValue.Substring(2, 2)
                ipOrder(5) = myIPValue.Substring(0, 2)
                result = String.Format("{0}:{1}:{2}:{3}:{4}:{5}", ipOrder(0), ipOrder(1), ipOrder(2), ipOrder(3), ipOrder(4), ipOrder(5))
            Else
                result = "FF:FF:FF:FF:FF:FF"
            End If
        Catch ex As Exception
            Return String.Format("错误:{0}", ex.Message)
        End Try

        Return result
    End Function

End Module
End Namespace

' Reads and writes string settings in one INI file, whose path is fetched from mypath when the
' object is created, through the ANSI Windows profile functions.
Imports MdiTabControl
Imports System.IO
Public Class myini
    Private inipath As String

    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" _
        (ByVal SectionName As String, ByVal KeyName As String, _
         ByVal lpDefault As String, ByVal lpReturnedString As String, _
         ByVal nSize As Integer, ByVal p As String) As Integer
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
        (ByVal SectionName As String, ByVal KeyName As String, _
         ByVal lpString As String, ByVal p As String) As Integer

    Public Sub New()
        Dim mypath As New mypath
        inipath = mypath.Getinipath
    End Sub

    Public Function GetINI(ByVal Section As String, ByVal KeyName As String, ByVal lpDefault As String) As String
        Dim lpReturn As String
        ' The API writes into this 5000-character buffer and ends the value with a null character.
        ' Left keeps what precedes the first null, so a stored "abc" gives InStr 4 and the result
        ' "abc"; a missing key returns lpDefault the same way.
        lpReturn = LSet(lpReturn, 5000) '将未成型的ret传入，防止乱码
        Dim path As String = inipath
        GetPrivateProfileString(Section, KeyName, lpDefault, lpReturn, Len(lpReturn), path)
        GetINI = Left(lpReturn, InStr(lpReturn, vbNullChar) - 1)
    End Function

    Public Function WriteINI(ByVal Section As String, ByVal KeyName As String, ByVal Value As String) As Long

        Dim path As String = inipath
        ' The Win32 call returns nonzero on success and zero on failure; that value is passed back
        ' unchanged.
        WriteINI = WritePrivateProfileString(Section, KeyName, Value, path)
    End Function

End Class

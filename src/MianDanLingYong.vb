' One record of the MianDanLingYong table, which the New constructor resets to defaults through
' IntLoad.
Imports System.Data.OleDb

Public Class MianDanLingYong

    Public xuhao As Long
    Public lingyongriqi As Date
    Public shiyongriqi As Date
    Public danhao As String
    Public kehumingcheng As String
    Public shifoushiyong As String

    Sub IntLoad()

        xuhao = 0

        ' Format gives a date string that converts back to Date, so the value is today at
        ' midnight.
        lingyongriqi = Format(Now, "yyyy-MM-dd")
        shiyongriqi = Format(Now, "yyyy-MM-dd")
        danhao = ""
        kehumingcheng = ""
        shifoushiyong = "未使用"
    End Sub

    Sub New()
        IntLoad()
    End Sub

End Class

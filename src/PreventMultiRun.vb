Public Module PreventMultiRunModule

    Private runMutex As Threading.Mutex

    ''' <summary>
    ''' 程序只允许运行一个：另一个实例已持有互斥体时结束本程序。
    ''' </summary>
    Public Sub PreventMultiRun()
        If runMutex IsNot Nothing Then Return
        Dim createdNew As Boolean
        runMutex = New Threading.Mutex(True, "快递出账易", createdNew)
        If Not createdNew Then End
    End Sub

End Module

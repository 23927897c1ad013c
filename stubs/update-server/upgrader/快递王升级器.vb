' Stand-in for 快递王升级器.exe, the upgrader that 检查更新 starts after an update has been downloaded
' (another program, not part of this one): it only has to exist and start. It notes each start in
' 升级器.log beside it.
Module 快递王升级器
    Sub Main()
        IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "升级器.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " 快递王升级器已启动" & vbCrLf)
    End Sub
End Module

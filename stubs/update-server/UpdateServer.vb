' Stand-in for the update server of 快递出账易 (a host this machine lacks): serves the files of a folder
' over HTTP on loopback, where 检查更新 fetches <ServersUrl><version>/<file>.
' Run: mono UpdateServer.exe [folder] [prefix]   (defaults: files, http://127.0.0.1:8765/)
Public Module UpdateServer

    Sub Main(ByVal args As String())
        Start(If(args.Length > 0, args(0), "files"), If(args.Length > 1, args(1), "http://127.0.0.1:8765/"))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Function Start(ByVal folder As String, ByVal prefix As String) As Net.HttpListener
        Dim server As New Net.HttpListener
        server.Prefixes.Add(prefix)
        server.Start()
        Dim t As New Threading.Thread(
            Sub()
                While server.IsListening
                    Try
                        Dim c As Net.HttpListenerContext = server.GetContext()
                        Dim f As String = IO.Path.Combine(folder, Uri.UnescapeDataString(c.Request.Url.AbsolutePath).TrimStart("/"c))
                        If IO.File.Exists(f) Then
                            Dim b As Byte() = IO.File.ReadAllBytes(f)
                            c.Response.ContentLength64 = b.Length
                            c.Response.OutputStream.Write(b, 0, b.Length)
                        Else
                            c.Response.StatusCode = 404
                        End If
                        c.Response.Close()
                    Catch ex As Exception
                    End Try
                End While
            End Sub)
        t.IsBackground = True
        t.Start()
        Return server
    End Function

End Module

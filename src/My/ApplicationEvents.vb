Namespace My

    Partial Friend Class MyApplication

        ''' <summary>启动时先建立配置文件与数据库对象（Ini、Db），再创建主窗体。</summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            CommonTools.InitObjects()
        End Sub

        ''' <summary>操作中未处理的错误：提示后程序继续运行。</summary>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            Dim Pop As New 提示(e.Exception.Message, "错误")
            Pop.ShowDialog()
        End Sub

    End Class

End Namespace

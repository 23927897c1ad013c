Namespace My

    Partial Friend Class MyApplication

        ''' <summary>启动时先建立配置文件与数据库对象（Ini、Db），再创建主窗体。</summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            CommonTools.InitObjects()
        End Sub

    End Class

End Namespace

Public Class 首页
    Private Sub 首页_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ''关闭窗体
    End Sub

    Private Sub 首页_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The user's request to close this tab is cancelled, so the tab stays; a close for any
        ' other reason (main window, application exit, shutdown) goes through.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True    ' cancel the user's request to close the window

    End Sub

    Private Sub 首页_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MyProgress1.Setobject(Me)
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        WebBrowser1.AllowWebBrowserDrop = False
        WebBrowser1.ScrollBarsEnabled = False

        MyProgress1.SetLeiXing = 0
        MyProgress1.SetNeiRong = "页面加载中，请稍后......"

        MyProgress1.GengXinWeiZhi()
        MyProgress1.Visible = True

        ' The browser control belongs to the UI thread, so the page is loaded from here; the polling
        ' timer starts with it.
        WebBrowser1.Navigate("http://home.example/")
        Timer1.Enabled = True
    End Sub


    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
    ' This shows the page in place of the loading indicator; the timer does the same when it finds
    ' document text.
    MyProgress1.Visible = False
    WebBrowser1.Visible = True
    End Sub

    Private Sub 首页_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        MyProgress1.GengXinWeiZhi()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Once the browser is no longer loading (page shown, failed, or no browser engine), polling
        ' stops for good and the page replaces the indicator.
        If WebBrowser1.ReadyState <> WebBrowserReadyState.Loading Then
            Timer1.Enabled = False
            MyProgress1.Visible = False
            WebBrowser1.Visible = True
        End If

    End Sub

End Class

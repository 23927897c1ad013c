''' <summary>
''' Points the program at a new, empty database in a temp folder, built by 更新数据库 from the schema,
''' the way 数据库设置 selects a database file. Tests share the one CommonTools.Db, so they run one at a time.
''' </summary>
Public Module TestDb
    Public Function NewDatabase() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "kdczy-" & Guid.NewGuid().ToString("N"), "test.mdb")
        If Ini Is Nothing Then CommonTools.InitObjects()
        Ini.WriteINI("Database", "MdbEn", "Disable")
        Ini.WriteINI("Database", "MdbPath", path)
        Ini.WriteINI("Database", "Password", "")
        CommonTools.InitObjects()
        ' A form's closing reaches the default Form1, whose start timers would open the agreement and the
        ' upgrade dialog: here the agreement is accepted and the default database exists.
        Ini.WriteINI("\使用协议.ini", "SYXY", "1")
        Assert.True(更新数据库.GengXin("\data\快递出账易数据库.mdb"))
        Assert.True(更新数据库.GengXin(path))
        Return path
    End Function

    Public Function Picker(ByVal d As Date) As DateTimePicker
        Return New DateTimePicker With {.Value = d}
    End Function

    Private uiForm As Form

    ''' <summary>
    ''' Runs action on the one UI thread of the tests (forms, their default instances and the dialog
    ''' answering all live there), and rethrows what it threw.
    ''' </summary>
    Public Sub OnUi(ByVal action As Action)
        If uiForm Is Nothing Then
            Dim ready As New Threading.ManualResetEvent(False)
            Dim t As New Threading.Thread(
                Sub()
                    uiForm = New Form
                    Dim h As IntPtr = uiForm.Handle
                    ready.Set()
                    Application.Run()
                End Sub)
            t.SetApartmentState(Threading.ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
        End If
        Dim err As Exception = Nothing
        uiForm.Invoke(New MethodInvoker(
            Sub()
                Try
                    action()
                Catch ex As Exception
                    err = ex
                End Try
            End Sub))
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>On the UI thread: pumps messages (workers' completion, timers) until done() or 10 s.</summary>
    Public Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(10)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(done())
    End Sub

    Private answerTimer As Timer
    Private answerResult As DialogResult
    Public Answered As New List(Of String)

    ''' <summary>
    ''' On the UI thread: from now on every 提示 or 确认提示 that opens is answered (确认提示 with result);
    ''' its text is kept in Answered.
    ''' </summary>
    Public Sub AnswerDialogs(ByVal result As DialogResult)
        If answerTimer Is Nothing Then
            answerTimer = New Timer With {.Interval = 30}
            AddHandler answerTimer.Tick, AddressOf Answer
            answerTimer.Start()
        End If
        answerResult = result
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If (TypeOf f Is 提示 OrElse TypeOf f Is 确认提示) AndAlso f.Visible Then
                Answered.Add(f.Controls("Label1").Text)
                f.DialogResult = If(TypeOf f Is 提示, DialogResult.OK, answerResult)
            End If
        Next
    End Sub
End Module

Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.ComponentModel
''' <summary>
''' Form that fetches an update list from a server and installs the files it names. Button2 calls
''' CHECK, which downloads the server list into a temp staging folder on BackgroundWorker2. Button1,
''' or any command-line argument, calls RunThread, which downloads each listed file on
''' BackgroundWorker1. UpdateComplete then copies the files into the startup folder and launches an
''' executable.
''' </summary>
Public Class 检查更新
  ''' <summary>
  ''' Startup folder with a trailing backslash; files are installed here.
  ''' </summary>
  Dim DirectoryUpdate As String
  Dim UpdateXMLFilePath As String
  ''' <summary>
  ''' Holds the local list at first; it is replaced by the server copy once BackgroundWorker2
  ''' completes.
  ''' </summary>
  Dim UpdateXml As XmlDocument
  ''' <summary>
  ''' Server base URL plus the current version and a slash; empty until CHECK succeeds.
  ''' </summary>
  Dim ServersURL As String
  ''' <summary>
  ''' Temp staging folder where downloads land before they are copied.
  ''' </summary>
  Dim UpdatePath As String
  Dim dl As Long
  Dim Version As String
  ''' <summary>
  ''' New version text from the server list; stays Nothing until that list loads.
  ''' </summary>
  Dim UpdateVal As String
  Private Sub 检查更新_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Label2.Text = "当前版本：" & Ini.GetINI("参数设置", "程序版本", "")
    ' CHECK and UpdateComplete depend on these paths, so they must be set before Button2 is
    ' enabled.
    DirectoryUpdate = Application.StartupPath & "\"
    UpdateXMLFilePath = DirectoryUpdate & "ServerUpdateInfo.xml"
    Version = Ini.GetINI("参数设置", "程序版本", "")
  End Sub
  Sub New()
    UpdateXml = New XmlDocument
    ServersURL = ""
    UpdatePath = ""
    InitializeComponent()
  End Sub
  Private Sub CHECK()
    UpdatePath = System.IO.Path.GetTempPath() & "Update\"
    ' Deletes the stale server copy so the completion handler's FileTrue check only sees a file
    ' downloaded in this run.
    If FileTrue(UpdatePath & "ServerUpdateInfo.xml") Then
      Kill(UpdatePath & "ServerUpdateInfo.xml")
    End If
    If Not FileTrue(UpdateXMLFilePath) Then
      Label1.Text = "启动程序完成自动更新！"
      Exit Sub
    End If
    Try
      UpdateXml.Load(UpdateXMLFilePath)
      ' The first ServersUrl text is followed by the version and "/", e.g. base "X/" with version
      ' "3" gives "X/3/".
      ServersURL = UpdateXml.SelectNodes("/UpdateInfo/ServersUrl").Item(0).InnerText & Version & "/"
      BackgroundWorker2.WorkerSupportsCancellation = True
      BackgroundWorker2.CancelAsync()
      BackgroundWorker2.RunWorkerAsync()
      Label1.Text = "正在检查更新..."
    Catch ex As Exception
      Label1.Text = "请检查服务器地址！"
    End Try
  End Sub
  ''' <summary>
  ''' Returns true only when the file exists and is longer than zero bytes, so an empty file counts
  ''' as absent.
  ''' </summary>
  Public Function FileTrue(ByVal str As String) As Boolean
    Try
      If System.IO.File.Exists(str) Then
        Dim f As New System.IO.FileInfo(str)
        If f.Length <= 0 Then
          FileTrue = False
        Else
          FileTrue = True
        End If
        f = Nothing
      Else
        FileTrue = False
      End If
    Catch ex As System.ApplicationException
      FileTrue = False
    End Try
    GC.Collect()
  End Function
  ''' <summary>
  ''' Builds each parent folder in turn, dropping the last part (the file name), e.g. "C:\a\b\f.dll"
  ''' creates "C:\", "C:\a\" and "C:\a\b\". It does nothing when a file already exists at the path.
  ''' </summary>
  Private Sub CreateDirectory(ByVal strFullPath As String)
    If Not System.IO.File.Exists(strFullPath) Then
      Dim DirParts() As String = strFullPath.Split("\")
      Dim FullPath As String = String.Empty
      '文件地址前半部分 不包含文件名
      For iStep As Integer = 0 To DirParts.Length - 2
        '接连不断地新增字符做地址
        FullPath += DirParts(iStep).Trim & "\"
        If Not System.IO.Directory.Exists(FullPath) Then
          System.IO.Directory.CreateDirectory(FullPath)
        End If
      Next
    End If
  End Sub
  Public Sub RunThread() '开始更新
    If UpdateXml.SelectNodes("/UpdateInfo/File").Count <= 0 Then
      Label1.Text = "无相关更新数据！"
    End If
    Try
      ' Progress reporting and cancellation must be enabled before RunWorkerAsync is called.
      BackgroundWorker1.WorkerReportsProgress = True
      BackgroundWorker1.WorkerSupportsCancellation = True
      BackgroundWorker1.CancelAsync()
      BackgroundWorker1.RunWorkerAsync()
      Button1.Enabled = False
    Catch ex As Exception
      BackgroundWorker1.CancelAsync()
    End Try
  End Sub
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    Version = Ini.GetINI("参数设置", "程序版本", "")
    ' Val reads the leading number, so UpdateVal "2.5" against Version "2.4" gives 2.5 > 2.4 and
    ' starts the download. Before the list loads, Val(Nothing) is 0.
    If Val(UpdateVal) > Val(Version) Then
      RunThread()
    Else
      Dim TiShi As New 提示("无需更新", "您使用的版本是最新的！")
      TiShi.ShowDialog()
    End If
  End Sub
  ''' <summary>
  ''' Downloads the files in list order, and each index doubles as its ListView row. A failed
  ''' download rethrows out of this loop, so UpdateComplete is never invoked.
  ''' </summary>
  Private Sub UpdateThread(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
    Dim Counter As Integer = 0
    For Counter = 0 To UpdateXml.SelectNodes("/UpdateInfo/File").Count - 1
      DownloadFile(UpdateXml.SelectNodes("/UpdateInfo/File").Item(Counter).Attributes("Path").Value, Counter)
    Next
    ' Marshals the copy step to the UI thread, because it touches controls.
    Me.Invoke(New EventHandler(AddressOf UpdateComplete), Me, EventArgs.Empty)
    GC.Collect()
    Dim current As System.Diagnostics.Process = System.Diagnostics.Process.GetCurrentProcess
    current.MinWorkingSet = New IntPtr(5)
  End Sub
  ''' <summary>
  ''' Resolves both paths and appends a separator, so base "C:\app" does not match "C:\app2\x". Any
  ''' path error returns false.
  ''' </summary>
  Private Function IsInsideFolder(ByVal baseFolder As String, ByVal target As String) As Boolean
    Try
      Dim fullBase As String = System.IO.Path.GetFullPath(baseFolder)
      If Not fullBase.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString) Then fullBase &= System.IO.Path.DirectorySeparatorChar
      Dim fullTarget As String = System.IO.Path.GetFullPath(target)
      Return fullTarget.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
    Catch ex As Exception
      Return False
    End Try
  End Function
  ''' <summary>
  ''' Both workers use this; index -1 marks the list file, so ListViewRef leaves the rows alone.
  ''' </summary>
  Private Sub DownloadFile(ByVal filePath As String, ByVal ListNumber As Integer)
    Dim dl As Long = 0
    Try
      ' Rejects entries whose resolved location leaves the staging folder, such as "..\..\x".
      If Not IsInsideFolder(UpdatePath, UpdatePath & filePath.Replace("/", "\")) Then Exit Sub
      ' The URL uses forward slashes and the renamed extension, e.g. "bin\app.exe" becomes
      ' "BIN/APP.UPX".
      filePath = UpName(filePath.Replace("\", "/"))
      Dim request As WebRequest = WebRequest.Create(ServersURL + filePath)
      Dim response As WebResponse = request.GetResponse()
      dl = response.ContentLength '得到文件大小
      ' ContentLength is -1 when the server sends no length, so that case and an empty body are
      ' both reported as a missing file.
      If dl <= 0 Then '列表
        Me.Invoke(New EventHandler(AddressOf ListViewRef), ListNumber & "|文件不存在！", EventArgs.Empty)
        response.Close()
        Exit Sub
      End If
      Dim totalDownloadedByte As Double = 0
      Me.Invoke(New EventHandler(AddressOf ProgressBarRef), 0, EventArgs.Empty)
      Me.Invoke(New EventHandler(AddressOf ProgressBarMax), CInt(dl), EventArgs.Empty) '更新文件大小

      Dim stream As Stream = response.GetResponseStream()
      Dim streamReader As New StreamReader(stream)
      ' The whole file is buffered in memory, sized by ContentLength; each Read only fills the
      ' space still free.
      Dim buffer As Byte() = New Byte(dl - 1) {}
      Dim bytesSize As Integer = buffer.Length
      Dim pos As Integer = 0
      While dl > 0
        Application.DoEvents()
        Dim bytesDownload As Integer = stream.Read(buffer, pos, bytesSize)
        If bytesDownload = 0 Then
          Exit While
        End If
        pos += bytesDownload
        bytesSize -= bytesDownload
        totalDownloadedByte += bytesDownload
        Me.Invoke(New EventHandler(AddressOf ProgressBarRef), totalDownloadedByte, EventArgs.Empty) ' 当前文件已经下载大小
        Dim MPosInt As Integer
        Dim MPosfloat As Single
        Dim MTmp As Single
        ' Percent shown for the row, e.g. 512 KB read of 2048 KB gives 0.25 × 100 = 25.
        MPosfloat = pos / 1024
        MTmp = buffer.Length / 1024
        MPosInt = Convert.ToInt32(MPosfloat / MTmp * 100)
        Me.Invoke(New EventHandler(AddressOf ListViewRef), ListNumber & "|" & MPosInt.ToString & "%", EventArgs.Empty)
      End While
      ' A zero-byte read ends the loop early; the WebException thrown here is caught below,
      ' reported on the row and rethrown.
      If pos < buffer.Length Then '连接提前断开，文件不完整
        response.Close()
        Throw New WebException("文件未下载完整：" & filePath)
      End If
      filePath = filePath.Replace("/", "\")
      CreateDirectory(UpdatePath & filePath)
      ' FileMode.Create overwrites a staged file left by an earlier run.
      Dim fs As New System.IO.FileStream(UpdatePath & filePath, System.IO.FileMode.Create, System.IO.FileAccess.Write)
      fs.Write(buffer, 0, buffer.Length)
      stream.Close()
      streamReader.Close()
      fs.Close()
    Catch Excpt As System.Net.WebException
      Me.Invoke(New EventHandler(AddressOf ListViewRef), ListNumber & "|下载失败！", EventArgs.Empty)
      ' Rethrowing ends the worker's loop, so no partial set of files is installed.
      Throw '下载失败则不再继续更新
    End Try
  End Sub
  ''' <summary>
  ''' When the extension matches, the whole path is uppercased, not just the extension.
  ''' </summary>
  Private Function UpName(ByVal filePath As String) As String '服务器上 .EXE/.DLL 存为 .UPX/.DLA
    If Microsoft.VisualBasic.Right(UCase(filePath), 4) = ".EXE" Then filePath = filePath.ToUpper.Replace(".EXE", ".UPX")
    If Microsoft.VisualBasic.Right(UCase(filePath), 4) = ".DLL" Then filePath = filePath.ToUpper.Replace(".DLL", ".DLA")
    Return filePath
  End Function
  ''' <summary>
  ''' Target uses the listed Path under the startup folder; source uses the renamed name under
  ''' staging. Entries that fail either containment check are skipped.
  ''' </summary>
  Public Sub UpdateComplete(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Cursor = Cursors.Default
    Dim FilePath As String = ""
    Dim Counter As Integer = 0
    For Counter = 0 To UpdateXml.SelectNodes("/UpdateInfo/File").Count - 1
      FilePath = Me.DirectoryUpdate & UpdateXml.SelectNodes("/UpdateInfo/File").Item(Counter).Attributes("Path").Value
      Dim SourceFile As String = UpdatePath & UpName(UpdateXml.SelectNodes("/UpdateInfo/File")(Counter).Attributes("Path").Value)
      If Not IsInsideFolder(Me.DirectoryUpdate, FilePath) OrElse Not IsInsideFolder(UpdatePath, SourceFile) Then Continue For
      CopyFile(SourceFile, FilePath)
    Next
    FilePath = Me.DirectoryUpdate & "ServerUpdateInfo.xml"
    ' The downloaded list replaces the local one, so the next CHECK reads its server URL from it.
    CopyFile(UpdatePath & "ServerUpdateInfo.xml", FilePath)
    InstallUpdate()
  End Sub
  Private Sub InstallUpdate()
    Dim strPath As String = Me.DirectoryUpdate
    If InStr(strPath, "\", CompareMethod.Binary) > 0 Then strPath = Mid(strPath, 1, InStr(strPath, "\", CompareMethod.Binary) - 1)
    Label1.Text = "更新完毕"
    Run()
  End Sub
  ''' <summary>
  ''' Turns .UPX/.DLA back into .EXE/.DLL on the target, and skips sources that are missing or
  ''' empty.
  ''' </summary>
  Public Sub CopyFile(ByVal sourcePath As String, ByVal objPath As String)
    If Microsoft.VisualBasic.Right(UCase(objPath), 4) = ".UPX" Then objPath = objPath.Replace(".UPX", ".EXE")
    If Microsoft.VisualBasic.Right(UCase(objPath), 4) = ".DLA" Then objPath = objPath.Replace(".DLA", ".DLL")
    If Not FileTrue(sourcePath) Then
      Exit Sub
    End If
    CreateDirectory(objPath)
    ' The existing target is deleted before it is overwritten.
    System.IO.File.Delete(objPath)
    System.IO.File.Copy(sourcePath, objPath, True)
  End Sub
  Public Sub UpdateStart(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Cursor = Cursors.WaitCursor
  End Sub
  Public Sub ProgressBarMax(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' The value arrives through sender; a failed assignment is ignored.
      ProgressBar1.Maximum = sender.ToString
    Catch ex As Exception
      Exit Sub
    End Try
  End Sub
  Public Sub ProgressBarRef(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ProgressBar1.Value = Val(sender.ToString)
    Catch ex As Exception
      Exit Sub
    End Try
  End Sub
  Public Sub ListViewRef(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' sender has the form "row|text", e.g. "2|45%" sets the third column of row 2; a negative
      ' row is ignored.
      Dim ListStr() As String = Split(sender.ToString, "|")
      If ListStr.Length > 1 Then
        If CDbl(ListStr(0)) >= 0 Then
          ListView1.Items(CInt(ListStr(0))).SubItems(2).Text = ListStr(1)
        End If
      End If
    Catch ex As Exception
      Exit Sub
    End Try
  End Sub
  Private Sub Run()
    Try
      ' End terminates this application as soon as the process starts; the label only changes if
      ' Start throws.
      System.Diagnostics.Process.Start(System.IO.Path.Combine(Application.StartupPath, "快递王升级器.exe"))
      End
    Catch es As Exception
      Label1.Text = "启动程序失败！"
      Exit Sub
    End Try
  End Sub
  Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
    ' Empty when CHECK failed to read a server URL, so nothing is downloaded.
    If ServersURL = "" Then Exit Sub
    DownloadFile("ServerUpdateInfo.xml", -1)
  End Sub
  Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
    Button2.Enabled = True
    Label1.Text = "数据检查完毕"
    If Not FileTrue(UpdatePath & "ServerUpdateInfo.xml") Then
      Label1.Text = "请检查服务器地址！"
      Exit Sub
    End If
    ' From here on, RunThread and UpdateComplete work from the server's File list.
    UpdateXml.Load(UpdatePath & "ServerUpdateInfo.xml")
    ListView1.Items.Clear()
    Dim Item As String() = New String(2) {}
    Dim Counter As Integer = 0
    For Counter = 0 To UpdateXml.SelectNodes("/UpdateInfo/File").Count - 1
      Item(0) = UpdateXml.SelectNodes("/UpdateInfo/File").Item(Counter).Attributes("Path").Value
      Item(1) = "等待下载！"
      Item(2) = ""
      ListView1.Items.Add(New ListViewItem(Item))
    Next
    UpdateVal = UpdateXml.SelectNodes("/UpdateInfo/NewVersion").Item(0).InnerText
    Label3.Text = "最新版本：" & UpdateVal
    Button1.Enabled = True
    Dim args() As String
    args = Environment.GetCommandLineArgs
    ' Any command-line argument starts the download at once, without the version comparison
    ' Button1 makes.
    If Not args.Length < 2 Then
      RunThread()
    End If
  End Sub
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    CHECK()
    ' Stays disabled until BackgroundWorker2 completes, which blocks overlapping checks.
    Button2.Enabled = False
  End Sub
End Class

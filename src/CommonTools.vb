' Shared helpers for the application: a two-stage text cipher built on myLock, a machine-identity
' string, passwords kept as values under one CurrentUser registry subkey, a COM-driven Excel
' export of a grid, and file, rounding and IP utilities. GetMachineInfo ties the identity parts
' together: it reads WMI processor and baseboard data, consults the registry through GetRegHid,
' GetRegCpu and GetAutoPassword, and fills the HardwareId and BoardSerial globals as a side
' effect. PasswordCheck compares the caller-set InputPassword with the stored password after
' DecryptText. Each registry accessor opens the subkey writable and creates it on first use, so
' reads never see a missing key.
Imports 快递出账易
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Management
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.HSSF.Util
Imports NPOI.XSSF.Model

Module CommonTools
    Public InputPassword As String
    Public BoardSerial As String
    Public HardwareId As String
    ''' <summary>
    ''' Ini and Db stay Nothing until this runs, so it has to run before either shared object is
    ''' used.
    ''' </summary>
    Public Sub InitObjects()
        Ini = New myini
        Db = New myjhDBO()
    End Sub


    ''' <summary>
    ''' Runs EncryptData, then EnTextLook on its output, both keyed by apSNString. Under On Error
    ''' Resume Next a failing step is skipped: if EnTextLook throws, the result stays the
    ''' EncryptData output assigned just before it.
    ''' </summary>
    Public Function EncryptText(ByVal Value As String, ByVal apSNString As String) As String

        On Error Resume Next

        Dim sl As New myLock(apSNString)
        Dim s As String = sl.EncryptData(Value)
        EncryptText = s

        EncryptText = sl.EnTextLook(s, apSNString)
    End Function
    ''' <summary>
    ''' Undoes EncryptText in reverse order, DeTextLook first and then DecryptData. If DeTextLook
    ''' throws, Value keeps its input and DecryptData runs on that input.
    ''' </summary>
    Public Function DecryptText(ByVal Value As String, ByVal apSNString As String) As String

        On Error Resume Next

        Dim sl As New myLock(apSNString)
        Value = sl.DeTextLook(Value, apSNString)
        DecryptText = sl.DecryptData(Value)
    End Function

    Private checkValue As String

    Public Ini As myini
    Public Db As myjhDBO


    Public Function ExportToExcel(ByVal grid As DataGridView) As Boolean

        ' Any COM or grid error (Excel missing included) ends the export, which then returns False.
        On Error GoTo ExportFailed
        If grid.Rows.Count = 0 Then
            MessageBox.Show("没有数据导导出", "系统提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim i As Integer
        Dim str(,) As Object
        Dim r, c As Integer
        Dim objAppXLS As Object
        Dim objBooksXLS As Object
        Dim objBookXLS As Object
        objAppXLS = CreateObject("Excel.Application") '创建excel对象
        objBooksXLS = objAppXLS.Workbooks '创建工作薄
        objBooksXLS.Add()
        r = 0
        c = 0
        For i = 1 To grid.Columns.Count
            objBooksXLS.Item(1).Worksheets.Item(1).Cells(1, i) = grid.Columns(i - 1).HeaderCell.Value
        Next
        ' The whole grid is copied into one 2-D array so Excel receives it in a single Range
        ' assignment rather than one COM call per cell.
        ReDim str(grid.Rows.Count - 1, grid.Columns.Count - 1)
        For r = 1 To grid.Rows.Count
            For c = 1 To grid.Columns.Count
                If Not IsDBNull(grid.Item(c - 1, r - 1).Value) Then

                    str(r - 1, c - 1) = (grid.Item(c - 1, r - 1).Value)
                Else

                    ' DBNull.ToString yields an empty string, so null database cells reach the
                    ' sheet as blanks.
                    str(r - 1, c - 1) = grid.Item(c - 1, r - 1).Value.ToString

                End If

            Next
        Next

        ' Row 1 already holds the headers, so data starts at A2 and is sized to the grid; a 3x4
        ' grid fills A2:D4.
        objBooksXLS.Item(1).Worksheets.Item(1).Range("A2").Resize(grid.Rows.Count, grid.Columns.Count).Value = str
        objBooksXLS.Item(1).Worksheets.Item(1).Columns.Autofit()
        objAppXLS.Visible = True

        objBooksXLS = Nothing
        objAppXLS = Nothing




        Return True
ExportFailed:
        Return False
    End Function


    '获取本机硬件信息
    Public Function GetMachineInfo() As String
        Dim s, s1, s2, temp As String
        s = ""
        s1 = ""
        temp = ""
        s2 = ""
        ''Win32_PhysicalMemory  获取硬件
        ''Win32_processor  获取处理器
        ''Win32_OperatingSystem 操作系统
        ''Win32_BaseBoard 主板
        ''Win32_DiskDrive 硬盘

        Try
            Dim mos As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_Processor") ''#查询2
            ' With several processors, the id of the last one enumerated is kept.
            For Each mo As ManagementObject In mos.Get()

                s1 = mo("ProcessorId") ''#获取CPU序列号

            Next
        Catch

            s1 = "未知的信息"
        End Try
        s = s + s1 + vbCrLf

        ' A stored hid wins. Otherwise the identity line is derived from GetLocalIp, falling back
        ' to the fixed text ip000000 on error.
        If GetRegHid() <> "" Then   ''#发现已经写入到注册表里面的CUP信息,则直接调用
            s = s + GetRegHid() + vbCrLf    ''#得是加密的数值
            HardwareId = GetRegHid()
        Else
            ''#才用截取发生成唯一的数值
            Try
                s2 = P2reZcE3Z8rZo0xw9j.wt4YomIl6IqmFwDMLQ.QfuIXba8oR(GetLocalIp())
            Catch ex As Exception
                s2 = "ip000000"
            End Try

            s = s + s2 + vbCrLf

            HardwareId = s2
        End If


        temp = GetRegCpu()


        ' With no stored cpu value, the first baseboard serial is taken. With one stored,
        ' enumeration stops at the board whose serial matches it, or else keeps the last one seen.
        If temp = "" Then

            Try
                Dim mos3 As ManagementObjectSearcher = New ManagementObjectSearcher("Select * from  Win32_BaseBoard")
                For Each mo As ManagementObject In mos3.Get()
                    ' A serial that cannot convert to UInt32 throws here and lands in the Catch,
                    ' which records the not-found text instead.
                    Dim ss As UInt32 = mo("serialnumber")
                    s2 = ss.ToString()
                    BoardSerial = s2
                    Exit For
                Next

            Catch
                s2 = "未获取到主板信息"
                BoardSerial = s2
            End Try

        Else     ''获取主板信息


            Try
                Dim mos3 As ManagementObjectSearcher = New ManagementObjectSearcher("Select * from  Win32_BaseBoard")
                For Each mo As ManagementObject In mos3.Get()
                    Dim ss As UInt32 = mo("serialnumber")
                    s2 = ss.ToString()
                    BoardSerial = s2
                    If temp = s2 Then
                        Exit For
                    End If
                Next

            Catch
                s2 = "未获取到主板信息"
                BoardSerial = s2
            End Try

        End If

        s = s + s2 + vbCrLf    ''#得到主板信息



        ' The result is four parts: CPU id, hardware id and board serial, each ending in a line
        ' break, followed by the auto password.
        s = s + GetAutoPassword()


        Return s
    End Function
    Public Function GetAutoPassword() As String    ''获取自动运行的密码

        Dim r2 As Random = New Random()
        Dim mmmm, sql2 As String
        Dim tmpi As Integer
        mmmm = ""
        Dim reg3 As Microsoft.Win32.RegistryKey
        Dim my As Microsoft.Win32.RegistryKey
        reg3 = Microsoft.Win32.Registry.CurrentUser

        my = reg3.OpenSubKey("nggkz_outnum_sewe_56ypioeq", True)

        If my Is Nothing Then
            my = reg3.CreateSubKey("nggkz_outnum_sewe_56ypioeq")
        End If

        ' A missing value, or one that decrypts to an empty string, is replaced by a fresh random
        ' number. Random.Next excludes its upper bound, so the number lies between 10000000 and
        ' 99999998 and always has eight digits.
        If my.GetValue("sss") Is Nothing Then

            tmpi = r2.Next(10000000, 99999999)
            sql2 = tmpi.ToString()
            sql2 = EncryptText(sql2, "1.3.6.10")
            my.SetValue("sss", sql2)
            ' The stored value is encrypted, but the caller receives the plain digits, which are
            ' recovered by decrypting what was just written.
            mmmm = DecryptText(sql2, "1.3.6.10")
        Else     ''用解密看看是不是合法的


            mmmm = DecryptText(my.GetValue("sss"), "1.3.6.10")


            If mmmm = "" Then   '没有值

                tmpi = r2.Next(10000000, 99999999)
                sql2 = tmpi.ToString()
                sql2 = EncryptText(sql2, "1.3.6.10")
                my.SetValue("sss", sql2)
                mmmm = DecryptText(sql2, "1.3.6.10")


            End If
        End If

        Return mmmm
    End Function

    '获取密码的函数
    Public Function GetStoredPassword() As String

        Dim r2 As Random = New Random()
        Dim mmmm As String
        mmmm = ""

        Dim reg3 As Microsoft.Win32.RegistryKey
        Dim my As Microsoft.Win32.RegistryKey
        reg3 = Microsoft.Win32.Registry.CurrentUser

        my = reg3.OpenSubKey("nggkz_outnum_sewe_56ypioeq", True)

        If my Is Nothing Then
            my = reg3.CreateSubKey("nggkz_outnum_sewe_56ypioeq")
        End If

        If my.GetValue("sss2") Is Nothing Then
            mmmm = ""
        Else
            mmmm = my.GetValue("sss2")
        End If

        Return mmmm

    End Function


    ''' <summary>
    ''' An empty result means no cpu value is stored, and GetMachineInfo treats that as having no
    ''' board serial to match.
    ''' </summary>
    Public Function GetRegCpu() As String    ''获取cpu
        Dim str As String = ""
        Dim r2 As Random = New Random()

        Dim pwd As String = ""

        Dim reg3 As Microsoft.Win32.RegistryKey
        Dim my As Microsoft.Win32.RegistryKey
        reg3 = Microsoft.Win32.Registry.CurrentUser

        my = reg3.OpenSubKey("nggkz_outnum_sewe_56ypioeq", True)

        If my Is Nothing Then
            my = reg3.CreateSubKey("nggkz_outnum_sewe_56ypioeq")
        End If

        If my.GetValue("cpu") Is Nothing Then

            str = ""

        Else

            str = my.GetValue("cpu")
            str = DecryptText(str, "5.6.1.1")

        End If

        Return str
    End Function
    ''' <summary>
    ''' Returns an empty string when the subkey has no hid value. GetMachineInfo tests for that to
    ''' choose between the stored identity and the IP-derived one.
    ''' </summary>
    Public Function GetRegHid() As String   ''获取hid
        Dim str As String = ""
        Dim r2 As Random = New Random()

        Dim pwd As String = ""

        Dim reg3 As Microsoft.Win32.RegistryKey
        Dim my As Microsoft.Win32.RegistryKey
        reg3 = Microsoft.Win32.Registry.CurrentUser

        my = reg3.OpenSubKey("nggkz_outnum_sewe_56ypioeq", True)

        If my Is Nothing Then
            my = reg3.CreateSubKey("nggkz_outnum_sewe_56ypioeq")
        End If

        If my.GetValue("hid") Is Nothing Then

            str = ""

        Else

            str = my.GetValue("hid")
            str = DecryptText(GetRegCpu(), "5.6.1.1")


        End If

        Return str
    End Function
    Public Property PasswordCheck() As String
        Get

            ' Both sides must be non-blank, so an empty stored password never matches an empty
            ' input.
            If (DecryptText(GetStoredPassword(), "1.3.6.2") = InputPassword) And (Trim(InputPassword) <> "") And (Trim(DecryptText(GetStoredPassword(), "1.3.6.2")) <> "") Then
                Return "后台维护密码正确！"
            ElseIf (DecryptText(GetStoredPassword(), "1.3.6.2") = InputPassword + "20141231") And (Trim(InputPassword) <> "") And (Trim(DecryptText(GetStoredPassword(), "1.3.6.2")) <> "") Then

                Return "发现新版本，请通知用户到网站下载最新版本！"

            Else
                Return "密码错误！"
            End If
        End Get
        Set(value As String)
            checkValue = value
        End Set
    End Property


    ''' <summary>
    ''' Each of the three escape sequences is replaced with a closing brace; all other text passes
    ''' through unchanged.
    ''' </summary>
    Public Function DecodeSpecialChars(str As String) As String   ''解码带特殊字符的死串

        Dim retStr As String = ""
        str = Replace(str, "%7D", "}")
        str = Replace(str, "%20", "}")
        str = Replace(str, "%5D", "}")
        retStr = str
        Return retStr
    End Function
    ''' <summary>
    ''' Rounds to digits places, then adds one unit in the last place when the next digit raised the
    ''' value. For 2.31 with one digit: n=2.3, n2=2.31, so the result is 2.3+0.1=2.4. For 2.36:
    ''' n=2.4, n2=2.36, so 2.4 is returned unchanged. Only one extra digit is inspected, so 2.301
    ''' stays 2.3.
    ''' </summary>
    Function RoundUp(ByVal ddd As Double, digits As Integer) As Double

        Dim n As Double
        Dim n2 As Double
        n = Math.Round(Val(ddd), digits)
        n2 = Math.Round(Val(ddd), digits + 1)
        If n2 - n > 0 Then
            Return n + Math.Pow(0.1, digits)
        Else
            Return n

        End If

    End Function
    Public Function GetLocalIp() As String    '//////取本机IP

        Try

            Dim strhostname As String
            Dim sngretstring As String
            sngretstring = ""
            strhostname = System.Net.Dns.GetHostName()
            Dim ipadrlist As System.Net.IPAddress() = System.Net.Dns.GetHostAddresses(strhostname)
            ' Takes the last address the host resolves to. An empty list makes the index -1, which
            ' throws and returns an empty string.
            sngretstring = ipadrlist(ipadrlist.Length - 1).ToString()
            Return sngretstring

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the file exists and has at least one byte.
    ''' </summary>
    Public Function FileIsValid(ByVal filePath As String) As Boolean    ''检查文件是不是0k
        Try
            If System.IO.File.Exists(filePath) Then
                Dim fi As System.IO.FileInfo = New System.IO.FileInfo(filePath)
                If fi.Length <= 0 Then
                    FileIsValid = False
                Else
                    FileIsValid = True
                End If
                fi = Nothing
            Else
                FileIsValid = False
            End If
        Catch ex As System.ApplicationException
            FileIsValid = False
        End Try
        System.GC.Collect()
    End Function
    ''' <summary>
    ''' Builds each folder prefix in turn, leaving out the final segment, which is the file name.
    ''' For D:\a\b\x.xls it ensures D:\, D:\a\ and D:\a\b\ exist. Nothing is created when the target
    ''' file already exists.
    ''' </summary>
    Private Sub CreateFolders(ByVal filePath As String)
        '//将没有生成的文件夹生成

        If System.IO.File.Exists(filePath) = False Then

            Dim n As Integer
            Dim parts() As String = filePath.Split("\"c)
            Dim folder As String = String.Empty
            For n = 0 To parts.Length - 2

                folder = folder + parts(n).Trim() + "\"
                If System.IO.Directory.Exists(folder) = False Then

                    System.IO.Directory.CreateDirectory(folder)
                End If

            Next
        End If

    End Sub
    Public Sub CopyFile(ByVal FromFile As String, ByVal ToFile As String)    ''复制文件


        ' A missing or zero-length source leaves the destination untouched.
        If Not FileIsValid(FromFile) Then
            ''不是文件
            Exit Sub
        End If
        CreateFolders(ToFile)

        ' File.Delete does not throw for a missing file, so a first-time copy gets past this line.
        System.IO.File.Delete(ToFile)

        System.IO.File.Copy(FromFile, ToFile, True)

    End Sub

    ''' <summary>
    ''' Opens the address in the desktop's browser. Where starting the address itself fails (Mono),
    ''' xdg-open is handed it; where that fails too, the error goes on to the caller.
    ''' </summary>
    Public Sub OpenUrl(ByVal url As String)
        Try
            Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            Process.Start("xdg-open", url)
        End Try
    End Sub

End Module

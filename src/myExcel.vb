' Moves tabular data between a DataGridView and Excel workbooks through NPOI. Export treats the
' grid's DataSource as a DataTable and writes a header row of column names plus one text cell per
' value. The finished workbook goes through a MemoryStream into SaveToFile. Import reads the first
' sheet of a .xls or .xlsx file, turns its first row into column names and each later row into a
' DataRow, and reports success through a ByRef flag. The file extension picks the HSSF or XSSF
' classes on both paths.
Imports NPOI.HSSF.UserModel
Imports System.IO
Imports System.Data.OleDb
Imports MdiTabControl
Public Class myExcel
    ''' <summary>
    ''' 将DataGridView中数据导出到EXCEL
    ''' </summary>
    Public Shared Function DaoChuExcel(ByVal datagrid As DataGridView, Optional ByVal wenjianname As String = "导出数据") As Boolean
        ' DataSource is expected to be a DataTable (or Nothing).
        Dim dttemp As DataTable = datagrid.DataSource
        Dim saveDialog As New SaveFileDialog()
        ' A Nothing DataSource and a table with zero rows end the same way: ShowDialog on the same
        ' 提示 message and a False result, with no save dialog opened.
        If dttemp Is Nothing Then
            Dim tishi As New 提示("没有数据需要导出", "提示")
            tishi.ShowDialog()
            Return False
        End If
        If dttemp.Rows.Count > 0 Then
            Dim path0 As String
            With saveDialog
                .RestoreDirectory = True
                .AddExtension = True
                .DefaultExt = ".xls"
                .Filter = "Excel文件(*.xls)|*.xls|Excel文件(*.xlsx)|*.xlsx" '文件扩展名
                .Title = "导出"
                .FileName = wenjianname
                ' If the user cancels, path0 stays Nothing; Right then yields an empty string and
                ' the function exits with the Boolean default, False.
                If saveDialog.ShowDialog = DialogResult.OK Then
                    path0 = saveDialog.FileName
                End If
            End With
            '导出路径
            Dim kuozhan As String
            kuozhan = Right(path0, 4)
            If kuozhan = "" Then
                Exit Function
            Else
                ' The last four characters pick the allowed types: "a.xls" gives ".xls" and
                ' "a.xlsx" gives "xlsx"; any other name returns False without writing, and the
                ' comparison is case-sensitive.
                If kuozhan = ".xls" Or kuozhan = "xlsx" Then
                    Return DaoChuExcel_NPOI(datagrid.DataSource, path0)
                Else
                    Return False
                End If
            End If
        Else
            Dim tishi As New 提示("没有数据需要导出", "提示")
            tishi.ShowDialog()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Skips every check and the save dialog; the export's own result is discarded and True is
    ''' returned whenever no exception escapes.
    ''' </summary>
    Public Shared Function DaoChuExcel_Path(ByVal datagrid As DataGridView, ByVal filepath As String) As Boolean


        DaoChuExcel_NPOI(datagrid.DataSource, filepath) '导出到文件
        Return True

    End Function

    Public Shared Function DaoChuExcel_NPOI(ByVal dt As DataTable, ByVal fileName As String) As Boolean
        ' Only a name ending in .xlsx, in any letter case, gets an XSSF workbook; every other
        ' name, including .xls, gets the older HSSF format.
        Dim workbook As NPOI.SS.UserModel.IWorkbook = If(LCase(Right(fileName, 5)) = ".xlsx", New NPOI.XSSF.UserModel.XSSFWorkbook(), New HSSFWorkbook())
        Dim sheet As NPOI.SS.UserModel.ISheet = workbook.CreateSheet("Sheet1")
        Dim row0 As NPOI.SS.UserModel.IRow = sheet.CreateRow(0)

        For j As Integer = 0 To dt.Columns.Count - 1
            row0.CreateCell(j).SetCellValue(dt.Columns.Item(j).ColumnName)
        Next
        ' Data row i goes to sheet row i + 1 because row 0 holds the headers, so a table with 3
        ' rows fills sheet rows 0 to 3. Every value is written as text through ToString, so
        ' numbers and dates are stored as strings.
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim row As NPOI.SS.UserModel.IRow = sheet.CreateRow(i + 1)
            For j As Integer = 0 To dt.Columns.Count - 1
                row.CreateCell(j).SetCellValue(dt.Rows(i).Item(j).ToString())
            Next
        Next
        ' The workbook is serialised to memory first, and the whole byte array is then handed to
        ' SaveToFile in one write.
        Dim ms As New MemoryStream()
        workbook.Write(ms)
        SaveToFile(ms, fileName)
        workbook = Nothing
        ms.Close()
        ms.Dispose()
        Return True
    End Function

    Public Shared Function SaveToFile(ByVal ms As MemoryStream, ByVal fileName As String)
        ' FileMode.Create replaces an existing file of the same name; the Finally block closes the
        ' stream even if the write fails.
        Dim fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
        Dim data As Byte() = ms.ToArray()
        Try
            fs.Write(data, 0, data.Length)
            fs.Flush()
        Finally
            fs.Close()
            fs.Dispose()
        End Try
        data = Nothing
    End Function

    ''' <summary>
    ''' 从excel里读出数据到datagridview
    ''' </summary>
    Public Shared Function DaoRuExcel(ByVal datagrid As DataGridView, ByVal lujing As String) As Boolean

        ' If the first read throws, the catch block repeats the identical call once; an exception
        ' from that second attempt leaves this method.
        Try
            Dim chenggong As Boolean

            datagrid.DataSource = GetTableFromExcel(lujing, chenggong)
            Return chenggong
        Catch ex As Exception
            Dim chenggong As Boolean
            datagrid.DataSource = GetTableFromExcel(lujing, chenggong)
            Return chenggong
        End Try

    End Function

    ''' <summary>
    ''' 从excel获取到datatable
    ''' </summary>
    Public Shared Function GetTableFromExcel(ByVal lofile As String, ByRef chenggong As Boolean) As DataTable
        Dim dt As DataTable
        chenggong = False
        Dim path As String = lofile
        Dim extension As String
        extension = IO.Path.GetExtension(lofile)
        Try
            ' The extension match is exact and case-sensitive, so only ".xlsx" and ".xls" reach a
            ' reader. On any failure the flag is False and the function falls through, returning
            ' Nothing.
            If extension = ".xlsx" Then
                Try
                    Dim xWorkbook As NPOI.XSSF.UserModel.XSSFWorkbook
                    ' The file is opened read-only, and its handle is released as soon as the
                    ' workbook object has been built, before any rows are walked.
                    Using stream = New FileStream(path, FileMode.Open, FileAccess.Read)
                        xWorkbook = New NPOI.XSSF.UserModel.XSSFWorkbook(stream)
                    End Using
                    Dim xSheet = xWorkbook.GetSheetAt(0)
                    Dim rows = xSheet.GetRowEnumerator()
                    dt = New DataTable()
                    ' Columns come from the header row's string values; a missing or non-text
                    ' header cell throws and lands in the catch below, as does a repeated header
                    ' name, which DataTable rejects.
                    For j = 0 To xSheet.GetRow(0).LastCellNum - 1
                        dt.Columns.Add(xSheet.GetRow(0).GetCell(j).StringCellValue)
                    Next
                    ' The enumerator starts at the header row, so the header is first stored as a
                    ' data row. A row with no cells has LastCellNum -1, so its loop runs zero
                    ' times and an empty DataRow is added.
                    While rows.MoveNext()
                        Dim row = CType(rows.Current, NPOI.XSSF.UserModel.XSSFRow)
                        Dim dr = dt.NewRow()
                        ' A cell past the header row has no column and is not read.
                        For i = 0 To Math.Min(row.LastCellNum, dt.Columns.Count) - 1
                            Dim cell = CType(row.GetCell(i), NPOI.XSSF.UserModel.XSSFCell)
                            If cell Is Nothing Then
                                dr(i) = Nothing
                            Else
                                dr(i) = cell.ToString()
                            End If
                        Next
                        dt.Rows.Add(dr)
                    End While
                    '删除第一行
                    dt.Rows.RemoveAt(0)
                    ' Reached only after the header row has been removed: a header plus two data
                    ' rows adds three DataRows and leaves two.
                    chenggong = True
                    Return dt

                Catch ex As Exception
                    chenggong = False
                    Dim tishi As New 提示("请用微软excel2003以上版本软件关闭正在读取的excel，再读取！", "提示")
                    tishi.ShowDialog()
                End Try
            ElseIf extension = ".xls" Then
                ' Same steps as the .xlsx branch, using the HSSF classes for the older binary
                ' format.
                Try
                    Dim xWorkbook As NPOI.HSSF.UserModel.HSSFWorkbook
                    Using stream = New FileStream(path, FileMode.Open, FileAccess.Read)
                        xWorkbook = New NPOI.HSSF.UserModel.HSSFWorkbook(stream)
                    End Using
                    Dim xSheet = xWorkbook.GetSheetAt(0)
                    Dim rows = xSheet.GetRowEnumerator()
                    dt = New DataTable()
                    For j = 0 To xSheet.GetRow(0).LastCellNum - 1
                        dt.Columns.Add(xSheet.GetRow(0).GetCell(j).StringCellValue)
                    Next
                    While rows.MoveNext()
                        Dim row = CType(rows.Current, NPOI.HSSF.UserModel.HSSFRow)
                        Dim dr = dt.NewRow()
                        For i = 0 To Math.Min(row.LastCellNum, dt.Columns.Count) - 1
                            Dim cell = CType(row.GetCell(i), NPOI.HSSF.UserModel.HSSFCell)
                            If cell Is Nothing Then
                                dr(i) = Nothing
                            Else
                                dr(i) = cell.ToString()
                            End If
                        Next
                        dt.Rows.Add(dr)
                    End While
                    '删除第一行
                    dt.Rows.RemoveAt(0)
                    chenggong = True
                    Return dt

                Catch ex As Exception
                    chenggong = False
                    Dim tishi As New 提示("请用微软excel2003以上版本软件关闭正在读取的excel，再读取！", "提示")
                    tishi.ShowDialog()
                End Try
            Else
                chenggong = False
                Dim tishi As New 提示("只能选择office 2003以上版本的excel表格，不支持wps！", "提示")
                tishi.ShowDialog()

            End If
        Catch ex As Exception
            ' Covers failures outside the two inner handlers and sets the same flag and message as
            ' the unsupported-extension case.
            chenggong = False
            Dim tishi As New 提示("只能选择office 2003以上版本的excel表格，不支持wps！", "提示")
            tishi.ShowDialog()
        Finally

        End Try
    End Function
End Class

' Looks up and maintains ShengFenDiQu rows through the shared connection Db.sqlConnection,
' building each command's text from GeneratePageSql1 fragments chosen by a numeric key. Caller
' strings are either spliced between fragments with single quotes doubled, or bound as OleDb
' parameters. Reading methods return a string array, a DataTable, one string or one ShengFenDiQu.
' Writing methods report whether any row was affected. GetMuDiShenFen chains the single-row
' lookups and returns the quyuhuafen of the first match. No method opens the connection, and every
' reader is closed before a normal return so the connection is free for the next command.
Imports System.Data.OleDb
Public Class ShengFenDiQuDBO


    ''' <summary>
    ''' Fills mystr with column 0 of every returned row. It grows the array by one slot per row, so
    ''' its final length equals the row count: with three rows, i runs 0, 1, 2 and mystr ends with
    ''' indexes 0 to 2. The first ReDim Preserve cuts a longer incoming array down to one slot, so
    ''' no old entries survive past the new rows.
    ''' </summary>
    Public Shared Function GetOneVal(ByRef mystr() As String) As Boolean
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim dr As OleDbDataReader
        Dim i As Long
        Dim strSql As String = GeneratePageSql1(12800)
        myCommand = New OleDbCommand(strSql, sqlConnection)
        ' ExecuteReader needs an open connection, so Db.sqlConnection must already be
        ' open. The same holds for every reader and ExecuteNonQuery call below.
        dr = myCommand.ExecuteReader
        i = -1
        ' When the query returns no rows, the caller's array is left exactly as it was passed in
        ' and False is returned.
        If dr.HasRows Then
            Do While dr.Read()
                i = i + 1
                ReDim Preserve mystr(i)
                mystr(i) = dr.GetValue(0)
            Loop
            dr.Close()
            Return True
        Else
            dr.Close()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Runs the fixed key-12864 query and loads every row it returns. The result table is named
    ''' from key 12934, the same name GetshengTableData1 uses.
    ''' </summary>
    Public Shared Function GetAllTableData() As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim strCmd = GeneratePageSql1(12864)
        Dim tableName = GeneratePageSql1(12934)
        Return GetDataTable(strCmd, tableName, sqlConnection)
    End Function
    ''' <summary>
    ''' Doubling single quotes keeps the spliced value inside its literal; for example, O'Neil
    ''' becomes O''Neil. The key-10508 suffix here also ends most of the other filtered queries
    ''' below.
    ''' </summary>
    Public Shared Function GetshengTableData1(ByVal shengfen As String) As DataTable
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim strCmd = GeneratePageSql1(12954) + Replace(shengfen, "'", "''") + GeneratePageSql1(10508)
        Dim tableName = GeneratePageSql1(12934)
        Return GetDataTable(strCmd, tableName, sqlConnection)
    End Function
    ''' <summary>
    ''' Fill creates the table under tablename inside a new DataSet, and that table is returned.
    ''' Unlike the reader methods, Fill also works on a closed connection, opening it and closing it
    ''' again itself. On any error, the exception text is shown in a message box and the empty
    ''' DataTable made at the start is returned, so callers get an empty table rather than Nothing.
    ''' </summary>
    Public Shared Function GetDataTable(ByVal sqlcmd As String, ByVal tablename As String, ByVal sqlConnection As OleDbConnection) As DataTable
        Dim mydataadapter As New OleDbDataAdapter
        Dim mySet As New DataSet
        Dim myTable As New DataTable
        Dim myCommand As OleDbCommand
        myCommand = New OleDbCommand(sqlcmd, sqlConnection)
        Try
            mydataadapter.SelectCommand = myCommand
            mydataadapter.Fill(mySet, tablename)
            myTable = mySet.Tables(tablename)
            Return myTable
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return myTable
        End Try
    End Function
    ''' <summary>
    ''' Returns True when at least one row matches all three values. A single Read is enough to
    ''' decide, and the reader is closed either way.
    ''' </summary>
    Public Shared Function Isnothing(ByVal shengfen As String, ByVal shiji As String, ByVal xianji As String) As Boolean
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim dr As OleDbDataReader
        Dim strSql As String
        ' Uses the same key 13110, 13134 and 10508 fragments between the three quoted values as
        ' the match text in Editonedata and DeleteOneDanHao.
        strSql = String.Concat(GeneratePageSql1(13044), Replace(shengfen, "'", "''"), GeneratePageSql1(13110), Replace(shiji, "'", "''"), GeneratePageSql1(13134), Replace(xianji, "'", "''"), GeneratePageSql1(10508))
        myCommand = New OleDbCommand(strSql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            dr.Close()
            Return True
        Else
            dr.Close()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Returns column 0 of the first row, or an empty string when no row matches. Its query ends
    ''' with the key-11798 suffix, shared by GetMoHuSheng1, GetMoHuShi and GetMoHuXian, instead of
    ''' key 10508.
    ''' </summary>
    Public Shared Function GetMoHuSheng(ByVal shengfen As String) As String
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection = Db.sqlConnection
        Dim dr As OleDbDataReader
        Dim strsql As String = GeneratePageSql1(13158) + Replace(shengfen, "'", "''") + GeneratePageSql1(11798)
        Dim str As String
        myCommand = New OleDbCommand(strsql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            str = dr.GetValue(0)
            dr.Close()
            Return str
        Else
            str = ""
            dr.Close()
            Return str
        End If
    End Function
    ''' <summary>
    ''' OleDb binds parameters by position, not by name. The order in param (sheng, shi, xian,
    ''' quyuhuafen) must therefore match the placeholder order in the key-13236 text.
    ''' </summary>
    Public Shared Function Addonedata(ByVal myshougong As ShengFenDiQu) As Boolean
        '添加数据
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim strSql As String
        strSql = GeneratePageSql1(13236)
        Dim param() As OleDbParameter = {
                                New OleDbParameter(GeneratePageSql1(13348), SqlDbType.VarChar),
                                  New OleDbParameter(GeneratePageSql1(13356), SqlDbType.VarChar),
                                  New OleDbParameter(GeneratePageSql1(13364), SqlDbType.VarChar),
                                New OleDbParameter(GeneratePageSql1(13372), SqlDbType.VarChar)}
        sqlConnection = Db.sqlConnection
        myCommand = New OleDbCommand(strSql, sqlConnection)
        If Not (param Is Nothing) Then
            myCommand.Parameters.AddRange(param)
        End If
        ' Values can be set after AddRange because the collection holds these same parameter
        ' objects.
        param(0).Value = myshougong.sheng
        param(1).Value = myshougong.shi
        param(2).Value = myshougong.xian
        param(3).Value = myshougong.quyuhuafen
        ' True means at least one row was written; a statement affecting zero rows gives False,
        ' and database errors propagate as exceptions.
        Return If(myCommand.ExecuteNonQuery > 0, True, False)
    End Function
    ''' <summary>
    ''' The same myshougong object supplies both the quoted sheng, shi and xian spliced into the
    ''' text and the four positional parameter values. Its parameter names come from keys 13500,
    ''' 13514 and 13528, plus the shared 13372.
    ''' </summary>
    Public Shared Function Editonedata(ByVal myshougong As ShengFenDiQu) As Boolean
        '更新数据
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim strsql1 As String = String.Concat(GeneratePageSql1(13386), Replace(myshougong.sheng, "'", "''"), GeneratePageSql1(13110), Replace(myshougong.shi, "'", "''"), GeneratePageSql1(13134), Replace(myshougong.xian, "'", "''"), GeneratePageSql1(10508))
        Dim param() As OleDbParameter = {
                                New OleDbParameter(GeneratePageSql1(13500), SqlDbType.VarChar),
                                  New OleDbParameter(GeneratePageSql1(13514), SqlDbType.VarChar),
                                  New OleDbParameter(GeneratePageSql1(13528), SqlDbType.VarChar),
                                New OleDbParameter(GeneratePageSql1(13372), SqlDbType.VarChar)}
        sqlConnection = Db.sqlConnection
        myCommand = New OleDbCommand(strsql1, sqlConnection)
        If Not (param Is Nothing) Then
            myCommand.Parameters.AddRange(param)
        End If
        param(0).Value = myshougong.sheng
        param(1).Value = myshougong.shi
        param(2).Value = myshougong.xian
        param(3).Value = myshougong.quyuhuafen
        Return If(myCommand.ExecuteNonQuery > 0, True, False)
    End Function
    ''' <summary>
    ''' Picks the row by xuhao, which is converted with CStr and spliced in without quotes. It then
    ''' binds the same four values, in the same order and under the same parameter names as
    ''' Addonedata, so all four columns of that row can be set.
    ''' </summary>
    Public Shared Function Editonedata1(ByVal myshougong As ShengFenDiQu) As Boolean
        '更新数据
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim strsql1 As String = String.Concat(GeneratePageSql1(13542), CStr(myshougong.xuhao), GeneratePageSql1(10508))
        Dim param() As OleDbParameter = {
                                New OleDbParameter(GeneratePageSql1(13348), SqlDbType.VarChar),
                                  New OleDbParameter(GeneratePageSql1(13356), SqlDbType.VarChar),
                                  New OleDbParameter(GeneratePageSql1(13364), SqlDbType.VarChar),
                                New OleDbParameter(GeneratePageSql1(13372), SqlDbType.VarChar)}
        sqlConnection = Db.sqlConnection
        myCommand = New OleDbCommand(strsql1, sqlConnection)
        If Not (param Is Nothing) Then
            myCommand.Parameters.AddRange(param)
        End If
        param(0).Value = myshougong.sheng
        param(1).Value = myshougong.shi
        param(2).Value = myshougong.xian
        param(3).Value = myshougong.quyuhuafen
        Return If(myCommand.ExecuteNonQuery > 0, True, False)
    End Function
    ''' <summary>
    ''' Matches rows with the same three-value layout as Isnothing. It returns True when at least
    ''' one row was removed.
    ''' </summary>
    Public Shared Function DeleteOneDanHao(ByVal shengfen As String, ByVal shiji As String, ByVal xianji As String) As Boolean
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim strSql As String
        strSql = String.Concat(GeneratePageSql1(13656), Replace(shengfen, "'", "''"), GeneratePageSql1(13110), Replace(shiji, "'", "''"), GeneratePageSql1(13134), Replace(xianji, "'", "''"), GeneratePageSql1(10508))
        sqlConnection = Db.sqlConnection
        myCommand = New OleDbCommand(strSql, sqlConnection)
        Return If(myCommand.ExecuteNonQuery > 0, True, False)

    End Function
    ''' <summary>
    ''' Runs the fixed key-13718 statement. An already empty table yields zero affected rows and so
    ''' returns False rather than raising an error.
    ''' </summary>
    Public Shared Function delalldata() As Boolean
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim strSql As String
        strSql = GeneratePageSql1(13718)
        sqlConnection = Db.sqlConnection


        myCommand = New OleDbCommand(strSql, sqlConnection)
        Return If(myCommand.ExecuteNonQuery > 0, True, False)

    End Function
    ''' <summary>
    ''' Reads columns 0 to 3 of the first row by position into quyuhuafen, sheng, shi and xian, so
    ''' the key-13760 query must keep that column order. With no match, the new ShengFenDiQu is
    ''' returned unfilled, and callers treat an empty sheng as "not found".
    ''' </summary>
    Public Shared Function GetJinZhunSheng(ByVal shengfen As String) As ShengFenDiQu
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim dr As OleDbDataReader
        Dim myshougong As New ShengFenDiQu


        sqlConnection = Db.sqlConnection
        Dim strSql As String
        strSql = GeneratePageSql1(13760) + Replace(shengfen, "'", "''") + GeneratePageSql1(10508)
        myCommand = New OleDbCommand(strSql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            myshougong.quyuhuafen = dr.GetValue(0)
            myshougong.sheng = dr.GetValue(1)
            myshougong.shi = dr.GetValue(2)
            myshougong.xian = dr.GetValue(3)
            dr.Close()
            Return myshougong
        Else
            dr.Close()
            Return myshougong
        End If

    End Function
    ''' <summary>
    ''' Same shape as GetJinZhunSheng, but the argument goes into the key-13846 query; all four
    ''' columns are still filled from the first row.
    ''' </summary>
    Public Shared Function GetJinZhunShi(ByVal shi As String) As ShengFenDiQu
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim dr As OleDbDataReader
        Dim myshougong As New ShengFenDiQu


        sqlConnection = Db.sqlConnection
        Dim strSql As String
        strSql = GeneratePageSql1(13846) + Replace(shi, "'", "''") + GeneratePageSql1(10508)
        myCommand = New OleDbCommand(strSql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            myshougong.quyuhuafen = dr.GetValue(0)
            myshougong.sheng = dr.GetValue(1)
            myshougong.shi = dr.GetValue(2)
            myshougong.xian = dr.GetValue(3)
            dr.Close()
            Return myshougong
        Else
            dr.Close()
            Return myshougong
        End If

    End Function
    ''' <summary>
    ''' Same shape as GetJinZhunSheng, with the key-13932 query; an unmatched value returns an
    ''' unfilled ShengFenDiQu.
    ''' </summary>
    Public Shared Function GetJinZhunXian(ByVal xian As String) As ShengFenDiQu
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim dr As OleDbDataReader
        Dim myshougong As New ShengFenDiQu


        sqlConnection = Db.sqlConnection
        Dim strSql As String
        strSql = GeneratePageSql1(13932) + Replace(xian, "'", "''") + GeneratePageSql1(10508)
        myCommand = New OleDbCommand(strSql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            myshougong.quyuhuafen = dr.GetValue(0)
            myshougong.sheng = dr.GetValue(1)
            myshougong.shi = dr.GetValue(2)
            myshougong.xian = dr.GetValue(3)
            dr.Close()
            Return myshougong
        Else
            dr.Close()
            Return myshougong
        End If

    End Function
    ''' <summary>
    ''' Same column mapping as GetJinZhunSheng, but the query ends with the key-11798 suffix used by
    ''' GetMoHuSheng.
    ''' </summary>
    Public Shared Function GetMoHuSheng1(ByVal shengfen As String) As ShengFenDiQu
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim dr As OleDbDataReader
        Dim myshougong As New ShengFenDiQu

        sqlConnection = Db.sqlConnection
        Dim strSql As String
        strSql = GeneratePageSql1(14018) + Replace(shengfen, "'", "''") + GeneratePageSql1(11798)
        myCommand = New OleDbCommand(strSql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            myshougong.quyuhuafen = dr.GetValue(0)
            myshougong.sheng = dr.GetValue(1)
            myshougong.shi = dr.GetValue(2)
            myshougong.xian = dr.GetValue(3)
            dr.Close()
            Return myshougong
        Else
            dr.Close()
            Return myshougong
        End If

    End Function
    ''' <summary>
    ''' Same pattern as GetMoHuSheng1, built from the key-14114 prefix and key-11798 suffix.
    ''' </summary>
    Public Shared Function GetMoHuShi(ByVal shi As String) As ShengFenDiQu
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim dr As OleDbDataReader
        Dim myshougong As New ShengFenDiQu

        sqlConnection = Db.sqlConnection
        Dim strSql As String
        strSql = GeneratePageSql1(14114) + Replace(shi, "'", "''") + GeneratePageSql1(11798)
        myCommand = New OleDbCommand(strSql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            myshougong.quyuhuafen = dr.GetValue(0)
            myshougong.sheng = dr.GetValue(1)
            myshougong.shi = dr.GetValue(2)
            myshougong.xian = dr.GetValue(3)
            dr.Close()
            Return myshougong
        Else
            dr.Close()
            Return myshougong
        End If

    End Function
    ''' <summary>
    ''' Same pattern as GetMoHuSheng1, built from the key-14210 prefix and key-11798 suffix.
    ''' </summary>
    Public Shared Function GetMoHuXian(ByVal xian As String) As ShengFenDiQu
        Dim myCommand As OleDbCommand
        Dim sqlConnection As OleDbConnection
        Dim dr As OleDbDataReader
        Dim myshougong As New ShengFenDiQu

        sqlConnection = Db.sqlConnection
        Dim strSql As String
        strSql = GeneratePageSql1(14210) + Replace(xian, "'", "''") + GeneratePageSql1(11798)
        myCommand = New OleDbCommand(strSql, sqlConnection)
        dr = myCommand.ExecuteReader
        If dr.Read() Then
            myshougong.quyuhuafen = dr.GetValue(0)
            myshougong.sheng = dr.GetValue(1)
            myshougong.shi = dr.GetValue(2)
            myshougong.xian = dr.GetValue(3)
            dr.Close()
            Return myshougong
        Else
            dr.Close()
            Return myshougong
        End If

    End Function
    ''' <summary>
    ''' mudidi must be non-empty: with a length of 0, Mid is called with start position 0, which
    ''' raises an ArgumentException. The result is an empty string when every lookup fails.
    ''' </summary>
    Public Shared Function GetMuDiShenFen(ByVal mudidi As String) As String
        Dim quyuhuafen As String = ""
        Dim temp As String
        Dim myshougong As ShengFenDiQu
        Dim num As Long = Len(mudidi)
        temp = Mid(mudidi, num, 1)
        ' Only text longer than two characters can lose its last character, and only when that
        ' character equals one of the four fragments. For example, a four-character value ending
        ' in one of them is looked up as its first three characters, while a two-character value
        ' is never shortened.
        If num > 2 Then
            If temp = GeneratePageSql1(14306) Or temp = GeneratePageSql1(14312) Or temp = GeneratePageSql1(14318) Or temp = GeneratePageSql1(14324) Then
                mudidi = Mid(mudidi, 1, num - 1)

            End If
        End If
        myshougong = GetJinZhunSheng(mudidi)
        ' Every lookup fills all four fields from one row, so a non-empty sheng signals a hit even
        ' for the shi and xian queries. Plain VB string comparison treats Nothing and an empty
        ' string as equal here.
        If Not (myshougong.sheng = "") Then
            quyuhuafen = myshougong.quyuhuafen
        Else

            ' The order of attempts sets priority: the three key-10508 lookups (GetJinZhunSheng,
            ' Shi, Xian) come first, then the three key-11798 lookups (GetMoHuSheng1, Shi, Xian).
            ' The first hit wins even if a later query would also match.
            myshougong = GetJinZhunShi(mudidi)
            If Not (myshougong.sheng = "") Then
                quyuhuafen = myshougong.quyuhuafen
            Else


                myshougong = GetJinZhunXian(mudidi)
                If Not (myshougong.sheng = "") Then
                    quyuhuafen = myshougong.quyuhuafen
                Else


                    myshougong = GetMoHuSheng1(mudidi)
                    If Not (myshougong.sheng = "") Then
                        quyuhuafen = myshougong.quyuhuafen
                    Else
                        myshougong = GetMoHuShi(mudidi)
                        If Not (myshougong.sheng = "") Then
                            quyuhuafen = myshougong.quyuhuafen
                        Else
                            myshougong = GetMoHuXian(mudidi)
                            If Not (myshougong.sheng = "") Then
                                quyuhuafen = myshougong.quyuhuafen
                            Else
                                ' When all six attempts miss and more than two characters remain,
                                ' only the first two are kept and the three key-11798 lookups are
                                ' retried. For example, a five-character value that misses
                                ' everywhere is retried as its first two characters; a value of
                                ' two or fewer characters gets no retry.
                                If Len(mudidi) > 2 Then
                                    mudidi = Mid(mudidi, 1, 2)

                                    myshougong = GetMoHuSheng1(mudidi)
                                    If Not (myshougong.sheng = "") Then
                                        quyuhuafen = myshougong.quyuhuafen
                                    Else
                                        myshougong = GetMoHuShi(mudidi)
                                        If Not (myshougong.sheng = "") Then
                                            quyuhuafen = myshougong.quyuhuafen
                                        Else
                                            myshougong = GetMoHuXian(mudidi)
                                            If Not (myshougong.sheng = "") Then
                                                quyuhuafen = myshougong.quyuhuafen
                                            Else

                                            End If
                                        End If
                                    End If

                                Else

                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Holds the quyuhuafen of the first successful lookup, or the initial empty string if none
        ' matched.
        Return quyuhuafen
    End Function
End Class

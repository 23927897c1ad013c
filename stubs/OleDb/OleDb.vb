' Stand-in for the System.Data.OleDb types that the program calls (Mono's own throw "OleDb is not
' implemented"). Compiled into the program from source. The work is handed on to Mono.Data.Sqlite:
' "Data Source" in the connection string is the database file, a SQLite file under the .mdb name; the
' Jet password is ignored. Only the Access SQL that the program sends is translated: @name and ?
' placeholders bound by position, #date# literals, "delete * from", the COUNTER type of the schema,
' and dates stored as text
' yyyy-MM-dd HH:mm:ss so that comparisons with #...# literals hold.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Date] = 7
        VarChar = 200
        VarWChar = 202
    End Enum

    Public Class OleDbConnection
        Implements IDisposable
        Friend Inner As SqliteConnection
        Public Property ConnectionString As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        ''' <summary>Opens the file named by Data Source; a file that does not exist is an error, as in Access.</summary>
        Public Sub Open()
            Dim m As Match = Regex.Match(If(ConnectionString, ""), "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            Dim path As String = m.Groups(1).Value.Trim()
            If path = "" OrElse Not IO.File.Exists(path) Then
                Throw New InvalidOperationException("找不到数据库文件: " & path)
            End If
            Inner = New SqliteConnection("Data Source=" & path & ";Version=3;FailIfMissing=True")
            Inner.Open()
        End Sub

        Public Sub Close()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Inner IsNot Nothing Then Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
        Public Property OleDbType As OleDbType

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(ByVal name As String, ByVal type As OleDbType)
            ParameterName = name
            OleDbType = type
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly items As New List(Of OleDbParameter)

        Public Function Add(ByVal parameter As OleDbParameter) As OleDbParameter
            items.Add(parameter)
            Return parameter
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function

        Public Sub AddRange(ByVal values As OleDbParameter())
            items.AddRange(values)
        End Sub

        Public Sub Clear()
            items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return items(index)
            End Get
        End Property
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>The SQLite command for this Access command: SQL translated, parameters bound by position.</summary>
        Friend Function ToSqlite() As SqliteCommand
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteReader requires an open and available Connection.")
            End If
            Dim cmd As New SqliteCommand(AccessSql.Translate(CommandText), Connection.Inner)
            For i As Integer = 0 To Parameters.Count - 1
                cmd.Parameters.Add(New SqliteParameter() With {.Value = AccessSql.ToDbValue(Parameters(i).Value)})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Implements IDisposable
        Private ReadOnly inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            inner = reader
        End Sub

        Public Function Read() As Boolean
            Return inner.Read()
        End Function

        Public ReadOnly Property HasRows As Boolean
            Get
                Return inner.HasRows
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return inner.FieldCount
            End Get
        End Property

        Public Function GetValue(ByVal i As Integer) As Object
            Return inner.GetValue(i)
        End Function

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return inner.GetValue(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return inner(name)
            End Get
        End Property

        Public Function GetInt32(ByVal i As Integer) As Integer
            Return Convert.ToInt32(inner.GetValue(i))
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return Convert.ToString(inner.GetValue(i))
        End Function

        Public Function IsDBNull(ByVal i As Integer) As Boolean
            Return inner.IsDBNull(i)
        End Function

        Public Sub Close()
            inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using adapter As New SqliteDataAdapter(SelectCommand.ToSqlite())
                Return adapter.Fill(dataSet, srcTable)
            End Using
        End Function

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Fill(dataSet, "Table")
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using adapter As New SqliteDataAdapter(SelectCommand.ToSqlite())
                Return adapter.Fill(dataTable)
            End Using
        End Function
    End Class

    ''' <summary>Turns the Access SQL that the program sends into SQLite's.</summary>
    Friend Module AccessSql
        Private ReadOnly Token As New Regex("'(?:[^']|'')*'|""(?:[^""])*""|\[[^\]]*\]|#([^#'\r\n]+)#|@[\p{L}\p{N}_]+|\?|\bdelete\s+\*\s+from\b|\bCOUNTER\s+PRIMARY\s+KEY\b", RegexOptions.IgnoreCase)

        Public Function Translate(ByVal sql As String) As String
            Return Token.Replace(sql, AddressOf Rewrite)
        End Function

        Private Function Rewrite(ByVal m As Match) As String
            Dim t As String = m.Value
            If t.StartsWith("@") OrElse t = "?" Then Return "?"
            If t.StartsWith("#") Then
                Dim d As Date
                If Date.TryParse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                    Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss") & "'"
                End If
                Return t
            End If
            If t.StartsWith("'") OrElse t.StartsWith("""") OrElse t.StartsWith("[") Then Return t
            If t.ToUpper().StartsWith("COUNTER") Then Return "INTEGER PRIMARY KEY AUTOINCREMENT"
            Return "delete from"
        End Function

        ''' <summary>Dates are stored as text so that they compare with the translated #...# literals.</summary>
        Public Function ToDbValue(ByVal value As Object) As Object
            If value Is Nothing Then Return DBNull.Value
            If TypeOf value Is Date Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss")
            Return value
        End Function
    End Module
End Namespace

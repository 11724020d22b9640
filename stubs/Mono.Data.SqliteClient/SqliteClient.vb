' Stands in for Mono.Data.SqliteClient (Mono's older SQLite client, no longer shipped): thin classes handing on to
' Mono's own Mono.Data.Sqlite, with the older client's connection string, parameter names and value types.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Mono.Data.SqliteClient

    ''' <summary>
    ''' A connection from "URI=file:&lt;path&gt;,version=3". Backslashes in the path become the system's separator before
    ''' the native library opens the file.
    ''' </summary>
    Public Class SqliteConnection
        Implements IDisposable

        Friend ReadOnly Inner As Global.Mono.Data.Sqlite.SqliteConnection

        Public Sub New(connectionString As String)
            Dim m As Match = Regex.Match(connectionString, "^\s*URI=file:(.*?)(,\s*version=\d+)?\s*$", RegexOptions.IgnoreCase)
            Dim file As String = If(m.Success, m.Groups(1).Value, connectionString)
            If Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
            Inner = New Global.Mono.Data.Sqlite.SqliteConnection("Data Source=" & file & ";Version=3")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        ''' <summary>
        ''' The older client reads the file only at the first command: a file that is not a database opens, and its first
        ''' command fails.
        ''' </summary>
        Public Sub Open()
            Try
                Inner.Open()
            Catch ex As Global.Mono.Data.Sqlite.SqliteException When ex.ErrorCode = Global.Mono.Data.Sqlite.SQLiteErrorCode.NotADatabase
            End Try
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As SqliteCommand
            Return New SqliteCommand(Me)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' A command of a connection. Each execution runs on a fresh command of Mono.Data.Sqlite, so the command can be
    ''' given new SQL and run again while a reader of its earlier SQL is still open. Its parameters are bound to the
    ''' placeholders of the same name in the SQL text, whatever their prefix ('@', ':' or '$'); parameters that the text
    ''' does not name are left out.
    ''' </summary>
    Public Class SqliteCommand
        Implements IDisposable

        Private ReadOnly connection As SqliteConnection

        Public Property CommandText As String
        Public ReadOnly Property Parameters As New SqliteParameterCollection

        Friend Sub New(connection As SqliteConnection)
            Me.connection = connection
        End Sub

        ''' <summary>A new command of Mono.Data.Sqlite with this SQL and the parameters it names.</summary>
        Private Function Bound() As Global.Mono.Data.Sqlite.SqliteCommand
            Dim inner As Global.Mono.Data.Sqlite.SqliteCommand = connection.Inner.CreateCommand()
            inner.CommandText = CommandText
            For Each p In Parameters.List
                Dim bare As String = CStr(p.ParameterName).TrimStart("@"c, ":"c, "$"c)
                Dim m As Match = Regex.Match(CommandText, "[@:$]" & Regex.Escape(bare) & "\b", RegexOptions.IgnoreCase)
                If m.Success AndAlso Not inner.Parameters.Contains(m.Value) Then
                    inner.Parameters.Add(New Global.Mono.Data.Sqlite.SqliteParameter(m.Value, If(p.Value, DBNull.Value)))
                End If
            Next
            Return inner
        End Function

        ''' <summary>Nothing to do: the SQL is prepared at each execution.</summary>
        Public Sub Prepare()
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using inner As Global.Mono.Data.Sqlite.SqliteCommand = Bound()
                Return inner.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As SqliteDataReader
            Dim inner As Global.Mono.Data.Sqlite.SqliteCommand = Bound()
            Return New SqliteDataReader(inner.ExecuteReader(), inner)
        End Function

        ''' <summary>The first column of the first row, typed as the reader types it; Nothing for no row or NULL.</summary>
        Public Function ExecuteScalar() As Object
            Using reader As SqliteDataReader = ExecuteReader()
                Return If(reader.Read() AndAlso reader.FieldCount > 0, reader(0), Nothing)
            End Using
        End Function

        ''' <summary>A new parameter, to be named, given a value and added to Parameters.</summary>
        Public Function CreateParameter() As IDbDataParameter
            Return New SqliteParameter()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>The parameters of a command, found by name.</summary>
    Public Class SqliteParameterCollection

        Friend ReadOnly List As New List(Of IDbDataParameter)

        Public Function Add(parameter As IDbDataParameter) As IDbDataParameter
            List.Add(parameter)
            Return parameter
        End Function

        Public Function Add(parameterName As String, value As Object) As IDbDataParameter
            Return Add(New SqliteParameter(parameterName, DbType.Object) With {.Value = value})
        End Function

        Public Sub Clear()
            List.Clear()
        End Sub

        Default Public ReadOnly Property Item(parameterName As String) As IDbDataParameter
            Get
                Return List.Find(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    ''' <summary>A named value bound to a placeholder of a command's SQL text; its type follows its value.</summary>
    Public Class SqliteParameter
        Implements IDbDataParameter

        Public Sub New()
        End Sub

        Public Sub New(parameterName As String, dbType As DbType)
            Me.ParameterName = parameterName
            Me.DbType = dbType
        End Sub

        Public Property ParameterName As String Implements IDataParameter.ParameterName
        Public Property Value As Object Implements IDataParameter.Value
        Public Property DbType As DbType Implements IDataParameter.DbType
        Public Property Direction As ParameterDirection = ParameterDirection.Input Implements IDataParameter.Direction
        Public ReadOnly Property IsNullable As Boolean = True Implements IDataParameter.IsNullable
        Public Property SourceColumn As String Implements IDataParameter.SourceColumn
        Public Property SourceVersion As DataRowVersion = DataRowVersion.Current Implements IDataParameter.SourceVersion
        Public Property Precision As Byte Implements IDbDataParameter.Precision
        Public Property Scale As Byte Implements IDbDataParameter.Scale
        Public Property Size As Integer Implements IDbDataParameter.Size
    End Class

    ''' <summary>
    ''' The rows of a query, read forward. A SQL NULL comes back as Nothing; a column declared INT or INTEGER comes back
    ''' as Int32 (Int64 past its range), REAL as Double, TEXT as String, BLOB as Byte(). A column name the result
    ''' lacks throws ArgumentException.
    ''' </summary>
    Public Class SqliteDataReader
        Implements IDisposable

        Private ReadOnly Inner As Global.Mono.Data.Sqlite.SqliteDataReader
        Private ReadOnly command As Global.Mono.Data.Sqlite.SqliteCommand

        Friend Sub New(inner As Global.Mono.Data.Sqlite.SqliteDataReader, command As Global.Mono.Data.Sqlite.SqliteCommand)
            Me.Inner = inner
            Me.command = command
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                For i As Integer = 0 To Inner.FieldCount - 1
                    If String.Equals(Inner.GetName(i), name, StringComparison.OrdinalIgnoreCase) Then Return Item(i)
                Next
                Throw New ArgumentException("No column named " & name)
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Dim v As Object = Inner.GetValue(i)
                If TypeOf v Is DBNull Then Return Nothing
                ' Mono.Data.Sqlite reads REAL as Single and NUMERIC as Decimal: read them again at full width.
                If TypeOf v Is Single Then Return Inner.GetDouble(i)
                If TypeOf v Is Decimal Then Return If(CDec(v) = Decimal.Truncate(CDec(v)), CObj(Inner.GetInt64(i)), Inner.GetDouble(i))
                If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue _
                    AndAlso Regex.IsMatch(Inner.GetDataTypeName(i), "^\s*INT(EGER)?\s*$", RegexOptions.IgnoreCase) Then Return CInt(v)
                Return v
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Inner.FieldCount
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return Inner.IsClosed
            End Get
        End Property

        Public Function GetName(i As Integer) As String
            Return Inner.GetName(i)
        End Function

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public Sub Close()
            Inner.Close()
            command.Dispose()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' Fills a DataTable, or a named table of a DataSet, from its SelectCommand with the values its reader gives (NULL
    ''' as DBNull). A column the table lacks is added, typed after its values; a repeated column name gets 1, 2... added.
    ''' </summary>
    Public Class SqliteDataAdapter
        Implements IDisposable

        Public Property SelectCommand As SqliteCommand

        Public Function Fill(table As DataTable) As Integer
            Dim names As New List(Of String)
            Dim rows As New List(Of Object())
            Using reader As SqliteDataReader = SelectCommand.ExecuteReader()
                For i As Integer = 0 To reader.FieldCount - 1
                    Dim name As String = reader.GetName(i), n As Integer = 0
                    While names.Contains(If(n = 0, name, name & n), StringComparer.OrdinalIgnoreCase)
                        n += 1
                    End While
                    names.Add(If(n = 0, name, name & n))
                Next
                While reader.Read()
                    Dim values(names.Count - 1) As Object
                    For i As Integer = 0 To names.Count - 1
                        values(i) = If(reader(i), DBNull.Value)
                    Next
                    rows.Add(values)
                End While
            End Using
            For i As Integer = 0 To names.Count - 1
                If table.Columns.Contains(names(i)) Then Continue For
                Dim types As List(Of Type) = rows.Select(Function(r) r(i).GetType()).Where(Function(t) t IsNot GetType(DBNull)).Distinct().ToList()
                table.Columns.Add(names(i), If(types.Count = 0, GetType(String), If(types.Count = 1, types(0),
                    If(types.All(Function(t) t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Double)), GetType(Double), GetType(Object)))))
            Next
            For Each values As Object() In rows
                Dim row As DataRow = table.NewRow()
                For i As Integer = 0 To names.Count - 1
                    row(names(i)) = values(i)
                Next
                table.Rows.Add(row)
            Next
            Return rows.Count
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Fill(If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable)))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

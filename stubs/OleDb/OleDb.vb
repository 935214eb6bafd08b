' Stand-in for the Jet (Access) database engine behind System.Data.OleDb, which Mono does not
' implement. It is compiled into the program's own assembly, so the compiler takes these types over
' System.Data's. It hands the program's SQL on to SQLite (Mono.Data.Sqlite) after rewriting the
' parts of Jet's dialect that SQLite reads otherwise, and gives back what Jet would give.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        ' A database file that does not exist yet is made from this script, shipped beside the program.
        Private Const SchemaScript As String = "TimeClock.sql"

        Private ReadOnly _file As String
        Friend ReadOnly Inner As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            SqliteFunction.RegisterFunction(GetType(JetFormatText))
            SqliteFunction.RegisterFunction(GetType(JetDateDiff))
        End Sub

        ''' <summary>
        ''' The connection string's Data Source names the database file; a relative name is taken
        ''' beside the program.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim builder As New Common.DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            _file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, CStr(builder("Data Source")))
            Inner = New SqliteConnection("Data Source=" & _file)
        End Sub

        Public Sub Open()
            Dim isNew As Boolean = Not File.Exists(_file)
            Inner.Open()
            If isNew Then
                Using create As New SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, SchemaScript)), Inner)
                    create.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Private Function ToSqlite() As SqliteCommand
            Return New SqliteCommand(JetSql.Translate(CommandText), Connection.Inner)
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly _inner As SqliteDataReader
        Private _done As Boolean

        Friend Sub New(ByVal inner As SqliteDataReader)
            _inner = inner
        End Sub

        Public Function Read() As Boolean
            Return Not _done AndAlso _inner.Read()
        End Function

        ''' <summary>Each statement gives one result set, so there is never a next one.</summary>
        Public Function NextResult() As Boolean
            _done = True
            Return False
        End Function

        Public Sub Close()
            _inner.Close()
        End Sub

        Public Function GetInt32(ByVal i As Integer) As Integer
            Return Convert.ToInt32(_inner.GetValue(i))
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return _inner.GetString(i)
        End Function

        Public Function GetDateTime(ByVal i As Integer) As Date
            Return _inner.GetDateTime(i)
        End Function

        Public Function GetDecimal(ByVal i As Integer) As Decimal
            Return Convert.ToDecimal(_inner.GetValue(i))
        End Function

        Public Function GetBoolean(ByVal i As Integer) As Boolean
            Return Convert.ToBoolean(_inner.GetValue(i))
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly _command As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            _command = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using adapter As New SqliteDataAdapter(New SqliteCommand(JetSql.Translate(_command.CommandText), _command.Connection.Inner))
                Return adapter.Fill(dataSet, srcTable)
            End Using
        End Function
    End Class

    ''' <summary>Rewrites the Jet SQL that the program writes into SQLite's.</summary>
    Friend Module JetSql
        ' Dates are stored as text that sorts and compares in time order.
        Friend Const StoredDate As String = "yyyy-MM-dd HH:mm:ss"
        Private ReadOnly DateText As New Regex("^\d{1,4}[-/.]\d{1,2}[-/.]\d{1,4}( \d{1,2}:\d{2}(:\d{2})?( ?[AaPp][Mm])?)?$")

        ''' <summary>
        ''' Text in single or double quotes becomes a single-quoted literal, and text that is a date
        ''' in the current culture (as Now() and Date values print) becomes a stored date; #date#
        ''' literals, which Jet reads month first whatever the culture, become stored dates; &amp;, and
        ''' + beside a text literal, join text.
        ''' </summary>
        Friend Function Translate(ByVal sql As String) As String
            Dim out As New StringBuilder()
            Dim afterText As Boolean = False
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c Then
                    Dim text As New StringBuilder()
                    i += 1
                    While i < sql.Length
                        If sql(i) = c Then
                            If i + 1 < sql.Length AndAlso sql(i + 1) = c Then
                                i += 1
                            Else
                                Exit While
                            End If
                        End If
                        text.Append(sql(i))
                        i += 1
                    End While
                    out.Append(Literal(text.ToString()))
                    afterText = True
                ElseIf c = "#"c Then
                    Dim close As Integer = sql.IndexOf("#"c, i + 1)
                    out.Append("'" & Date.Parse(sql.Substring(i + 1, close - i - 1), CultureInfo.InvariantCulture).ToString(StoredDate, CultureInfo.InvariantCulture) & "'")
                    i = close
                    afterText = False
                ElseIf c = "&"c OrElse (c = "+"c AndAlso (afterText OrElse NextIsText(sql, i + 1))) Then
                    out.Append(" || ")
                    afterText = False
                Else
                    out.Append(c)
                    If Not Char.IsWhiteSpace(c) Then afterText = False
                End If
                i += 1
            End While
            Return out.ToString()
        End Function

        Private Function NextIsText(ByVal sql As String, ByVal i As Integer) As Boolean
            While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i))
                i += 1
            End While
            Return i < sql.Length AndAlso (sql(i) = "'"c OrElse sql(i) = """"c)
        End Function

        Private Function Literal(ByVal text As String) As String
            Dim value As Date
            If DateText.IsMatch(text) AndAlso Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, value) Then
                text = value.ToString(StoredDate, CultureInfo.InvariantCulture)
            End If
            Return "'" & text.Replace("'", "''") & "'"
        End Function
    End Module

    ''' <summary>Jet's Format(value, mask) for the number masks the queries use, e.g. "00000-0000".</summary>
    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Dim number As Decimal
            If Decimal.TryParse(Convert.ToString(args(0), CultureInfo.InvariantCulture), NumberStyles.Number, CultureInfo.InvariantCulture, number) Then
                Return number.ToString(CStr(args(1)), CultureInfo.CurrentCulture)
            End If
            ' Null and text that is no number come back as they are.
            Return args(0)
        End Function
    End Class

    <SqliteFunction(Name:="Format$", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormatText
        Inherits JetFormat
    End Class

    ''' <summary>
    ''' Jet's DateDiff(interval, date1, date2) on stored dates. The count is handed back as a real
    ''' number so that Jet's / (always a real division) divides it the same way in SQLite.
    ''' </summary>
    <SqliteFunction(Name:="DateDiff", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateDiff
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) OrElse IsDBNull(args(2)) OrElse args(1) Is Nothing OrElse args(2) Is Nothing Then Return DBNull.Value
            Dim first As Date = Date.ParseExact(CStr(args(1)), JetSql.StoredDate, CultureInfo.InvariantCulture)
            Dim second As Date = Date.ParseExact(CStr(args(2)), JetSql.StoredDate, CultureInfo.InvariantCulture)
            Return CDbl(DateAndTime.DateDiff(CStr(args(0)), first, second))
        End Function
    End Class

End Namespace

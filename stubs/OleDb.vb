' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb) and ADOX.Catalog, which Mono lacks.
' DataLog's .mdb files are SQLite files here and the work goes to Mono.Data.Sqlite. Only the members
' DataLog calls are present. Jet SQL becomes SQLite's where they differ (Counter key, PRIMARY KEY
' CLUSTERED, numeric(p,s), SELECT TOP n, mod, a bare index column, @name placeholders), and Jet's
' format, dateadd and minute work on the 'yyyy/MM/dd HH:mm' text the program stores for dates.
' One connection may serve several threads (HisConn): its commands take turns on it.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Inner As New SqliteConnection
        Private _ConnectionString As String

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            SqliteFunction.RegisterFunction(GetType(JetDateAdd))
            SqliteFunction.RegisterFunction(GetType(JetMinute))
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return _ConnectionString
            End Get
            Set(value As String)
                SyncLock Me
                    ' Like Jet, a missing file is an error rather than a new empty database.
                    Inner.ConnectionString = "Data Source=" & DataSource(value) & ";FailIfMissing=True"
                    _ConnectionString = value
                End SyncLock
            End Set
        End Property

        ''' <summary>The Data Source part of a Jet connection string, with / for \.</summary>
        Friend Shared Function DataSource(connectionString As String) As String
            For Each part As String In Split(connectionString, ";")
                Dim kv() As String = Split(part, "=", 2)
                If kv.Length = 2 AndAlso String.Equals(kv(0).Trim, "Data Source", StringComparison.OrdinalIgnoreCase) Then
                    Return kv(1).Trim.Replace("\", "/")
                End If
            Next
            Throw New ArgumentException("Data Source missing: " & connectionString)
        End Function

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            SyncLock Me
                ' Two threads may both have seen it closed.
                If Inner.State <> ConnectionState.Open Then Inner.Open()
            End SyncLock
        End Sub

        Public Sub Close()
            SyncLock Me
                Inner.Close()
            End SyncLock
        End Sub

        Public Function GetSchema(collectionName As String) As DataTable
            SyncLock Me
                Return Inner.GetSchema(collectionName)
            End SyncLock
        End Function
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Inner As New SqliteCommand
        Private _Connection As OleDbConnection
        Private _CommandText As String

        Public ReadOnly Property Parameters As New OleDbParameterCollection(Inner.Parameters)

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property Connection As OleDbConnection
            Get
                Return _Connection
            End Get
            Set(value As OleDbConnection)
                _Connection = value
                Inner.Connection = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Public Property CommandText As String
            Get
                Return _CommandText
            End Get
            Set(value As String)
                _CommandText = value
                Inner.CommandText = JetSql.ToSqlite(value)
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            SyncLock _Connection
                Return Inner.ExecuteNonQuery()
            End SyncLock
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Inner As SqliteParameterCollection

        Friend Sub New(inner As SqliteParameterCollection)
            Me.Inner = inner
        End Sub

        ''' <summary>Jet binds by position, never by name, so the parameter goes unnamed to the next ?.</summary>
        Public Function AddWithValue(parameterName As String, value As Object) As SqliteParameter
            Dim p As New SqliteParameter With {.Value = value}
            Inner.Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbDataAdapter
        Friend ReadOnly Inner As New SqliteDataAdapter

        Public ReadOnly Property SelectCommand As OleDbCommand

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.New(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
            Inner.SelectCommand = SelectCommand.Inner
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            SyncLock SelectCommand.Connection
                Return Inner.Fill(dataTable)
            End SyncLock
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            SyncLock SelectCommand.Connection
                Return Inner.Update(dataTable)
            End SyncLock
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly Inner As SqliteCommandBuilder

        ''' <summary>Gives the adapter the insert, update and delete commands for its select's table.</summary>
        Public Sub New(adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub
    End Class

    ''' <summary>Turns Jet's SQL forms into SQLite's; text in '...' and [...] stays as written.</summary>
    Friend NotInheritable Class JetSql
        Private Const IC As RegexOptions = RegexOptions.IgnoreCase
        Private Shared ReadOnly Pieces As New Regex("'(?:[^']|'')*'|\[[^\]]*\]|[^'\[]+|.", RegexOptions.Singleline)
        Private Shared ReadOnly Top As New Regex("^(\s*select\s+)top\s+(\d+)\s+", IC)

        Friend Shared Function ToSqlite(sql As String) As String
            If sql Is Nothing Then Return Nothing
            Dim limit As String = ""
            Dim m As Match = Top.Match(sql)
            If m.Success Then
                sql = m.Groups(1).Value & sql.Substring(m.Length)
                limit = " LIMIT " & m.Groups(2).Value
            End If
            Dim ddl As Boolean = Regex.IsMatch(sql, "^\s*(create|alter)\s", IC)
            Dim hasKey As Boolean = Regex.IsMatch(sql, "primary\s+key", IC)
            Dim sb As New StringBuilder
            For Each p As Match In Pieces.Matches(sql)
                Dim s As String = p.Value
                If s(0) <> "'"c AndAlso s(0) <> "["c Then
                    If ddl Then
                        ' A Counter column numbers itself; with a PRIMARY KEY on it, INTEGER does so.
                        s = Regex.Replace(s, "\bcounter\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?", If(hasKey, "INTEGER", "INTEGER PRIMARY KEY AUTOINCREMENT"), IC)
                        s = Regex.Replace(s, "primary\s+key\s+clustered", "PRIMARY KEY", IC)
                        ' SQLite's NUMERIC keeps 12 as an integer and 12.5 as a real, and an aggregate
                        ' column then takes its type from the first row; DOUBLE keeps them all real.
                        s = Regex.Replace(s, "\bnumeric\s*\(\s*\d+\s*,\s*\d+\s*\)", "DOUBLE", IC)
                    End If
                    s = Regex.Replace(s, "\bmod\b", "%", IC)
                    s = Regex.Replace(s, "\bindex\b", "[index]", IC)
                    s = Regex.Replace(s, "@\w+|\?", "?")
                End If
                sb.Append(s)
            Next
            Return sb.ToString & limit
        End Function

        ''' <summary>A Date, or text such as 2024/05/01 10:35 as the program stores dates.</summary>
        Friend Shared Function ToDate(value As Object, ByRef d As Date) As Boolean
            If TypeOf value Is Date Then
                d = value
                Return True
            End If
            Return TypeOf value Is String AndAlso Date.TryParse(value, CultureInfo.InvariantCulture, DateTimeStyles.None, d)
        End Function
    End Class

    ' SQLite calls these inside a query. An exception thrown there would end the process, so each
    ' one gives NULL for what it cannot take.

    ''' <summary>format(date, 'yyyy/MM/dd HH:mm'): the date as text; anything else comes back as it was.</summary>
    <SqliteFunction(Name:="format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Try
                Dim d As Date
                If JetSql.ToDate(args(0), d) AndAlso TypeOf args(1) Is String Then
                    Return d.ToString(CStr(args(1)), CultureInfo.InvariantCulture)
                End If
                Return args(0)
            Catch ex As Exception
                Return DBNull.Value
            End Try
        End Function
    End Class

    ''' <summary>dateadd('n', -2, date): the date moved by Visual Basic's DateAdd interval, as text.</summary>
    <SqliteFunction(Name:="dateadd", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetDateAdd
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Try
                Dim d As Date
                If TypeOf args(0) Is String AndAlso IsNumeric(args(1)) AndAlso JetSql.ToDate(args(2), d) Then
                    Return DateAdd(CStr(args(0)), CDbl(args(1)), d).ToString("yyyy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture)
                End If
            Catch ex As Exception
            End Try
            Return DBNull.Value
        End Function
    End Class

    ''' <summary>minute(date): 0 to 59.</summary>
    <SqliteFunction(Name:="minute", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class JetMinute
        Inherits SqliteFunction

        Public Overrides Function Invoke(args() As Object) As Object
            Try
                Dim d As Date
                If JetSql.ToDate(args(0), d) Then Return CLng(d.Minute)
            Catch ex As Exception
            End Try
            Return DBNull.Value
        End Function
    End Class

End Namespace

Namespace Global.ADOX

    Public Class Catalog
        ''' <summary>Like ADOX, the connection that Create leaves open on the new file.</summary>
        Public ActiveConnection As Object

        ''' <summary>Makes the empty database file; like Jet, an existing file is an error.</summary>
        Public Sub Create(connectString As String)
            Dim path As String = Global.System.Data.OleDb.OleDbConnection.DataSource(connectString)
            If IO.File.Exists(path) Then Throw New IO.IOException("Database already exists: " & path)
            SqliteConnection.CreateFile(path)
            ActiveConnection = New Global.System.Data.OleDb.OleDbConnection(connectString)
            ActiveConnection.Open()
        End Sub
    End Class

End Namespace

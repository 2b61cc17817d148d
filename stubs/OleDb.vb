' Stand-in replacing System.Data.OleDb and the Jet engine behind it, handing the work to SQLite
' through Mono.Data.Sqlite. Mono's own OleDb classes throw NotImplementedException, and Jet does
' not exist here. An .mdb file named in the Jet connection text is simply a SQLite file; its Jet
' database password is kept (as plain text) in the file's MSysPassword table and checked on every
' open. Only the members the program calls are here. Being source in the program, these types are
' preferred by the compiler over the ones of the same name in System.Data.dll.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' The error Jet would raise: a missing file, a wrong password, a file that already exists.
    ''' </summary>
    Public Class OleDbException
        Inherits DbException

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    ''' <summary>
    ''' Opens and creates the SQLite file named by a Jet connection text
    ''' ("Provider=...;Data Source=file;Jet OLEDB:Database Password=pw;"). ADODB and ADOX use it too.
    ''' </summary>
    Friend NotInheritable Class JetFile

        Private Const PasswordTable As String = "MSysPassword"

        Private Shared Sub Parse(ByVal text As String, ByRef file As String, ByRef password As String)
            Dim keys As New DbConnectionStringBuilder With {.ConnectionString = text}
            Dim value As Object = Nothing
            If Not keys.TryGetValue("Data Source", value) OrElse CStr(value) = "" Then
                Throw New OleDbException("The connection text names no Data Source.")
            End If
            ' The program joins paths with "\"; SQLite opens the native path.
            file = Path.GetFullPath(CStr(value).Replace("\"c, Path.DirectorySeparatorChar))
            password = If(keys.TryGetValue("Jet OLEDB:Database Password", value), CStr(value), "")
        End Sub

        Private Shared Function Connect(ByVal file As String, ByVal create As Boolean) As SqliteConnection
            Dim con As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = file, .FailIfMissing = Not create}.ConnectionString)
            con.Open()
            Return con
        End Function

        ''' <summary>
        ''' Returns an open connection, or throws when the file is missing or the password is wrong.
        ''' A file without a password opens with any password, as in Jet.
        ''' </summary>
        Friend Shared Function Open(ByVal text As String) As SqliteConnection
            Dim file As String = Nothing, password As String = Nothing
            Parse(text, file, password)
            If Not IO.File.Exists(file) Then Throw New OleDbException("Could not find file '" & file & "'.")
            Dim con = Connect(file, False)
            Try
                Using cmd = con.CreateCommand()
                    cmd.CommandText = "SELECT name FROM sqlite_master WHERE name = '" & PasswordTable & "'"
                    Dim stored As String = ""
                    If cmd.ExecuteScalar() IsNot Nothing Then
                        cmd.CommandText = "SELECT pw FROM " & PasswordTable
                        stored = Convert.ToString(cmd.ExecuteScalar())
                    End If
                    If stored <> "" AndAlso stored <> password Then Throw New OleDbException("Not a valid password.")
                End Using
            Catch
                con.Dispose()
                Throw
            End Try
            Return con
        End Function

        ''' <summary>
        ''' Creates the file with its password (ADOX Catalog.Create); fails if the file exists.
        ''' </summary>
        Friend Shared Sub Create(ByVal text As String)
            Dim file As String = Nothing, password As String = Nothing
            Parse(text, file, password)
            If IO.File.Exists(file) Then Throw New OleDbException("Database already exists.")
            Using con = Connect(file, True), cmd = con.CreateCommand()
                cmd.CommandText = "CREATE TABLE " & PasswordTable & " (pw TEXT); INSERT INTO " & PasswordTable & " VALUES (?)"
                cmd.Parameters.Add(New SqliteParameter With {.Value = password})
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' The GetSchema("Tables") answer: the user's tables, the name in column 2.
        ''' </summary>
        Friend Shared Function Tables(ByVal con As SqliteConnection) As DataTable
            Dim result As New DataTable("Tables")
            For Each name In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                result.Columns.Add(name)
            Next
            Using cmd = con.CreateCommand()
                cmd.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite!_%' ESCAPE '!' " &
                                  "AND name <> '" & PasswordTable & "' ORDER BY name"
                Using reader = cmd.ExecuteReader()
                    While reader.Read()
                        result.Rows.Add(Nothing, Nothing, reader.GetString(0), "TABLE")
                    End While
                End Using
            End Using
            Return result
        End Function
    End Class

    Public Class OleDbConnection
        Inherits DbConnection

        Private text As String = ""
        Friend Inner As SqliteConnection
        ' Commands behind readers (Fill's) hold SQLite statements; they are let go on Close, or
        ' the file would stay open.
        Friend ReadOnly Readers As New List(Of SqliteCommand)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            text = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            If text = "" Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            Inner = JetFile.Open(text)
        End Sub

        Public Overrides Sub Close()
            Readers.ForEach(Sub(cmd) cmd.Dispose())
            Readers.Clear()
            If Inner IsNot Nothing Then Inner.Dispose()
            Inner = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>
        ''' Only the "Tables" collection; restriction 3 (the type) may be Nothing or "TABLE".
        ''' </summary>
        Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
            If Not String.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase) Then
                Throw New ArgumentException("The requested collection (" & collectionName & ") is not defined.")
            End If
            If Inner Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
            Dim tables = JetFile.Tables(Inner)
            If restrictionValues IsNot Nothing AndAlso restrictionValues.Length > 3 AndAlso
               restrictionValues(3) IsNot Nothing AndAlso restrictionValues(3) <> "TABLE" Then tables.Clear()
            Return tables
        End Function

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return If(Inner Is Nothing, "", Inner.DataSource)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If Inner Is Nothing Then Throw New InvalidOperationException("Invalid operation. The connection is closed.")
            Return New OleDbTransaction(Me, Inner.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    ''' <summary>
    ''' A transaction of the connection's SQLite connection. SQLite's transactions belong to the
    ''' connection, so every command on it takes part until Commit or Rollback.
    ''' </summary>
    Public Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly con As OleDbConnection
        Private ReadOnly inner As SqliteTransaction

        Friend Sub New(ByVal con As OleDbConnection, ByVal inner As SqliteTransaction)
            Me.con = con
            Me.inner = inner
        End Sub

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return inner.IsolationLevel
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return con
            End Get
        End Property

        Public Overrides Sub Commit()
            inner.Commit()
        End Sub

        Public Overrides Sub Rollback()
            inner.Rollback()
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly values As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            DbConnection = connection
        End Sub

        Public Overrides Property CommandText As String
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        ' None: the adapter's Update runs ExecuteNonQuery for each changed row.
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
        Protected Overrides Property DbConnection As DbConnection
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return values
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return values
            End Get
        End Property

        ''' <summary>
        ''' The SQLite command for this text on the open connection, the "?" marks bound by position.
        ''' </summary>
        Private Function ToSqlite() As SqliteCommand
            Dim con = TryCast(DbConnection, OleDbConnection)
            If con Is Nothing OrElse con.Inner Is Nothing Then
                Throw New InvalidOperationException("The command requires an open and available Connection.")
            End If
            If String.IsNullOrEmpty(CommandText) Then Throw New InvalidOperationException("The CommandText property has not been initialized.")
            Dim cmd = con.Inner.CreateCommand()
            cmd.CommandText = CommandText
            For Each p As OleDbParameter In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = p.Value})
            Next
            Return cmd
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using cmd = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim cmd = ToSqlite()
            CType(DbConnection, OleDbConnection).Readers.Add(cmd)
            Return cmd.ExecuteReader(behavior)
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    ''' <summary>
    ''' Positional: the n-th parameter fills the n-th "?"; names are only labels, as in OleDb.
    ''' </summary>
    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly items As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            items.Add(p)
            Return p
        End Function

        Public Overrides Function Add(ByVal value As Object) As Integer
            items.Add(CType(value, OleDbParameter))
            Return items.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each value In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            items.Clear()
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return items
            End Get
        End Property

        Public Overrides Function GetEnumerator() As IEnumerator
            Return items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return items.FindIndex(Function(p) p.ParameterName = parameterName)
        End Function

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return items(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            items(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    ''' <summary>
    ''' Fill and Update come from DbDataAdapter: Update runs InsertCommand for Added rows,
    ''' DeleteCommand for Deleted and UpdateCommand for Modified ones, setting the parameters that
    ''' carry a SourceColumn from the row and sending the others as given.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub
    End Class

End Namespace

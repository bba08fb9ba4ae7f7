' Stand-in for Jet (MS Access) OleDb, handing on to SQLite through Mono.Data.Sqlite.
' The .mdb file that the connection string's Data Source names (|DataDirectory| = the program's folder,
' backslashes folded to "/") is a SQLite database file at that path; an empty file is an empty database.
' Provider and password keys are ignored. A missing file fails to open, as with Jet.
' Jet lets several connections of one program keep transactions on one file at once; SQLite allows one
' writer per file. So the connections of one thread to one file share one SQLite connection, and their
' transactions run as one: it commits when the last of them commits, and a rollback rolls back all.
' A SQL Server provider's connection string (Provider=SQLOLEDB, SQLNCLI..., MSOLEDBSQL) is handed on to
' SqlClient: the same string without the Provider key, commands and transactions on that connection.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _state As ConnectionState = ConnectionState.Closed
        Friend File As SqliteFile
        Friend Sql As SqlClient.SqlConnection
        Friend Transaction As OleDbTransaction
        Friend ReadOnly Readers As New List(Of OleDbDataReader)

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                For Each part As String In _connectionString.Split(";"c)
                    Dim eq As Integer = part.IndexOf("="c)
                    If eq > 0 AndAlso part.Substring(0, eq).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return part.Substring(eq + 1).Trim().Trim(""""c, "'"c)
                    End If
                Next
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' A fixed value, returned even while the connection is closed, unlike
                ' OleDbConnection, which reports the provider's version and throws when the
                ' connection is closed.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            ' This stub always throws here, unlike OleDbConnection, which passes the new name on
            ' to the provider.
            Throw New NotSupportedException()
        End Sub

        Public Overrides Sub Open()
            If _state = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            If Text.RegularExpressions.Regex.IsMatch(_connectionString, "(^|;)\s*Provider\s*=\s*""?(SQLOLEDB|SQLNCLI|MSOLEDBSQL)", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                Dim keys As New DbConnectionStringBuilder() With {.ConnectionString = _connectionString}
                keys.Remove("Provider")
                Sql = New SqlClient.SqlConnection(keys.ConnectionString)
                Sql.Open()
                _state = ConnectionState.Open
                Return
            End If
            Dim dir As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
            If String.IsNullOrEmpty(dir) Then dir = AppDomain.CurrentDomain.BaseDirectory
            Dim path As String = DataSource
            Dim at As Integer = path.IndexOf("|DataDirectory|", StringComparison.OrdinalIgnoreCase)
            If at >= 0 Then path = path.Substring(0, at) & dir.TrimEnd("/"c, "\"c) & "/" & path.Substring(at + 15)
            path = IO.Path.GetFullPath(path.Replace("\"c, "/"c).Replace("//", "/"))
            Dim found As String = SqliteFile.Find(path)
            If found Is Nothing Then Throw New FileNotFoundException("Could not find file '" & path & "'.", path)
            File = SqliteFile.Acquire(found)
            _state = ConnectionState.Open
        End Sub

        Public Overrides Sub Close()
            If _state = ConnectionState.Closed Then Return
            For Each r As OleDbDataReader In Readers.ToArray()
                r.Close()
            Next
            If Transaction IsNot Nothing Then Transaction.Rollback()
            _state = ConnectionState.Closed
            If Sql IsNot Nothing Then Sql.Close() : Sql = Nothing : Return
            File.Release()
            File = Nothing
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Public Shadows Function BeginTransaction(ByVal isolationLevel As IsolationLevel) As OleDbTransaction
            If _state <> ConnectionState.Open Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection.")
            If Transaction IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            If Sql IsNot Nothing Then
                Transaction = New OleDbTransaction(Me, isolationLevel) With {.SqlTx = Sql.BeginTransaction(isolationLevel)}
                Return Transaction
            End If
            ' On the SQLite path the isolation level is only stored for the IsolationLevel
            ' property and is never applied, unlike OleDb, which hands it to the provider.
            File.BeginTx()
            Transaction = New OleDbTransaction(Me, isolationLevel)
            Return Transaction
        End Function

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction(isolationLevel)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _connection As OleDbConnection
        Private ReadOnly _level As IsolationLevel
        Private _done As Boolean
        Friend SqlTx As SqlClient.SqlTransaction

        Friend Sub New(ByVal connection As OleDbConnection, ByVal level As IsolationLevel)
            _connection = connection : _level = level
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return If(_done, Nothing, _connection)
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return Connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return _level
            End Get
        End Property

        Public Overrides Sub Commit()
            Finish(True)
        End Sub

        Public Overrides Sub Rollback()
            Finish(False)
        End Sub

        Private Sub Finish(ByVal commit As Boolean)
            If _done Then Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            _done = True
            _connection.Transaction = Nothing
            If SqlTx Is Nothing Then
                _connection.File.EndTx(commit)
            ElseIf commit Then
                SqlTx.Commit()
            Else
                SqlTx.Rollback()
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso Not _done Then Rollback()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>One SQLite connection per file and thread, shared by the OleDbConnections open on it.</summary>
    Friend NotInheritable Class SqliteFile

        Private Shared ReadOnly OpenFiles As New Dictionary(Of String, SqliteFile)
        Private ReadOnly _key As String
        Private _users, _transactions As Integer
        Friend ReadOnly Connection As SqliteConnection

        Private Sub New(ByVal key As String, ByVal path As String)
            _key = key
            Connection = New SqliteConnection("Data Source=" & path & ";Version=3;FailIfMissing=True")
            Connection.Open()
        End Sub

        ''' <summary>The file's real path, its folders and name matched without regard to case, as on Windows.</summary>
        Friend Shared Function Find(ByVal path As String) As String
            Dim current As String = "/"
            For Each part As String In path.Split("/"c)
                If part = "" Then Continue For
                Dim match As String = Nothing
                If Directory.Exists(current) Then
                    For Each entry As String In Directory.GetFileSystemEntries(current)
                        Dim name As String = IO.Path.GetFileName(entry)
                        If name = part Then match = name : Exit For
                        If match Is Nothing AndAlso String.Equals(name, part, StringComparison.OrdinalIgnoreCase) Then match = name
                    Next
                End If
                If match Is Nothing Then Return Nothing
                current = IO.Path.Combine(current, match)
            Next
            Return If(IO.File.Exists(current), current, Nothing)
        End Function

        Friend Shared Function Acquire(ByVal path As String) As SqliteFile
            Dim key As String = path & "|" & Threading.Thread.CurrentThread.ManagedThreadId
            SyncLock OpenFiles
                Dim f As SqliteFile = Nothing
                If Not OpenFiles.TryGetValue(key, f) Then
                    f = New SqliteFile(key, path)
                    OpenFiles(key) = f
                End If
                f._users += 1
                Return f
            End SyncLock
        End Function

        Friend Sub Release()
            SyncLock OpenFiles
                _users -= 1
                If _users > 0 Then Return
                OpenFiles.Remove(_key)
            End SyncLock
            If _transactions > 0 Then Run("ROLLBACK")
            Connection.Close()
            Connection.Dispose()
        End Sub

        Friend Sub BeginTx()
            If _transactions = 0 Then Run("BEGIN")
            _transactions += 1
        End Sub

        Friend Sub EndTx(ByVal commit As Boolean)
            _transactions -= 1
            If commit Then
                If _transactions = 0 Then Run("COMMIT")
            Else
                ' With two connections in one transaction (count 2), a rollback on either one runs
                ' ROLLBACK, which drops the other's writes too, and then BEGIN again, so the
                ' other's transaction goes on but is now empty; with Jet each transaction would
                ' keep its own work.
                Run("ROLLBACK")
                If _transactions > 0 Then Run("BEGIN")
            End If
        End Sub

        Private Sub Run(ByVal sql As String)
            Using cmd As SqliteCommand = Connection.CreateCommand()
                cmd.CommandText = sql
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As SqliteException When sql = "ROLLBACK"
                    ' SQLite has already rolled back after some errors; nothing is left to undo.
                End Try
            End Using
        End Sub

    End Class

End Namespace

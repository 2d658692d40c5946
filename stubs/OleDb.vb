' Replacement of System.Data.OleDb (Jet 4.0 provider) for Mono: the classes the program and its typed
' TableAdapters use, built on System.Data.Common and handing the work to SQLite (Mono.Data.Sqlite).
' The Jet connection string names the database file ("Data Source"); the Access SQL is translated by
' JetSql (OleDbSql.vb). Jet behaviour kept: positional ? parameters, True stored as -1, dates stored as
' text "yyyy-MM-dd HH:mm:ss", a missing file does not open, "<name>.ldb" exists while the file is open.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>The column types the typed TableAdapters name (binding goes by the value's own type).</summary>
    Public Enum OleDbType
        ''' <summary>
        ''' Only seven members of the real OleDbType enum appear here, each with the same number as
        ''' in System.Data.OleDb.
        ''' </summary>
        SmallInt = 2 : [Integer] = 3 : [Single] = 4 : [Double] = 5 : [Date] = 7 : [Boolean] = 11 : VarWChar = 202
    End Enum

    ''' <summary>
    ''' An empty builder in this stub: unlike the real OleDbConnectionStringBuilder, it has no
    ''' Provider, DataSource or FileName properties and only the keyword access of
    ''' DbConnectionStringBuilder.
    ''' </summary>
    Public Class OleDbConnectionStringBuilder
        Inherits DbConnectionStringBuilder
    End Class

    Public Class OleDbConnection
        Inherits DbConnection

        Friend Native As SqliteConnection
        Private _connectionString As String = String.Empty
        Private _file As String = String.Empty
        Private ReadOnly Readers As New List(Of KeyValuePair(Of SqliteCommand, SqliteDataReader))
        Private Shared ReadOnly Locks As New Dictionary(Of String, Integer)(StringComparer.Ordinal)

        Shared Sub New()
            JetSql.Register()
            ' Jet removes the lock file when the last connection goes, also at the end of the program.
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Array.ForEach(Locks.Keys.ToArray(), AddressOf File.Delete)
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If Native IsNot Nothing Then Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                _connectionString = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>The database file while open.</summary>
        Friend ReadOnly Property FileName As String
            Get
                Return _file
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return String.Empty
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return DataSourceOf(_connectionString)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' A closed connection gives an empty string in this stub, unlike the real
                ' OleDbConnection, which throws InvalidOperationException when ServerVersion is
                ' read while closed.
                Return If(Native Is Nothing, String.Empty, Native.ServerVersion)
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Native Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Native IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim source As String = DataSourceOf(_connectionString)
            If source = String.Empty Then Throw New InvalidOperationException("The 'Data Source' of the connection string is empty; no database file to open.")
            Dim f As String = RealPath(source)
            ' A missing file throws FileNotFoundException in this stub, while the real Jet
            ' provider reports it from Open as an OleDbException.
            If Not File.Exists(f) Then Throw New FileNotFoundException("Could not find file '" & source & "'.", source)
            Dim cn As SqliteConnection = OpenFile(f)
            Try
                Using c As SqliteCommand = cn.CreateCommand()
                    ' Fails here, not at the first query, when the file is no database.
                    c.CommandText = "PRAGMA synchronous = OFF; SELECT COUNT(*) FROM sqlite_master"
                    c.ExecuteScalar()
                End Using
            Catch
                cn.Dispose()
                Throw
            End Try
            Native = cn
            _file = f
            SetLock(f, 1)
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        ''' <summary>Frees the command of each closed reader: a statement left over keeps the file open.</summary>
        Friend Sub Track(ByVal c As SqliteCommand, ByVal r As SqliteDataReader)
            For Each p As KeyValuePair(Of SqliteCommand, SqliteDataReader) In Readers.Where(Function(x) x.Value.IsClosed).ToList()
                p.Key.Dispose()
                Readers.Remove(p)
            Next
            Readers.Add(New KeyValuePair(Of SqliteCommand, SqliteDataReader)(c, r))
        End Sub

        Public Overrides Sub Close()
            If Native Is Nothing Then Return
            Try
                For Each p As KeyValuePair(Of SqliteCommand, SqliteDataReader) In Readers
                    p.Key.Dispose()
                Next
                Readers.Clear()
                Native.Dispose()
            Finally
                Native = Nothing
                SetLock(_file, -1)
                OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
            End Try
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' As the OLE DB connection: closed and without connection string afterwards.
            If disposing Then
                Close()
                _connectionString = String.Empty
            End If
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If Native Is Nothing Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection.")
            ' The isolationLevel argument is ignored in this stub, unlike the real
            ' OleDbConnection, which passes the requested level to the provider.
            Return New OleDbTransaction(Me, Native.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand(String.Empty, Me)
        End Function

        ''' <summary>Jet pools nothing here: connections are released on Close.</summary>
        Public Shared Sub ReleaseObjectPool()
        End Sub

        ''' <summary>An open SQLite connection to the file (which SQLite creates when it is missing).</summary>
        Friend Shared Function OpenFile(ByVal f As String) As SqliteConnection
            Dim b As New DbConnectionStringBuilder()
            b("Data Source") = f
            b("Version") = 3
            Dim cn As New SqliteConnection(b.ConnectionString)
            cn.Open()
            Return cn
        End Function

        ''' <summary>The file in "Data Source" of a Jet connection string ("" when there is none).</summary>
        Friend Shared Function DataSourceOf(ByVal connectionString As String) As String
            If String.IsNullOrEmpty(connectionString) Then Return String.Empty
            Dim b As New DbConnectionStringBuilder()
            b.ConnectionString = connectionString
            Dim v As Object = Nothing
            If b.TryGetValue("Data Source", v) Then Return CStr(v).Trim()
            Return String.Empty
        End Function

        ''' <summary>A Windows-style path as a path of this system: "\" becomes "/", a drive letter is
        ''' dropped and each part is looked up regardless of case (the native SQLite code sees no IOMAP).</summary>
        Friend Shared Function RealPath(ByVal p As String) As String
            p = p.Replace("\"c, "/"c)
            If p.Length >= 2 AndAlso p(1) = ":"c AndAlso Char.IsLetter(p(0)) Then p = p.Substring(2)
            If p.Length > 1 Then p = p.TrimEnd("/"c)
            If p = String.Empty OrElse File.Exists(p) OrElse Directory.Exists(p) Then Return p
            Dim dir As String = Path.GetDirectoryName(p), name As String = Path.GetFileName(p)
            If String.IsNullOrEmpty(dir) Then Return p
            dir = RealPath(dir)
            If Directory.Exists(dir) Then
                For Each entry As String In Directory.GetFileSystemEntries(dir)
                    If String.Equals(Path.GetFileName(entry), name, StringComparison.OrdinalIgnoreCase) Then Return entry
                Next
            End If
            Return Path.Combine(dir, name)
        End Function

        Private Shared Sub SetLock(ByVal db As String, ByVal change As Integer)
            Dim ldb As String = Path.ChangeExtension(Path.GetFullPath(db), ".ldb")
            SyncLock Locks
                Dim n As Integer
                Locks.TryGetValue(ldb, n)
                n += change
                Try
                    If n > 0 Then
                        Locks(ldb) = n
                        If Not File.Exists(ldb) Then File.WriteAllText(ldb, Environment.MachineName & " " & Environment.UserName)
                    Else
                        Locks.Remove(ldb)
                        File.Delete(ldb)
                    End If
                Catch ex As IOException
                Catch ex As UnauthorizedAccessException
                End Try
            End SyncLock
        End Sub
    End Class

    Public Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _connection As OleDbConnection
        Friend ReadOnly Native As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection, ByVal native As SqliteTransaction)
            _connection = connection
            Me.Native = native
        End Sub

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                ' A fixed value in this stub; the real OleDbTransaction reports the level the
                ' transaction was begun with.
                Return IsolationLevel.ReadCommitted
            End Get
        End Property

        Public Overrides Sub Commit()
            Native.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Native.Rollback()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Native.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class OleDbCommand
        Inherits DbCommand

        Private _connection As OleDbConnection
        Private _transaction As OleDbTransaction
        Private ReadOnly _parameters As New OleDbParameterCollection()
        Private _commandText As String = String.Empty

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(ByVal value As String)
                _commandText = If(value, String.Empty)
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer = 30
        ''' <summary>
        ''' CommandType is stored but never read when the command runs, so StoredProcedure and
        ''' TableDirect are not honoured here, unlike the real OleDbCommand.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(ByVal value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return _transaction
            End Get
            Set(ByVal value As OleDbTransaction)
                _transaction = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return _transaction
            End Get
            Set(ByVal value As DbTransaction)
                _transaction = CType(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>
        ''' Empty in this stub; the real Cancel asks the provider to stop a running command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim n As Integer
            OpenNative("ExecuteNonQuery")
            If JetSql.TryRun(_connection, _commandText, n) Then Return n
            Using c As SqliteCommand = NativeCommand("ExecuteNonQuery")
                Return c.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using c As SqliteCommand = NativeCommand("ExecuteScalar"), r As SqliteDataReader = c.ExecuteReader()
                ' Nothing when there is no row, DBNull for a NULL value.
                If r.FieldCount = 0 OrElse Not r.Read() Then Return Nothing
                Return r.GetValue(0)
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Dim c As SqliteCommand = NativeCommand("ExecuteReader")
            ' CloseConnection is stripped, so closing the reader leaves the connection open in
            ' this stub, unlike the real OleDbCommand, where that behavior closes the connection
            ' with the reader.
            Dim r As SqliteDataReader = c.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
            _connection.Track(c, r)
            Return r
        End Function

        Private Function OpenNative(ByVal method As String) As SqliteConnection
            If _connection Is Nothing Then Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            If _connection.Native Is Nothing Then Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            Return _connection.Native
        End Function

        ''' <summary>The SQLite command: translated text, the ? parameters bound in order.</summary>
        Private Function NativeCommand(ByVal method As String) As SqliteCommand
            Dim c As SqliteCommand = OpenNative(method).CreateCommand()
            c.CommandText = JetSql.Translate(_commandText)
            c.CommandTimeout = CommandTimeout
            ' No check is made here that a command on a connection with a pending transaction has
            ' its Transaction set, unlike the real OleDbCommand, which throws
            ' InvalidOperationException in that case.
            If _transaction IsNot Nothing Then c.Transaction = _transaction.Native
            For Each p As OleDbParameter In _parameters
                ' Output, InputOutput and ReturnValue parameters never get a value back in this
                ' stub, unlike the real OleDbCommand, which writes the provider's results into
                ' them.
                If p.Direction = ParameterDirection.Input OrElse p.Direction = ParameterDirection.InputOutput Then
                    c.Parameters.Add(New SqliteParameter() With {.Value = JetSql.ToSqlite(p.Value)})
                End If
            Next
            Return c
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

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal srcColumn As String)
            ParameterName = name
            OleDbType = dataType
            Me.Size = size
            SourceColumn = srcColumn
        End Sub

        ''' <summary>
        ''' OleDbType and DbType are two independent properties in this stub, while in the real
        ''' OleDbParameter setting one changes the other to match.
        ''' </summary>
        Public Property OleDbType As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = String.Empty
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = String.Empty
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _items As New List(Of OleDbParameter)

        Public Overloads Function Add(ByVal value As OleDbParameter) As OleDbParameter
            ' Nothing and a parameter already held by another collection are both accepted here,
            ' unlike the real OleDbParameterCollection, which throws ArgumentNullException or
            ' ArgumentException for them.
            _items.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(ByVal value As Object) As Integer
            _items.Add(CType(value, OleDbParameter))
            Return _items.Count - 1
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Default Public Shadows Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return _items(index)
            End Get
            Set(ByVal value As OleDbParameter)
                _items(index) = value
            End Set
        End Property

        Private Function IndexOfName(ByVal parameterName As String) As Integer
            Dim i As Integer = IndexOf(parameterName)
            If i < 0 Then Throw New IndexOutOfRangeException("An OleDbParameter with ParameterName '" & parameterName & "' is not contained by this OleDbParameterCollection.")
            Return i
        End Function

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _items
            End Get
        End Property

        Public Overrides Sub Clear()
            _items.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return _items.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(_items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _items.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return _items(index)
        End Function

        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return _items(IndexOfName(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return _items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return _items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            _items.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            _items.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            _items.RemoveAt(IndexOfName(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            _items(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            _items(IndexOfName(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

    ''' <summary>
    ''' Unlike the real OleDbDataAdapter, this stub declares no RowUpdating or RowUpdated events, so
    ''' no handler can observe or change the rows that Update sends.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Me.SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>The adapter owns a connection of its own, opened and closed by Fill.</summary>
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            Me.SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return CType(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return CType(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return CType(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(ByVal value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

End Namespace

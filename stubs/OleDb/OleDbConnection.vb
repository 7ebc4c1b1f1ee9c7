' Stand-in for the Jet OLE DB provider, which Mono lacks (its System.Data.OleDb throws
' NotImplementedException): the connection, its transaction and the provider's exception, handing
' on to SQLite through Mono.Data.Sqlite. Declared in System.Data.OleDb, so the program's calls bind
' here unchanged. The Data Source of the Jet connection string names the SQLite file.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A connection to the file that the Jet string's Data Source names, for example
    ''' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\DB\Shop.mdb". |DataDirectory| is
    ''' the AppDomain's DataDirectory value, else the program folder, and every "\" becomes the
    ''' system's separator. As with Jet, a missing file is an error: SQLite would make a new one.
    ''' </summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private Text As String = ""
        Friend Inner As SqliteConnection
        Friend CurrentTransaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return Text
            End Get
            Set(value As String)
                If State <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("Not allowed to change the 'ConnectionString' property. The connection's current state is open.")
                End If
                Text = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim builder As New DbConnectionStringBuilder With {.ConnectionString = Text}
                Dim source As Object = Nothing
                If builder.TryGetValue("Data Source", source) Then Return CStr(source)
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' The file the Data Source names, with |DataDirectory| expanded.
        ''' </summary>
        Friend ReadOnly Property FilePath As String
            Get
                Dim path As String = DataSource
                If path.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase) Then
                    Dim folder As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                    If String.IsNullOrEmpty(folder) Then folder = AppDomain.CurrentDomain.BaseDirectory
                    path = folder.TrimEnd("\"c, "/"c) & "\" & path.Substring("|DataDirectory|".Length).TrimStart("\"c, "/"c)
                End If
                Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            If State <> ConnectionState.Closed Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            If Text = "" Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If
            Dim path As String = FilePath
            If Not File.Exists(path) Then
                Throw New OleDbException(String.Format("Could not find file '{0}'.", path))
            End If
            Dim builder As New DbConnectionStringBuilder
            builder("Data Source") = path
            builder("Version") = 3
            Inner = New SqliteConnection(builder.ConnectionString)
            Try
                Inner.Open()
            Catch ex As SqliteException
                Inner.Dispose()
                Inner = Nothing
                Throw New OleDbException(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Closing rolls back a pending transaction and releases the file.
        ''' </summary>
        Public Overrides Sub Close()
            If CurrentTransaction IsNot Nothing Then CurrentTransaction.Rollback()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException("A Jet database is one file; open another connection instead.")
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.ReadCommitted)
        End Function

        Public Shadows Function BeginTransaction(isolationLevel As IsolationLevel) As OleDbTransaction
            If State <> ConnectionState.Open Then
                Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            End If
            If CurrentTransaction IsNot Nothing Then
                Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            End If
            If isolationLevel = IsolationLevel.Unspecified Then isolationLevel = IsolationLevel.ReadCommitted
            CurrentTransaction = New OleDbTransaction(Me, Inner.BeginTransaction(), isolationLevel)
            Return CurrentTransaction
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return BeginTransaction(isolationLevel)
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' A local transaction; as with OLE DB, each command run inside it must name it in Transaction.
    ''' </summary>
    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private Owner As OleDbConnection
        Friend Inner As SqliteTransaction
        Private ReadOnly Level As IsolationLevel

        Friend Sub New(connection As OleDbConnection, inner As SqliteTransaction, isolationLevel As IsolationLevel)
            Owner = connection
            Me.Inner = inner
            Level = isolationLevel
        End Sub

        ''' <summary>
        ''' Nothing once committed or rolled back.
        ''' </summary>
        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return Owner
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return Owner
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return Level
            End Get
        End Property

        Public Overrides Sub Commit()
            Finish().Commit()
        End Sub

        Public Overrides Sub Rollback()
            Finish().Rollback()
        End Sub

        Private Function Finish() As SqliteTransaction
            If Owner Is Nothing Then
                Throw New InvalidOperationException("This OleDbTransaction has completed; it is no longer usable.")
            End If
            Owner.CurrentTransaction = Nothing
            Owner = Nothing
            Return Inner
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso Owner IsNot Nothing Then Rollback()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' What the provider raises; the message is SQLite's own.
    ''' </summary>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Friend Sub New(message As String)
            MyBase.New(message)
            HResult = &H80004005
        End Sub

        Friend Sub New(inner As SqliteException)
            MyBase.New(inner.Message, inner)
            HResult = &H80004005
        End Sub
    End Class

End Namespace

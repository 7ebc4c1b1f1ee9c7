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
        Implements IDisposable

        Friend Inner As SqliteConnection
        Friend CurrentTransaction As OleDbTransaction

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As ConnectionState
            Get
                If Inner Is Nothing Then Return ConnectionState.Closed
                Return Inner.State
            End Get
        End Property

        ''' <summary>
        ''' The file the Data Source names, with |DataDirectory| expanded.
        ''' </summary>
        Private Function FilePath() As String
            Dim builder As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim source As Object = ""
            builder.TryGetValue("Data Source", source)
            Dim path As String = CStr(source)
            If path.StartsWith("|DataDirectory|", StringComparison.OrdinalIgnoreCase) Then
                Dim folder As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                If String.IsNullOrEmpty(folder) Then folder = AppDomain.CurrentDomain.BaseDirectory
                path = folder.TrimEnd("\"c, "/"c) & "\" & path.Substring("|DataDirectory|".Length).TrimStart("\"c, "/"c)
            End If
            Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        Public Sub Open()
            If State <> ConnectionState.Closed Then
                Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            End If
            Dim path As String = FilePath()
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
        Public Sub Close()
            If CurrentTransaction IsNot Nothing Then CurrentTransaction.Rollback()
            If Inner IsNot Nothing Then
                Inner.Dispose()
                Inner = Nothing
            End If
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            If State <> ConnectionState.Open Then
                Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
            End If
            If CurrentTransaction IsNot Nothing Then
                Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
            End If
            CurrentTransaction = New OleDbTransaction(Me, Inner.BeginTransaction())
            Return CurrentTransaction
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' A local transaction; as with OLE DB, each command run inside it must name it in Transaction.
    ''' </summary>
    Public NotInheritable Class OleDbTransaction
        Implements IDisposable

        Private Owner As OleDbConnection
        Friend Inner As SqliteTransaction

        Friend Sub New(connection As OleDbConnection, inner As SqliteTransaction)
            Owner = connection
            Me.Inner = inner
        End Sub

        ''' <summary>
        ''' Nothing once committed or rolled back.
        ''' </summary>
        Public ReadOnly Property Connection As OleDbConnection
            Get
                Return Owner
            End Get
        End Property

        Public Sub Commit()
            Finish().Commit()
        End Sub

        Public Sub Rollback()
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

        Public Sub Dispose() Implements IDisposable.Dispose
            If Owner IsNot Nothing Then Rollback()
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

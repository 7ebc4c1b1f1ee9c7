' Stand-in for the Jet OLE DB provider, which Mono lacks (its System.Data.OleDb throws
' NotImplementedException): the command, its parameters and the data adapter, handing on to SQLite
' through Mono.Data.Sqlite. Only what SQLite does not take of the Access SQL the program sends is
' translated (ToSqlite below).
Imports System.Data.Common
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private Owner As OleDbConnection
        Private Pending As OleDbTransaction
        Private ReadOnly List As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Owner = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            CommandText = cmdText
            Owner = connection
            Pending = transaction
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return Owner
            End Get
            Set(value As OleDbConnection)
                Owner = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return Owner
            End Get
            Set(value As DbConnection)
                Owner = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows Property Transaction As OleDbTransaction
            Get
                Return Pending
            End Get
            Set(value As OleDbTransaction)
                Pending = value
            End Set
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Pending
            End Get
            Set(value As DbTransaction)
                Pending = DirectCast(value, OleDbTransaction)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return List
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return List
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return CreateParameter()
        End Function

        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = CreateInner("ExecuteNonQuery")
                Try
                    Return command.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(ex)
                End Try
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using reader As OleDbDataReader = ExecuteReader()
                If reader.Read() AndAlso reader.FieldCount > 0 Then Return reader.GetValue(0)
                Return Nothing
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim command As SqliteCommand = CreateInner("ExecuteReader")
            Try
                ' KeyInfo would make SQLite add hidden rowid columns; the key columns are
                ' described anyway.
                Return New OleDbDataReader(command.ExecuteReader(behavior And Not CommandBehavior.KeyInfo), command)
            Catch ex As SqliteException
                command.Dispose()
                Throw New OleDbException(ex)
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' The SQLite command for one execution, with the checks OLE DB makes first. Parameters
        ''' are bound by position, as OLE DB binds them: their names are not looked at.
        ''' </summary>
        Private Function CreateInner(method As String) As SqliteCommand
            If Owner Is Nothing Then
                Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            End If
            If Owner.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            ' A transaction already committed or rolled back is dropped, as ADO.NET does.
            If Pending IsNot Nothing AndAlso Pending.Connection Is Nothing Then Pending = Nothing
            If Owner.CurrentTransaction IsNot Nothing AndAlso Pending IsNot Owner.CurrentTransaction Then
                Throw New InvalidOperationException(method & " requires the command to have a transaction when the connection assigned to the command is in a pending local transaction.  The Transaction property of the command has not been initialized.")
            End If
            If CommandType <> CommandType.Text Then
                Throw New NotSupportedException("Only CommandType.Text is supported.")
            End If

            Dim command As New SqliteCommand(ToSqlite(CommandText), Owner.Inner) With {
                .CommandTimeout = CommandTimeout
            }
            If Pending IsNot Nothing Then command.Transaction = Pending.Inner
            For Each parameter As OleDbParameter In List
                command.Parameters.Add(New SqliteParameter With {.Value = If(parameter.Value, DBNull.Value)})
            Next
            Return command
        End Function

        Private Shared ReadOnly CounterKey As New Regex("\bCOUNTER(\s+CONSTRAINT\s+\w+)?\s+PRIMARY\s+KEY\b", RegexOptions.IgnoreCase)
        Private Shared ReadOnly Identity As New Regex("@@IDENTITY\b", RegexOptions.IgnoreCase)
        Private Shared ReadOnly NamedMarker As New Regex("(?<![\w@])@\w+")

        ''' <summary>
        ''' Access SQL as SQLite takes it. Text in quotes or brackets is left as it is; in the rest:
        ''' - "COUNTER [CONSTRAINT name] PRIMARY KEY" (ToSql.ConstructSQL and the STATS table in
        '''   ToSql.New) becomes "INTEGER [CONSTRAINT name] PRIMARY KEY AUTOINCREMENT": only an
        '''   INTEGER key counts up in SQLite, and AUTOINCREMENT keeps Jet's rule that a number once
        '''   given is not given again.
        ''' - @@IDENTITY, Jet's last counter value, becomes last_insert_rowid().
        ''' - a named marker such as @Name becomes ?, so parameters bind by position as in OLE DB.
        ''' </summary>
        Friend Shared Function ToSqlite(sql As String) As String
            Dim result As New StringBuilder
            Dim start As Integer = 0
            Dim i As Integer = 0
            Do While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse c = """"c OrElse c = "["c Then
                    result.Append(TranslateCode(sql.Substring(start, i - start)))
                    Dim closing As Char = If(c = "["c, "]"c, c)
                    Dim j As Integer = i + 1
                    Do While j < sql.Length
                        If sql(j) = closing Then
                            ' A doubled quote stays inside the quoted text.
                            If closing <> "]"c AndAlso j + 1 < sql.Length AndAlso sql(j + 1) = closing Then
                                j += 2
                                Continue Do
                            End If
                            Exit Do
                        End If
                        j += 1
                    Loop
                    start = Math.Min(j + 1, sql.Length)
                    result.Append(sql, i, start - i)
                    i = start
                Else
                    i += 1
                End If
            Loop
            result.Append(TranslateCode(sql.Substring(start)))
            Return result.ToString()
        End Function

        Private Shared Function TranslateCode(code As String) As String
            code = CounterKey.Replace(code, "INTEGER$1 PRIMARY KEY AUTOINCREMENT")
            code = Identity.Replace(code, "last_insert_rowid()")
            Return NamedMarker.Replace(code, "?")
        End Function
    End Class

    ''' <summary>
    ''' The OLE DB type codes (DBTYPE_*), for parameters made with a type.
    ''' </summary>
    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Single] = 4
        [Double] = 5
        Currency = 6
        [Date] = 7
        BSTR = 8
        [Boolean] = 11
        [Variant] = 12
        [Decimal] = 14
        TinyInt = 16
        UnsignedTinyInt = 17
        BigInt = 20
        Guid = 72
        Binary = 128
        [Char] = 129
        WChar = 130
        Numeric = 131
        DBDate = 133
        DBTime = 134
        DBTimeStamp = 135
        VarChar = 200
        LongVarChar = 201
        VarWChar = 202
        LongVarWChar = 203
        VarBinary = 204
        LongVarBinary = 205
    End Enum

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Property OleDbType As OleDbType = OleDbType.VarWChar
        Public Overrides Property DbType As DbType = DbType.String
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.String
            OleDbType = OleDbType.VarWChar
        End Sub
    End Class

    ''' <summary>
    ''' The parameters in the order the ? markers take them.
    ''' </summary>
    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly Items As New List(Of OleDbParameter)

        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            Items.Add(value)
            Return value
        End Function

        Public Overloads Function Add(name As String, dataType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType))
        End Function

        Public Overloads Function Add(name As String, dataType As OleDbType, size As Integer) As OleDbParameter
            Return Add(New OleDbParameter(name, dataType, size))
        End Function

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(name, value))
        End Function

        Default Public Shadows Property Item(index As Integer) As OleDbParameter
            Get
                Return Items(index)
            End Get
            Set(value As OleDbParameter)
                Items(index) = value
            End Set
        End Property

        Default Public Shadows Property Item(name As String) As OleDbParameter
            Get
                Return Items(IndexOf(name))
            End Get
            Set(value As OleDbParameter)
                Items(IndexOf(name)) = value
            End Set
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return Items
            End Get
        End Property

        Public Overrides Function Add(value As Object) As Integer
            Items.Add(DirectCast(value, OleDbParameter))
            Return Items.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each value As Object In values
                Add(value)
            Next
        End Sub

        Public Overrides Sub Clear()
            Items.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            DirectCast(Items, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return Items.GetEnumerator()
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return Items.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return Items.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            Items.Insert(index, DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            Items.Remove(DirectCast(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            Items.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            Items.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return Items(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return Items(IndexOf(parameterName))
        End Function

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            Items(index) = DirectCast(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            Items(IndexOf(parameterName)) = DirectCast(value, OleDbParameter)
        End Sub
    End Class

    ''' <summary>
    ''' Fills DataTables (and writes them back) through OleDbCommands; the work is DbDataAdapter's.
    ''' </summary>
    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.InsertCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.UpdateCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return DirectCast(MyBase.DeleteCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

End Namespace

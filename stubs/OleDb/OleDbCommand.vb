' Stand-in for the Jet OLE DB provider, which Mono lacks (its System.Data.OleDb throws
' NotImplementedException): the command and its parameters, handing on to SQLite
' through Mono.Data.Sqlite. Only what SQLite does not take of the Access SQL the program sends is
' translated (ToSqlite below).
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Implements IDisposable

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection, transaction As OleDbTransaction)
            Me.New(cmdText, connection)
            Me.Transaction = transaction
        End Sub

        Public Property CommandText As String = ""
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = CreateInner("ExecuteNonQuery")
                Try
                    Return command.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(ex)
                End Try
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using command As SqliteCommand = CreateInner("ExecuteScalar")
                Try
                    Return command.ExecuteScalar()
                Catch ex As SqliteException
                    Throw New OleDbException(ex)
                End Try
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim command As SqliteCommand = CreateInner("ExecuteReader")
            Try
                Return New OleDbDataReader(command.ExecuteReader(), command)
            Catch ex As SqliteException
                command.Dispose()
                Throw New OleDbException(ex)
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' The SQLite command for one execution, with the checks OLE DB makes first. Parameters
        ''' are bound by position, as OLE DB binds them: their names are not looked at.
        ''' </summary>
        Private Function CreateInner(method As String) As SqliteCommand
            If Connection Is Nothing Then
                Throw New InvalidOperationException(method & ": Connection property has not been initialized.")
            End If
            If Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException(method & " requires an open and available Connection. The connection's current state is closed.")
            End If
            ' A transaction already committed or rolled back is dropped, as ADO.NET does.
            If Transaction IsNot Nothing AndAlso Transaction.Connection Is Nothing Then Transaction = Nothing
            If Connection.CurrentTransaction IsNot Nothing AndAlso Transaction IsNot Connection.CurrentTransaction Then
                Throw New InvalidOperationException(method & " requires the command to have a transaction when the connection assigned to the command is in a pending local transaction.  The Transaction property of the command has not been initialized.")
            End If
            If CommandType <> CommandType.Text Then
                Throw New NotSupportedException("Only CommandType.Text is supported.")
            End If

            Dim command As New SqliteCommand(ToSqlite(CommandText), Connection.Inner)
            If Transaction IsNot Nothing Then command.Transaction = Transaction.Inner
            For Each parameter As OleDbParameter In Parameters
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

    Public NotInheritable Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    ''' <summary>
    ''' The parameters in the order the ? markers take them.
    ''' </summary>
    Public NotInheritable Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = name, .Value = value}
            Add(parameter)
            Return parameter
        End Function
    End Class

End Namespace

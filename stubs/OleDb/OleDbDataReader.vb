' Stand-in for the Jet OLE DB provider, which Mono lacks (its System.Data.OleDb throws
' NotImplementedException): the data reader, handing on to a Mono.Data.Sqlite reader. Each column
' gives the .NET type Jet gives for its Access type, whatever SQLite stored in it.
Imports System.Data.Common
Imports System.Globalization
Imports System.Reflection
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Reads rows as Jet would give them. SQLite keeps a value as it came when the column's type
    ''' can't take it: the program writes numbers as quoted text with a decimal comma
    ''' (Helper.InsertRecords turns "12.50" into '12,50', which Jet reads as 12.5 on a Greek system)
    ''' and Yes/No cells as 'True'/'False' (Helper.UpdateRow). Such a value is converted here, on
    ''' reading: text in a number column is read with either "," or "." as the decimal sign; text in
    ''' a Yes/No column is True for "true", "yes", "on" or a number other than 0; text in a date column
    ''' is parsed, a number there is an OLE Automation date. A value that still doesn't fit reads as
    ''' DBNull (Jet would have refused it when written).
    ''' </summary>
    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly Inner As SqliteDataReader
        Private ReadOnly Command As SqliteCommand
        Private Types() As Type

        ' Mono.Data.Sqlite converts by the declared type itself, silently wrongly for such values
        ' ('12,50' as a DECIMAL gives 12, 'True' as a YesNo gives False). Marking its column types
        ' as Object, which it does for declared types it doesn't know, makes it hand over what
        ' SQLite stored. If this Mono.Data.Sqlite has no such members, its own conversion stays.
        Private Shared ReadOnly ColumnType As MethodInfo = GetType(SqliteDataReader).GetMethod("GetSQLiteType", BindingFlags.Instance Or BindingFlags.NonPublic)
        Private Shared ReadOnly ColumnDbType As FieldInfo = If(ColumnType Is Nothing, Nothing, ColumnType.ReturnType.GetField("Type", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic))

        Friend Sub New(inner As SqliteDataReader, command As SqliteCommand)
            Me.Inner = inner
            Me.Command = command
            DescribeColumns()
        End Sub

        Private Sub DescribeColumns()
            Types = New Type(Inner.VisibleFieldCount - 1) {}
            For i As Integer = 0 To Types.Length - 1
                Types(i) = JetType(Inner.GetDataTypeName(i))
                If ColumnDbType IsNot Nothing Then ColumnDbType.SetValue(ColumnType.Invoke(Inner, New Object() {i}), DbType.Object)
                ' A computed column such as COUNT(*) has no declared type: it keeps SQLite's.
                If Types(i) Is Nothing Then Types(i) = Inner.GetFieldType(i)
            Next
        End Sub

        ''' <summary>
        ''' The .NET type Jet gives an Access type, Nothing for none or an unknown one.
        ''' </summary>
        Private Shared Function JetType(declared As String) As Type
            If String.IsNullOrEmpty(declared) Then Return Nothing
            Dim name As String = declared.Split("("c)(0).Trim().ToUpperInvariant()
            Select Case name
                Case "COUNTER", "AUTOINCREMENT", "INTEGER", "INT", "LONG"
                    Return GetType(Integer)
                Case "SHORT", "SMALLINT"
                    Return GetType(Short)
                Case "BYTE", "TINYINT"
                    Return GetType(Byte)
                Case "NUMBER", "DOUBLE", "FLOAT"
                    Return GetType(Double)
                Case "SINGLE", "REAL"
                    Return GetType(Single)
                Case "DECIMAL", "NUMERIC", "CURRENCY", "MONEY"
                    Return GetType(Decimal)
                Case "YESNO", "BIT", "LOGICAL", "BOOLEAN"
                    Return GetType(Boolean)
                Case "DATETIME", "DATE", "TIME"
                    Return GetType(Date)
                Case "TEXT", "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "MEMO", "LONGTEXT", "STRING"
                    Return GetType(String)
                Case "BINARY", "VARBINARY", "LONGBINARY", "OLEOBJECT", "BLOB"
                    Return GetType(Byte())
                Case Else
                    Return Nothing
            End Select
        End Function

        ''' <summary>
        ''' What SQLite stored, as the column's type.
        ''' </summary>
        Private Shared Function ToJet(value As Object, target As Type) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            If target Is Nothing OrElse target Is GetType(Object) OrElse value.GetType() Is target Then Return value
            Dim text As String = TryCast(value, String)
            Try
                If target Is GetType(String) Then
                    Return Convert.ToString(value, CultureInfo.InvariantCulture)
                ElseIf target Is GetType(Boolean) Then
                    If text Is Nothing Then Return Convert.ToDouble(value, CultureInfo.InvariantCulture) <> 0
                    Select Case text.Trim().ToLowerInvariant()
                        Case "true", "yes", "on"
                            Return True
                        Case "false", "no", "off"
                            Return False
                    End Select
                    Dim number As Double
                    If ParseNumber(text, number) Then Return number <> 0
                ElseIf target Is GetType(Date) Then
                    If text Is Nothing Then Return Date.FromOADate(Convert.ToDouble(value, CultureInfo.InvariantCulture))
                    Dim moment As Date
                    If Date.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, moment) OrElse
                       Date.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, moment) Then Return moment
                ElseIf target Is GetType(Byte()) Then
                    Return value
                ElseIf text Is Nothing Then
                    Return Convert.ChangeType(value, target, CultureInfo.InvariantCulture)
                Else
                    Dim number As Double
                    If target Is GetType(Decimal) Then
                        Dim exact As Decimal
                        If Decimal.TryParse(text.Trim().Replace(","c, "."c), NumberStyles.Float, CultureInfo.InvariantCulture, exact) Then Return exact
                    ElseIf ParseNumber(text, number) Then
                        Return Convert.ChangeType(number, target, CultureInfo.InvariantCulture)
                    End If
                End If
            Catch ex As Exception When TypeOf ex Is OverflowException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
            End Try
            Return DBNull.Value
        End Function

        ''' <summary>
        ''' A number written with "," or "." as its decimal sign.
        ''' </summary>
        Private Shared Function ParseNumber(text As String, ByRef number As Double) As Boolean
            Return Double.TryParse(text.Trim().Replace(","c, "."c), NumberStyles.Float, CultureInfo.InvariantCulture, number)
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return Types.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return Inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return Inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return Inner.RecordsAffected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Try
                Return Inner.Read()
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
        End Function

        Public Overrides Function NextResult() As Boolean
            Try
                If Not Inner.NextResult() Then Return False
            Catch ex As SqliteException
                Throw New OleDbException(ex)
            End Try
            DescribeColumns()
            Return True
        End Function

        Public Overrides Sub Close()
            If Not Inner.IsClosed Then Inner.Close()
            Command.Dispose()
        End Sub

        Public Overrides Function GetName(ordinal As Integer) As String
            Return Inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Return Inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return Inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return Types(ordinal)
        End Function

        ''' <summary>
        ''' SQLite's description of the columns, with the types given here. A text column's size
        ''' stays unlimited: SQLite doesn't hold a value to TEXT(n) as Jet does, and a DataTable
        ''' loaded with a MaxLength would refuse a longer value already stored.
        ''' </summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As DataTable = Inner.GetSchemaTable()
            schema.Columns("DataType").ReadOnly = False
            For Each row As DataRow In schema.Rows
                Dim ordinal As Integer = CInt(row("ColumnOrdinal"))
                If ordinal < Types.Length Then row("DataType") = Types(ordinal)
            Next
            Return schema
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            Return ToJet(Inner.GetValue(ordinal), Types(ordinal))
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim count As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To count - 1
                values(i) = GetValue(i)
            Next
            Return count
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return TypeOf GetValue(ordinal) Is DBNull
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As Date
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return New Guid(CStr(GetValue(ordinal)))
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Dim data() As Byte = DirectCast(GetValue(ordinal), Byte())
            If buffer Is Nothing Then Return data.Length
            Dim count As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            Array.Copy(data, dataOffset, buffer, bufferOffset, count)
            Return count
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Dim data As String = GetString(ordinal)
            If buffer Is Nothing Then Return data.Length
            Dim count As Integer = CInt(Math.Max(0, Math.Min(length, data.Length - dataOffset)))
            data.CopyTo(CInt(dataOffset), buffer, bufferOffset, count)
            Return count
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

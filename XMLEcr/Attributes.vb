''' <summary>
''' Describes one programmable register field. The parameterless constructor leaves every member at
''' its default, except Enums, which starts as an empty list.
''' </summary>
Public Class Attributes
    ''' <summary>
    ''' Assigns nothing, so every value comes from property setters called afterwards, and Enums
    ''' keeps its initial empty list unless a setter replaces it.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Caption is not an argument here and must be set through its property. The Boolean Encoding
    ''' argument is converted into the Integer property, so True is stored as -1 and False as 0.
    ''' </summary>
    Public Sub New(Name As String, Cmd As String(), CmdType As String(), Type As frmPLU.Types, Length As String,
                   FixedLength As Boolean, Value As String, AutoIncrement As Boolean, AutoFill As Boolean, Enu As List(Of Enums), RawC As String(),
                   All As Boolean, Exclude As Boolean, Hidden As Boolean, Maximum As Object, [ReadOnly] As Boolean, ReplaceWithNull As Boolean,
                   [Default] As String, RowNumber As Integer, MaxLength As Integer, EscapeCharacter As String, MinimumLength As Integer, MachineAligned As Boolean, CmdSub As String, iFormat As String, PreExecute As String, Encoding As Boolean, AppendTailSlash As Boolean, SetTailSlashes As Integer, SetInjectText As String, CharOnly As String)
        ' Each argument goes straight into its backing field rather than through the property, so
        ' any check later added to a setter would not run for values passed here. Most argument
        ' names match their properties, but Type lands in Types, RawC in RawCommand and Enu in
        ' Enums.
        _Name = Name
        ' Cmd and CmdType keep the caller's array references, not copies, so changing an element
        ' of the caller's array afterwards changes what this object reports.
        _Cmd = Cmd
        _CmdType = CmdType
        _Type = Type
        ' Length and MaxLength are stored independently, and neither is derived from the other
        ' here, so a Length of "3-20" can sit beside a MaxLength of 10 unless the caller keeps
        ' them in step.
        _Length = Length
        _FixedLength = FixedLength
        _Value = Value
        _AutoIncrement = AutoIncrement
        _AutoFill = AutoFill
        ' The caller's list instance itself is kept, so items added or removed through either
        ' reference are seen by both.
        _Enums = Enu
        ' RawCommand, like Cmd, shares the caller's array.
        _RawCommand = RawC
        _All = All
        _Exclude = Exclude
        _Hidden = Hidden
        ' Whatever runtime type the caller passes is kept unchanged, so a String "99" and an
        ' Integer 99 are both accepted and are not normalised to one type.
        _Maximum = Maximum
        _ReadOnly = [ReadOnly]
        _ReplaceWithNull = ReplaceWithNull
        _Default = [Default]
        _RowNumber = RowNumber
        _MaxLength = MaxLength
        _EscapeCharacter = EscapeCharacter
        ' MinimumLength is taken as given and is not checked against MaxLength or Length, so a
        ' minimum larger than the maximum is accepted.
        _MinimumLength = MinimumLength
        _MachineAligned = MachineAligned
        _CmdSub = CmdSub
        _iFormat = iFormat
        _PreExecute = PreExecute
        ' Because True becomes -1, a test of Encoding = 1 is never true for a value that came from
        ' this constructor, while a non-zero test matches True.
        _Encoding = Encoding
        ' AppendTailSlash and SetTailSlashes are stored separately, so a count in SetTailSlashes
        ' is kept even when AppendTailSlash is False.
        _AppendTailSlash = AppendTailSlash
        _SetTailSlashes = SetTailSlashes
        _SetInjectText = SetInjectText
        _CharOnly = CharOnly
    End Sub

    Private _Name As String
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    ''' <summary>
    ''' Only set through this property. Neither constructor assigns it.
    ''' </summary>
    Private _Caption As String
    Public Property Caption As String
        Get
            Return _Caption
        End Get
        Set(value As String)
            _Caption = value
        End Set
    End Property
    Private _Cmd As String()
    ''' <summary>
    ''' The getter hands out the stored array itself, so a caller writing Cmd(0) changes this
    ''' object's command without going through the setter.
    ''' </summary>
    Public Property Cmd As String()
        Get
            Return _Cmd
        End Get
        Set(value As String())
            _Cmd = value
        End Set
    End Property
    Private _CmdType As String()
    Public Property CmdType As String()
        Get
            Return _CmdType
        End Get
        Set(value As String())
            _CmdType = value
        End Set
    End Property
    ''' <summary>
    ''' The property is named Types, not Type. The constructor's Type argument is stored here.
    ''' </summary>
    Private _Type As frmPLU.Types
    Public Property Types As frmPLU.Types
        Get
            Return _Type
        End Get
        Set(value As frmPLU.Types)
            _Type = value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text because it may hold a range written as "min-max" as well as a single number.
    ''' GetMaxLength reads both forms.
    ''' </summary>
    Private _Length As String
    Public Property Length As String
        Get
            Return _Length
        End Get
        Set(value As String)
            _Length = value
        End Set
    End Property
    Private _Value As String
    Public Property Value As String
        Get
            Return _Value
        End Get
        Set(value As String)
            _Value = value
        End Set
    End Property

    Private _AutoIncrement As Boolean
    Public Property AutoIncrement As Boolean
        Get
            Return _AutoIncrement
        End Get
        Set(value As Boolean)
            _AutoIncrement = value
        End Set
    End Property

    Private _AutoFill As Boolean
    Public Property AutoFill As Boolean
        Get
            Return _AutoFill
        End Get
        Set(value As Boolean)
            _AutoFill = value
        End Set
    End Property

    Private _FixedLength As Boolean
    Public Property FixedLength As Boolean
       Get
            Return _FixedLength
        End Get
        Set(value As Boolean)
            _FixedLength = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty list. The full constructor replaces it with whatever list it is given,
    ''' including Nothing.
    ''' </summary>
    Private _Enums As New List(Of Enums)
    ''' <summary>
    ''' Returns the live list, not a copy, so callers can add Enums entries to it directly without
    ''' calling the setter.
    ''' </summary>
    Public Property Enums As List(Of Enums)
        Get
            Return _Enums
        End Get
        Set(value As List(Of Enums))
            _Enums = value
        End Set
    End Property

    Private _RawCommand As String()
    Public Property RawCommand As String()
        Get
            Return _RawCommand
        End Get
        Set(value As String())
            _RawCommand = value
        End Set
    End Property

    Private _All As Boolean
    Public Property All As Boolean
        Get
            Return _All
        End Get
        Set(value As Boolean)
            _All = value
        End Set
    End Property

    Private _Exclude As Boolean
    Public Property Exclude As Boolean
        Get
            Return _Exclude
        End Get
        Set(value As Boolean)
            _Exclude = value
        End Set
    End Property

    Private _Hidden As Boolean
    Public Property Hidden As Boolean
        Get
            Return _Hidden
        End Get
        Set(value As Boolean)
            _Hidden = value
        End Set
    End Property

    ''' <summary>
    ''' Typed Object, so callers must convert it before comparing.
    ''' </summary>
    Private _Maximum As Object
    Public Property Maximum As Object
        Get
            Return _Maximum
        End Get
        Set(value As Object)
            _Maximum = value
        End Set
    End Property

    Private _ReadOnly As Boolean
    Public Property [ReadOnly] As Boolean
        Get
            Return _ReadOnly
        End Get
        Set(value As Boolean)
            _ReadOnly = value
        End Set
    End Property

    Private _ReplaceWithNull As Boolean
    Public Property ReplaceWithNull As Boolean
        Get
            Return _ReplaceWithNull
        End Get
        Set(value As Boolean)
            _ReplaceWithNull = value
        End Set
    End Property

    Private _Default As String
    Public Property [Default] As String
        Get
            Return _Default
        End Get
        Set(value As String)
            _Default = value
        End Set
    End Property

    Private _RowNumber As Integer
    Public Property RowNumber As Integer
        Get
            Return _RowNumber
        End Get
        Set(value As Integer)
            _RowNumber = value
        End Set
    End Property

    Private _MaxLength As Integer
    Public Property MaxLength As Integer
        Get
            Return _MaxLength
        End Get
        Set(value As Integer)
            _MaxLength = value
        End Set
    End Property

    Private _EscapeCharacter As String
    Public Property EscapeCharacter As String
        Get
            Return _EscapeCharacter
        End Get
        Set(value As String)
            _EscapeCharacter = value
        End Set
    End Property

    Private _MinimumLength As Integer
    Public Property MinimumLength As Integer
        Get
            Return _MinimumLength
        End Get
        Set(value As Integer)
            _MinimumLength = value
        End Set
    End Property

    Private _MachineAligned As Boolean
    Public Property MachineAligned As Boolean
        Get
            Return _MachineAligned
        End Get
        Set(value As Boolean)
            _MachineAligned = value
        End Set
    End Property

    Private _CmdSub As String
    Public Property CmdSub As String
        Get
            Return _CmdSub
        End Get
        Set(value As String)
            _CmdSub = value
        End Set
    End Property

    Private _iFormat As String
    Public Property iFormat As String
        Get
            Return _iFormat
        End Get
        Set(value As String)
            _iFormat = value
        End Set
    End Property

    Private _PreExecute As String
    Public Property PreExecute As String
        Get
            Return _PreExecute
        End Get
        Set(value As String)
            _PreExecute = value
        End Set
    End Property

    ''' <summary>
    ''' Integer backing for a value the constructor receives as Boolean.
    ''' </summary>
    Private _Encoding As Integer
    Public Property Encoding As Integer
        Get
            Return _Encoding
        End Get
        Set(value As Integer)
            _Encoding = value
        End Set
    End Property

    Private _AppendTailSlash As Boolean
    Public Property AppendTailSlash As Boolean
        Get
            Return _AppendTailSlash
        End Get
        Set(value As Boolean)
            _AppendTailSlash = value
        End Set
    End Property
    Private _SetTailSlashes As Integer
    Public Property SetTailSlashes As Integer
        Get
            Return _SetTailSlashes
        End Get
        Set(value As Integer)
            _SetTailSlashes = value
        End Set
    End Property

    Private _SetInjectText As String
    Public Property SetInjectText As String
        Get
            Return _SetInjectText
        End Get
        Set(value As String)
            _SetInjectText = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other backing fields this one is Public, so code can read or write _CharOnly
    ''' directly and bypass the CharOnly property.
    ''' </summary>
    Public _CharOnly As String
    Public Property CharOnly As String
        Get
            Return _CharOnly
        End Get
        Set(value As String)
            _CharOnly = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the upper bound of a length spec, taking the part after the first "-". For example,
    ''' "3-20" gives 20 and "16" gives 16. Text that is not a whole number throws FormatException.
    ''' </summary>
    Private Function GetMaxLength(Len As String) As Integer
        ' Len is passed ByVal, so the trimming below does not alter the caller's string. A Nothing
        ' argument throws NullReferenceException at Contains.
        If Len.Contains("-") Then
            ' The length Len.Length - 1 - IndexOf is exactly what remains after the first dash, so
            ' this equals Substring(IndexOf + 1). For "3-20" the index is 1, the start is 2 and
            ' the length is 4 - 1 - 1 = 2, giving "20". Only the first dash counts, so "1-2-3"
            ' leaves "2-3" and "3-" leaves an empty string, and both then fail in Integer.Parse.
            Len = Len.Substring(Len.IndexOf("-") + 1, Len.Length - 1 - Len.IndexOf("-"))
        End If
        ' Parse tolerates surrounding spaces, so "3- 20" still gives 20, and it throws
        ' OverflowException for values above 2147483647. A spec such as "-5" never reaches here
        ' with its sign, because the dash branch strips it and 5 is returned.
        Return Integer.Parse(Len)
    End Function

End Class

''' <summary>
''' A name/value pair for one allowed value of a field. The parameterless constructor leaves both
''' members Nothing.
''' </summary>
Public Class Enums
    Private _Name As String
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Private _Value As String
    Public Property Value As String
        Get
            Return _Value
        End Get
        Set(value As String)
            _Value = value
        End Set
    End Property
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Both values are kept as given, including Nothing, and no check ties Name to Value.
    ''' </summary>
    Public Sub New(Name As String, Value As String)
        _Name = Name
        _Value = Value
    End Sub
End Class

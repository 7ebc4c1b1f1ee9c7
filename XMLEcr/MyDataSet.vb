''' <summary>
''' Holds three strings (a table name, a unique identifier and a profile), set together through the
''' three-argument constructor or one by one through the properties. The parameterless constructor
''' leaves all three Nothing. Besides what it inherits from Attributes, it only stores and returns
''' these values.
''' </summary>
Public Class MyDataSet
    Inherits Attributes

    Sub New()
    End Sub

    Sub New(ByVal TableName As String, ByVal UniqueID As String, ByVal Profile As String)
        _TableName = TableName
        _UnigueID = UniqueID
        _Profile = Profile
    End Sub

    Private _UnigueID As String
    Public Property TableName As String
        Get
            Return _TableName
        End Get
        Set(value As String)
            _TableName = value
        End Set
    End Property
    Private _TableName As String

    Public Property UniqueID As String
        Get
            Return _UnigueID
        End Get
        Set(value As String)
            _UnigueID = value
        End Set
    End Property
    Public Property Profile As String
        Get
            Return _Profile
        End Get
        Set(value As String)
            _Profile = value
        End Set
    End Property
    Private _Profile As String
End Class

''' <summary>
''' Holds one key's group, button kind, description and programmable flag, all set by the
''' constructor and still writable afterwards.
''' </summary>
Public Class KeyFunction

    Public Property GroupType As GroupType
    Public Property ButtonType As ButtonType
    Public Property Description As String
    Public Property AllowProgram As Boolean


    ''' <summary>
    ''' A key built without the last argument counts as programmable.
    ''' </summary>
    Public Sub New(groupType As GroupType, buttonType As ButtonType, description As String, Optional allowProgram As Boolean = True)
        Me.GroupType = groupType
        Me.ButtonType = buttonType
        Me.Description = description
        Me.AllowProgram = allowProgram
    End Sub

End Class

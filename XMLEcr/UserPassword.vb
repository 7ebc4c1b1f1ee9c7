''' <summary>
''' Pairs a username with a password as plain strings, without validation.
''' </summary>
Public Class UserPassword
    Public Property Username As String
    Public Property password As String
End Class

''' <summary>
''' One value with its text, as the error-code lookups hand them on.
''' </summary>
Public Class KeyValue(Of T)
    Public Sub New(Description As T)
        Me.Description = Description
    End Sub

    Public Property Description As T
End Class

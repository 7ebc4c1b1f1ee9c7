''' <summary>
''' Holds one device record: numeric ID, model, serial number and LET text.
''' </summary>
Public Class EcrModels
    Public Property ID As Integer
    Public Property [LET] As String
    Public Property Model As String
    Public Property SerialNumber As String
End Class

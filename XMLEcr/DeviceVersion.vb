''' <summary>
''' Carries two version strings plus integer totals such as keys, departments and clerks, and a
''' FixedNumber; these are unvalidated auto-properties whose integers default to zero and strings to
''' Nothing.
''' </summary>
Public Class DeviceVersion
    Public Property FirmwareRevision As String
    Public Property ProtocolVersion As String
    Public Property TotalKeys As Integer
    Public Property TotalPlus As Integer
    Public Property TotalDepartments As Integer
    Public Property TotalPayments As Integer
    Public Property TotalClerks As Integer
    Public Property TotalDiscountsMarkups As Integer
    Public Property TotalHeaderLines As Integer
    Public Property FixedNumber As Integer
    Public Property TotalCategories As Integer

End Class

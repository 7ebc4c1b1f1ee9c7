''' <summary>
''' Holds a device's identifying values as plain String auto-properties, with no validation; each
''' stays Nothing until set.
''' </summary>
Public Class DeviceID
    Public Property RegistrationNumber As String
    Public Property EcrNumber As String
    Public Property RegistrationLetters As String
    Public Property EcrModel As String
    Public Property EcrFirmware As String
    Public Property DeviceSerialNumber As String
End Class

' Holds a device's version, identity and its list of keyboard keys.
Imports DevExpress.LookAndFeel

Public Class Machine


    Public Property DeviceVersion As New DeviceVersion
    Public Property DeviceId As New DeviceID
    Public Property Keyes As New List(Of KeyboardKey)


End Class

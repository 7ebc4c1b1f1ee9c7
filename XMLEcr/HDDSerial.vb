Imports System
Imports System.Runtime.InteropServices

Module HDDSerial

    'We will use GetVolumeInformation from Kernel32

    Declare Function GetVolumeInformation Lib "Kernel32" _
        Alias "GetVolumeInformationA" _
         (ByVal lpRootPathName As String, _
          ByVal lpVolumeNameBuffer As String, _
          ByVal nVolumeNameSize As Integer, _
          ByRef lpVolumeSerialNumber As Integer, _
          ByRef lpMaximumComponentLength As Integer, _
          ByRef lpFileSystemFlags As Integer, _
          ByVal lpFileSystemNameBuffer As String, _
          ByVal nFileSystemNameSize As Integer) As Integer

    'SerialNumber Function - It can be easily modified
    'to return an integer
    Public Function SerialNumber(Optional ByVal Drive As String = "C:\") As String

        Dim SerialNum As Integer
        ' Filled with 255 NUL characters so the call has room to write the volume name. The text
        ' it returns ends at the first NUL.
        Dim volName As String = New String(Chr(0), 255)
        Dim fileSysName As String = New String(Chr(0), 255)
        Dim nBufferSize As Integer = 255
        Dim MaxFileLen As Integer = 0
        Dim FileSysFlag As Integer = 0

        Dim Ret As Integer = GetVolumeInformation(Drive, volName, nBufferSize, _
        SerialNum, MaxFileLen, FileSysFlag, fileSysName, 255)

        ' Cuts each buffer at its first NUL. If a buffer held no NUL, InStr would return 0 and
        ' Left would get -1, which throws ArgumentException.
        volName = Left(volName, InStr(1, volName, Chr(0), CompareMethod.Binary) - 1)
        fileSysName = Left(fileSysName, InStr(1, fileSysName, Chr(0), CompareMethod.Binary) - 1)

        ' The serial is held in a signed Integer, so a serial with its top bit set prints as
        ' negative. For example, &H80000000 gives "-2147483648".
        Return SerialNum.ToString.Trim
    End Function
    'GetCurrentDrive function
    Public Function GetCurrentDrive() As String
        Dim strCurrentDrive As String
        ' Takes the first three characters, so "C:\Work" gives "C:\" and a network path such as
        ' "\\host\share" gives "\\h".
        strCurrentDrive = Left(My.Computer.FileSystem.CurrentDirectory, 3)
        Return strCurrentDrive
    End Function

End Module

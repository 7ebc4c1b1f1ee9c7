' Sends a text command to a device over UDP with a handshake: ENQ must be answered by ACK, the
' command goes out framed as STX, bytes, two-digit checksum and ETX, and a framed reply is
' verified and then acknowledged. UDP_connect must run first, because it creates the socket and
' the target endpoint that UDP_request uses. Every wait goes through UDP_receive, which turns a
' socket timeout into Nothing. Each stage gives up after three failed attempts, and any failure
' yields an empty string.
Imports System.Net.Sockets
Imports System.Text

Public Class UDP_Protocol
    Private udp As UdpClient
    Private iep As System.Net.IPEndPoint
    Public Const ENQ As Byte = &H5
    Public Const ACK As Byte = &H6
    Public Const STX As Byte = &H2
    Public Const ETX As Byte = &H3
    Public Const NAK As Byte = &H15
    ''' <summary>
    ''' Receive fills this with the sender's address, but replies are not filtered by it.
    ''' </summary>
    Dim newip As New System.Net.IPEndPoint(System.Net.IPAddress.Any, 0)
    ''' <summary>
    ''' Decides whether a received data frame is accepted; a rejected frame counts as a failed
    ''' attempt.
    ''' </summary>
    Dim Verify As New UdpVerify.Verify

    ''' <summary>
    ''' ret becomes the hexadecimal number before the first "/" of the reply, so "1A/..." gives 26.
    ''' It is left unchanged when the reply has no "/".
    ''' </summary>
    Public Function UDP_request(command As String, ByRef ret As Byte) As String
        Dim packet() As Byte
        Dim mes As String
        Dim ck As Object
        Dim count As Integer

        If command.StartsWith("L/") Then
            Dim msg As String = ""
            Dim title As String = ""
            If My.Settings.Greek Then
                msg = "Υπάρχει περιορισμένο όριο αλλαγών Επικεφαλίδας στη συσκευή." + vbNewLine + "Θέλετε παρ' όλα αυτά να πραγματοποιήσετε αλλαγές στην επικεφαλίδα;"
                title = "Αλλαγή επικεφαλίδας"
            Else
                msg = "There is a limited threshold for Title changes." + vbNewLine + "Do you still wish to change the Title?"
                title = "Change Title"
            End If
            ' Button2 makes No the default answer, so the title change runs only after an explicit
            ' Yes.
            Select Case DevExpress.XtraEditors.XtraMessageBox.Show(msg, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Case DialogResult.Yes

                Case DialogResult.No
                    Return 0
            End Select
        End If

        packet = Encoding.GetEncoding(frmMain.ENCODING).GetBytes(command)
        Dim buffer(2047) As Byte
        Dim UDP_read(1023) As Byte
        Dim b(1023) As Byte
        Dim UDP_data As String = String.Empty
        count = 0
        Dim i As Integer = 0
        mes = ""

        'sends enq
        count = 0
        ' Each NAK increments count and resends ENQ; after the third NAK count is 3, which ends
        ' the loop and the check below returns "".
        Do
            buffer(0) = ENQ
            udp.Send(buffer, 1, iep)
            UDP_receive(UDP_read)
            If UDP_read Is Nothing Then Return ""
            If UDP_read(0) = NAK Then
                count += 1
                Continue Do
            End If
            If UDP_read(0) = ACK Then
                Exit Do
            Else
                Return ""
            End If
        Loop Until count > 2
        If count = 3 Then Return ""

        'sends command
        count = 0
        ' Checksum example: command bytes 0x41 and 0x42 sum to 131, which stays 131 after Mod 256
        ' and becomes 31 after Mod 100, so the characters "31" are sent. The command plus four
        ' framing bytes must fit in the 2048-byte buffer.
        Do
            ck = 0
            buffer(0) = STX
            For i = 0 To packet.Length - 1
                buffer(i + 1) = packet(i)
                ck += packet(i)
                ck = ck Mod 256
            Next
            ck = ck Mod 100
            Dim ckRz As String = Format(ck, "00")
            Dim ckb() As Byte = Encoding.GetEncoding(frmMain.ENCODING).GetBytes(ckRz)
            buffer(i + 1) = ckb(0)
            buffer(i + 2) = ckb(1)
            buffer(i + 3) = ETX
            ' After the For loop i equals packet.Length, so the frame length is the command length
            ' plus 4.
            udp.Send(buffer, i + 4, iep)
            UDP_read = Nothing
            UDP_receive(UDP_read)
            If UDP_read Is Nothing Then Return ""
            If UDP_read(0) = NAK Then
                count += 1
                Continue Do
            End If
            If UDP_read(0) = ACK Then
                Exit Do
            Else
                ' Any reply other than ACK or NAK is taken as the final answer. The STX/ETX
                ' markers are stripped if present, and the last two characters are dropped either
                ' way.
                If UDP_read(0) = STX And UDP_read(UDP_read.Length - 1) = ETX Then
                    Dim b1(UDP_read.Length - 3) As Byte
                    System.Buffer.BlockCopy(UDP_read, 1, b1, 0, UDP_read.Length - 2)
                    UDP_read = b1
                End If

                mes = Encoding.GetEncoding(frmMain.ENCODING).GetString(UDP_read)
                mes = mes.Substring(0, mes.Length - 2)
                If mes.Contains("/") Then ret = CByte(CInt("&H" & mes.Split("/")(0)))
                Return mes
            End If
        Loop Until count > 2
        If count = 3 Then Return ""

        'recv data
        count = 0
        UDP_read = Nothing
        Do
            UDP_receive(UDP_read)
            If UDP_read Is Nothing Then Return ""
            ' Only a frame that starts with STX, ends with ETX and passes verification is
            ' accepted; every other packet uses up one of three attempts.
            If UDP_read(0) = STX Then
                If UDP_read(UDP_read.Length - 1) = ETX Then
                    ReDim b(UDP_read.Length - 3)
                    System.Buffer.BlockCopy(UDP_read, 1, b, 0, UDP_read.Length - 2)
                    If Verify.verifypacket(b) Then
                        Exit Do
                    End If
                End If
            End If
            count += 1
        Loop Until count > 2
        If count = 3 Then Return ""

        'sends ack
        buffer(0) = ACK
        udp.Send(buffer, 1, iep)
        ' Unlike the early reply above, the returned text keeps every byte between the markers,
        ' with nothing trimmed.
        mes = Encoding.GetEncoding(frmMain.ENCODING).GetString(b)
        If mes.Contains("/") Then ret = CByte(CInt("&H" & mes.Split("/")(0)))
        Return mes
    End Function


    Private Sub UDP_receive(ByRef d() As Byte)
        Try
            ' Blocks for at most the 2000 ms receive timeout set in UDP_connect.
            d = udp.Receive(newip)
        Catch ex As System.Net.Sockets.SocketException
            d = Nothing
        End Try
    End Sub

    Public Function UDP_connect(ByVal ip As String, ByVal port As Integer) As Boolean
        UDP_disconnect()
        ' The local socket binds to the same port number that the device is addressed on.
        udp = New UdpClient(port)
        udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, 2000)
        udp.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.SendTimeout, 10000)
        iep = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(ip), port)
        Helper.IP_ADDRESS = ip
        Return True
    End Function

    Public Sub UDP_disconnect()
        If udp IsNot Nothing Then udp.Close()
    End Sub

    ''' <summary>
    ''' Produces the same bytes as encoding sData directly with frmMain.ENCODING; sData itself is
    ''' not modified.
    ''' </summary>
    Function ConvertToOEM(ByRef sData As String) As Byte()
        Dim OEM As System.Text.Encoding = Nothing
        OEM = System.Text.Encoding.GetEncoding(frmMain.ENCODING)
        Dim Unicode As System.Text.Encoding = System.Text.Encoding.Unicode

        Return System.Text.Encoding.Convert(Unicode, OEM, Unicode.GetBytes(sData))
    End Function
End Class

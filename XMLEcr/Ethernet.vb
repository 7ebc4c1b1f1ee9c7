' Talks to a device over TCP, either through a TcpClient on fixed port 9101 or through a raw
' Socket on a chosen port. Each constructor sets the shared IP_ADDRESS and MACHINE_CONNECTED
' values. GetEthernetResponse uses the stream when one exists and the socket otherwise. It reads
' one reply of up to 2048 bytes, parses the leading hex status into ret and trims the reply.
' Disconnect acts only on the TcpClient connection.
Imports System.IO
Imports System.Text
Imports System.Net.Sockets
Public Class Ethernet
    Public client As TcpClient
    Dim stream As NetworkStream
    Dim local_ip_address As String
    Public socket As System.Net.Sockets.Socket
    Sub New()
    End Sub

    Sub New(ipAddress As String)
        If client Is Nothing Then
            local_ip_address = ipAddress
            ' This constructor has no Try, so a failed connect throws out to the caller.
            client = New TcpClient(ipAddress, 9101)
            client.ReceiveTimeout = 3000
            stream = client.GetStream()
        End If

        If client.Connected Then
            IP_ADDRESS = ipAddress
        End If

        MACHINE_CONNECTED = client.Connected
    End Sub

    Sub New(ipAddress As String, port As Integer)

        Dim dstsocket As Socket
        ' On failure the error is shown, socket stays Nothing and IP_ADDRESS and MACHINE_CONNECTED
        ' are left unchanged.
        Try
            dstsocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Dim dstip As System.Net.IPAddress = System.Net.IPAddress.Parse(ipAddress)
            dstsocket.Connect(dstip, port)
            If dstsocket.Connected Then
                IP_ADDRESS = ipAddress
            End If

            MACHINE_CONNECTED = dstsocket.Connected
            socket = dstsocket
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Μήνυμα", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Function GetEthernetResponse(ByVal Message As String, ByRef ret As Byte) As String
        ' Commands starting with "L/" need the user's confirmation first. Choosing No returns "0"
        ' without sending, and ret is left as it was.
        If Message.StartsWith("L/") Then
            Dim msg As String = ""
            Dim title As String = ""
            If My.Settings.Greek Then
                msg = "Υπάρχει περιορισμένο όριο αλλαγών Επικεφαλίδας στη συσκευή." & vbNewLine & "Θέλετε παρ' όλα αυτά να πραγματοποιήσετε αλλαγές στην επικεφαλίδα;"
                title = "Αλλαγή επικεφαλίδας"
            Else
                msg = "There is a limited threshold for Title changes." & vbNewLine & "Do you still wish to change the Title?"
                title = "Change Title"
            End If
            Select Case DevExpress.XtraEditors.XtraMessageBox.Show(msg, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Case DialogResult.Yes

                Case DialogResult.No
                    Return (0)
            End Select
        End If

        Dim response As String = String.Empty

        Try
            Dim arr As Byte() = System.Text.Encoding.GetEncoding(frmMain.ENCODING).GetBytes(Message)
            Dim bytesRead As Integer
            ' A Nothing stream means the Socket constructor was used.
            If stream Is Nothing Then
                socket.Send(arr)
                Dim bytes As Byte() = New Byte(2047) {}
                Dim bytesRec As Integer = socket.Receive(bytes, SocketFlags.None)
                response = System.Text.Encoding.GetEncoding(frmMain.ENCODING).GetString(bytes, 0, bytesRec)

            Else
                stream.Write(arr, 0, arr.Length)
                ' Replaces the 3000 ms receive timeout, so this read waits up to 60 seconds.
                stream.ReadTimeout = 60000

                stream.Flush()
                arr = New [Byte](2048 - 1) {}

                bytesRead = stream.Read(arr, 0, arr.Length)

                response = System.Text.Encoding.GetEncoding(frmMain.ENCODING).GetString(arr, 0, bytesRead)
            End If
            ' The text before the first "/" is read as hex, so "1A/..." gives ret = 26. Non-hex
            ' text throws and ends in the Catch.
            If response.Contains("/") Then
                ret = CByte(CInt("&H" & response.Split("/")(0)))
            End If
            If response IsNot Nothing Then
                ' Drops the last two characters, so a 7-character reply keeps 5. A reply shorter
                ' than 2 throws instead.
                response = response.Substring(0, response.Length - 2)
            End If
            GetEthernetResponse = response
        Catch ex As Exception
            ' &HFF marks failure. The reply read so far is returned untrimmed, or empty if nothing
            ' was read.
            ret = &HFF
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, "Μήνυμα", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return response
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when a connected TcpClient was disconnected. Socket-based connections
    ''' always return False.
    ''' </summary>
    Public Function Disconnect()
        If MACHINE_CONNECTED Then
            If client IsNot Nothing Then
                If client.Connected Then
                    client.Client.Disconnect(True)
                    MACHINE_CONNECTED = False
                    IP_ADDRESS = ""

                    Return True
                End If
            End If
        End If
        Return False
    End Function

End Class

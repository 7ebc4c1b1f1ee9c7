Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports XMLEcr

''' <summary>The framing and status rules the register jobs rest on, against a scripted register.</summary>
Public Class TransportRuleTests
    ''' <summary>
    ''' Appends the ASCII check digits that Rs232MAT.CheckDigits computes for the bytes, giving the
    ''' body of a frame as the register sends it.
    ''' </summary>
    Private Shared Function WithDigits(s As String) As Byte()
        Dim b = Encoding.ASCII.GetBytes(s)
        Return b.Concat(Encoding.ASCII.GetBytes(Rs232MAT.CheckDigits(b))).ToArray()
    End Function

    <Fact>
    Public Sub UdpRetriesANakSkipsABadFrameAndReadsTheStatus()
        Const port As Integer = 9304
        Using fake As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
            fake.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
            fake.Bind(New IPEndPoint(IPAddress.Parse("127.0.0.2"), port))
            Dim sentFrame As Byte() = Nothing
            ' The script answers the first datagram with NAK and the second with ACK. It then
            ' records the third, which the assertion below requires to be the framed request.
            ' After acknowledging that, it sends a bad frame and then a good one.
            Dim script As New Threading.Thread(
                Sub()
                    Dim buf(2047) As Byte
                    Dim from As EndPoint = New IPEndPoint(IPAddress.Any, 0)
                    fake.ReceiveFrom(buf, from)
                    fake.SendTo({UDP_Protocol.NAK}, from)
                    fake.ReceiveFrom(buf, from)
                    fake.SendTo({UDP_Protocol.ACK}, from)
                    Dim n = fake.ReceiveFrom(buf, from)
                    sentFrame = buf.Take(n).ToArray()
                    fake.SendTo({UDP_Protocol.ACK}, from)
                    Dim bad = WithDigits("00/v/")
                    ' The last check digit is overwritten with '9' so that this frame should fail
                    ' its check and be skipped in favour of the next one.
                    bad(bad.Length - 1) = CByte(Asc("9"))
                    fake.SendTo({UDP_Protocol.STX}.Concat(bad).Concat({UDP_Protocol.ETX}).ToArray(), from)
                    ' The first two characters of the reply are read as a hex status, so "1A"
                    ' gives &H1A (26), which is checked below.
                    fake.SendTo({UDP_Protocol.STX}.Concat(WithDigits("1A/v/")).Concat({UDP_Protocol.ETX}).ToArray(), from)
                End Sub)
            script.Start()
            Dim udp As New UDP_Protocol
            udp.UDP_connect("127.0.0.2", port)
            Dim status As Byte = 0
            ' The status is passed by reference and set from the reply.
            Dim reply = udp.UDP_request("v/", status)
            udp.UDP_disconnect()
            script.Join()
            ' STX, "v/", the check digits of "v/" (118 + 47 = 165 -> "65"), ETX
            Assert.Equal({UDP_Protocol.STX}.Concat(Encoding.ASCII.GetBytes("v/65")).Concat({UDP_Protocol.ETX}), sentFrame)
            Assert.Equal("1A/v/", reply)
            Assert.Equal(&H1A, CInt(status))
        End Using
    End Sub

    <Fact>
    Public Sub UdpGivesNothingWhenTheRegisterIsSilent()
        Dim udp As New UDP_Protocol
        udp.UDP_connect("127.0.0.2", 9305)
        ' No one listens on this port. Starting from 7 shows that a silent register leaves the
        ' status unchanged while the reply is empty.
        Dim status As Byte = 7
        Assert.Equal("", udp.UDP_request("v/", status))
        Assert.Equal(7, CInt(status))
        udp.UDP_disconnect()
    End Sub

    <Fact>
    Public Sub EthernetReadsTheHexStatusAndDropsTheCheckDigits()
        ' Port 0 lets the system pick a free port, read back on the next line.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim script As New Threading.Thread(
            Sub()
                Using c = listener.AcceptTcpClient(), s = c.GetStream()
                    Dim buf(2047) As Byte
                    ' The script sends one reply per request. "0A/x/12" gives status 10 and the
                    ' text "0A/x/" once the trailing "12" is dropped. "7" is shorter than two
                    ' digits.
                    For Each reply As String In {"0A/x/12", "00/a/b/34", "7"}
                        s.Read(buf, 0, buf.Length)
                        Dim b = Encoding.ASCII.GetBytes(reply)
                        s.Write(b, 0, b.Length)
                    Next
                End Using
            End Sub)
        script.Start()
        Dim eth As New Ethernet("127.0.0.1", port)
        Dim status As Byte = 0
        Assert.Equal("0A/x/", eth.GetEthernetResponse("q/", status))
        Assert.Equal(10, CInt(status))
        Assert.Equal("00/a/b/", eth.GetEthernetResponse("a/", status))
        Assert.Equal(0, CInt(status))
        ' A reply shorter than its two check digits is an error (&HFF), shown to the user.
        OnUiThread(Sub() eth.GetEthernetResponse("a/", status))
        Assert.Equal(&HFF, CInt(status))
        script.Join()
        listener.Stop()
    End Sub
End Class

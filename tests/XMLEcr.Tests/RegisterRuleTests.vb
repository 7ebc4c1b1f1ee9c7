Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports XMLEcr

''' <summary>
''' The rules the keyboard jobs rest on (Parser.READ, frmKeyboardSelect's G command) against a
''' scripted register, and the serial framing through Rs232MAT over a socat pty pair.
''' </summary>
Public Class RegisterRuleTests
    ''' <summary>A register on a TCP port of its own that answers each request by the script and keeps the requests.</summary>
    Private Class ScriptedRegister
        Implements IDisposable
        ''' <summary>
        ''' Each Read of the stream is recorded as one request, in arrival order; the reply thread
        ''' adds to this list under SyncLock while the test reads it once the requests are done.
        ''' </summary>
        Public ReadOnly Requests As New List(Of String)
        ''' <summary>
        ''' Port 0 lets the system pick a free loopback port; the constructor reads it back from
        ''' LocalEndpoint to point frmMain.ethTCP at this listener.
        ''' </summary>
        Private ReadOnly listener As New TcpListener(IPAddress.Loopback, 0)

        ''' <summary>
        ''' Listening starts before frmMain.ethTCP is built against the port, and the device XML and
        ''' the Greek setting are set up so that the error texts the tests assert come out in Greek.
        ''' </summary>
        Sub New(reply As Func(Of String, String))
            listener.Start()
            Dim t As New Thread(Sub()
                                    Try
                                        ' Only one client is accepted, and each Read is taken as
                                        ' one whole request; the loop ends when the client closes
                                        ' (Read returns 0), and any socket error ends the thread
                                        ' through the empty Catch.
                                        Using c = listener.AcceptTcpClient(), s = c.GetStream()
                                            Dim buf(2047) As Byte
                                            Do
                                                Dim n = s.Read(buf, 0, buf.Length)
                                                If n = 0 Then Exit Do
                                                Dim req = Encoding.ASCII.GetString(buf, 0, n)
                                                SyncLock Requests
                                                    Requests.Add(req)
                                                End SyncLock
                                                Dim b = Encoding.ASCII.GetBytes(reply(req))
                                                ' The reply carries Rs232MAT.CheckDigits of its own
                                                ' bytes, the same framing the client checks, so
                                                ' "00/B/1/12/2005/" goes out followed by its two
                                                ' check digits.
                                                b = b.Concat(Encoding.ASCII.GetBytes(Rs232MAT.CheckDigits(b))).ToArray()
                                                s.Write(b, 0, b.Length)
                                            Loop
                                        End Using
                                    Catch ex As Exception
                                    End Try
                                End Sub) With {.IsBackground = True}
            t.Start()
            ' Helper.MAINXML, frmMain.ethTCP and frmMain.CV are shared program state, and every
            ' test that builds a ScriptedRegister depends on them; Dispose resets the connection
            ' part.
            Helper.MAINXML = XElement.Load(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "XML", "_DNF.xml"))
            XMLEcr.My.MySettings.Default.Greek = True
            frmMain.ethTCP = New Ethernet("127.0.0.1", CType(listener.LocalEndpoint, IPEndPoint).Port)
            frmMain.CV = frmMain.ConnectVia.EthernetTCP
        End Sub

        ''' <summary>
        ''' The client socket is closed first, so the reply thread sees the stream end. The listener
        ''' is stopped, frmMain.ethTCP gets a fresh Ethernet, and the connection globals are
        ''' cleared, so the next test starts disconnected.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            frmMain.ethTCP.socket.Close()
            listener.Stop()
            frmMain.ethTCP = New Ethernet
            frmMain.IsOldDevice = False
            MACHINE_CONNECTED = False
            IP_ADDRESS = ""
        End Sub
    End Class

    ''' <summary>
    ''' Gives a Parser whose device reports the given key count and TotalPlus = 10, which the first
    ''' test shows as 11 Plus entries in ALL_BUTTONS.
    ''' </summary>
    Private Shared Function ParserOf(keys As Integer) As Parser
        Dim p As New Parser(Nothing)
        p.SetDeviceVersion(New DeviceVersion With {.TotalKeys = keys, .TotalPlus = 10})
        Return p
    End Function

    <Fact>
    Public Sub ParserReadsBothLevels_ItemCodesFrom2001AreItems_AnErrorSkipsOnYesAndStopsOnNo()
        OnUiThread(Sub()
                       ' Key 1 answers codes 12 and 2005, key 2 answers 2001 and 13, key 3 gets
                       ' error 04, and any other request gets error 03. With 5 keys, READ asks
                       ' B/1/0/ to B/4/0/: Yes after key 3's error goes on, and No after key 4's
                       ' error stops before key 5.
                       Using reg As New ScriptedRegister(Function(r) If(r = "B/1/0/", "00/B/1/12/2005/", If(r = "B/2/0/", "00/B/2/2001/13/", If(r = "B/3/0/", "04/B/", "03/B/"))))
                           Dim p = ParserOf(5)
                           ' The queued answers go to the message boxes in the order they are
                           ' shown.
                           Answer(DialogResult.Yes, DialogResult.No)
                           Assert.Null(p.READ())
                           Assert.Equal({"B/1/0/", "B/2/0/", "B/3/0/", "B/4/0/"}, reg.Requests)
                           Assert.Contains("{4} Αριθμός εγγραφής εκτός ορίων", Shown(0))
                           Assert.Contains("{3} Μη έγκυρη τιμή", Shown(1))
                           ' Only keys whose read succeeded end up in ECR_BUTTONS; keys 3 and 4
                           ' are left out.
                           Assert.Equal({1, 2}, p.ECR_BUTTONS.Select(Function(k) k.Id))
                           Dim k1 = p.ECR_BUTTONS(0), k2 = p.ECR_BUTTONS(1)
                           ' Level codes are taken in reply order, and item codes count from 2001:
                           ' 2005 is shown as item 5 and 2001 as item 1.
                           Assert.Equal({12, 2005}, {CInt(k1.Level1Code), CInt(k1.Level2Code)})
                           Assert.Equal("ΕΙΔΟΣ 5", k1.Description2)
                           Assert.Equal("ΕΙΔΟΣ 1", k2.Description1)
                           ' Items 1 to 11 (TotalPlus + 1) are offered beside the functions.
                           Assert.Equal(11, p.ALL_BUTTONS.Where(Function(b) b.GroupType = GroupType.Plus).Count())
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub KeyboardShowsTheErrorOfAFailedIdentityRequest()
        OnUiThread(Sub()
                       ' Only "v/" succeeds, so constructing frmKeyboard must show exactly one
                       ' message box, carrying error 04 from its other request.
                       Using reg As New ScriptedRegister(Function(r) If(r = "v/", "00/v/0/1.00/2/30/200/20/8/10/5/6/0/10/", "04/a/"))
                           Answer(DialogResult.No)
                           Using k As New frmKeyboard()
                               Assert.Contains("{4} Αριθμός εγγραφής εκτός ορίων", Shown.Single())
                           End Using
                       End Using
                   End Sub)
    End Sub

    <Theory>
    <InlineData(False, "G/7/1/2003/0/")>
    <InlineData(True, "G/7/1/2003/")>
    Public Sub KeyboardSelectSendsGWithKeyLevelAndCode_TheNewDevicesFieldOnlyForThem_AndStaysOpenOnAnError(old As Boolean, expected As String)
        OnUiThread(Sub()
                       ' The reply lambda captures refuse, so flipping it between the two clicks
                       ' makes the first OK get error 03 and the second get 00.
                       Dim refuse = False
                       Using reg As New ScriptedRegister(Function(r) If(refuse, "03/G/", "00/G/"))
                           frmMain.IsOldDevice = old
                           ' With zero keys, READ sends nothing to the register, so Requests later
                           ' holds only the G commands.
                           Dim p = ParserOf(0)
                           p.READ()
                           Dim d As New frmKeyboardSelect(p, New KeyboardKey, Lev.Level2, 7, Nothing, ButtonType.PLUS_2001)
                           d.Show()
                           ' Index 2 of the drop-down is code 2003. Level 2 goes out as "1", and
                           ' the trailing "0/" is sent only when IsOldDevice is False.
                           d.cmbDropDown.SelectedIndex = 2
                           refuse = True
                           Answer()
                           d.btnOk.PerformClick()
                           Assert.Contains("{3} Μη έγκυρη τιμή", Shown.Single())
                           ' After a refusal the dialog stays shown with DoRead False; after
                           ' success it hides with DoRead True.
                           Assert.True(d.Visible And Not d.DoRead)
                           refuse = False
                           d.btnOk.PerformClick()
                           ' The refused click still sent its command, so both requests are
                           ' recorded and identical.
                           Assert.Equal({expected, expected}, reg.Requests)
                           Assert.True(d.DoRead And Not d.Visible)
                       End Using
                   End Sub)
    End Sub

    ''' <summary>Reads bytes from the register's end of the pty up to and with the byte given.</summary>
    Private Shared Function ReadUntil(s As IO.Stream, last As Byte) As Byte()
        ' The terminator is included in the result; at the end of the stream (-1) the bytes read
        ' so far are returned, so a closed pty cannot hang the test.
        Dim got As New List(Of Byte)
        Do
            Dim b = s.ReadByte()
            If b < 0 Then Return got.ToArray()
            got.Add(CByte(b))
            If b = last Then Return got.ToArray()
        Loop
    End Function

    <Fact>
    Public Sub SerialRetriesANak_RefusesABadReplyWithNak_ReadsTheStatus_AndGivesNoAnswerWhenSilent()
        ' The old links are deleted first, so the wait below sees only the links this socat run
        ' creates.
        Dim ends = {IO.Path.Combine(IO.Path.GetTempPath(), "xmlecr-ttyA"), IO.Path.Combine(IO.Path.GetTempPath(), "xmlecr-ttyB")}
        For Each f In ends
            IO.File.Delete(f)
        Next
        ' socat joins two raw ptys without echo: bytes written at one link come out at the other,
        ' and the test plays the register on ends(1).
        Dim socat = Process.Start("socat", $"pty,raw,echo=0,link={ends(0)} pty,raw,echo=0,link={ends(1)}")
        Try
            ' Waits up to 10 seconds for socat to create both links.
            Dim until = Date.Now.AddSeconds(10)
            Do Until ends.All(AddressOf IO.File.Exists) OrElse Date.Now > until
                Thread.Sleep(50)
            Loop
            ' The timeouts are kept short so that the silent-register case at the end returns
            ' quickly.
            Dim rs As New Rs232MAT With {.Timeout = 300, .ReplyTimeout = 500}
            ' Mono's SerialPort opens a pty only with the modem lines of stubs/serial/tiocm.so (LD_PRELOAD).
            Assert.True(0 = rs.OpenPort(ends(0), 9600, IO.Ports.Handshake.None), "the port did not open: is LD_PRELOAD=stubs/serial/tiocm.so set?")
            ' Two streams: Mono's FileStream on a tty writes a byte it has just read back out before the new ones.
            Using reg = New IO.FileStream(ends(1), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1),
                  regOut = New IO.FileStream(ends(1), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
                ' Holds what the register end received at each step, in order: the ENQ, the
                ' retried ENQ, the request frame, the NAK and the ACK.
                Dim seen As New List(Of Byte())
                ' The handshake is scripted step by step. The first ENQ is NAKed and the retry
                ' ACKed. The request frame is ACKed, then a reply with wrong check digits draws a
                ' NAK, and the correct reply draws the final ACK.
                Dim script As New Thread(
                    Sub()
                        Dim send = Sub(b As Byte())
                                       regOut.Write(b, 0, b.Length)
                                       regOut.Flush()
                                   End Sub
                        Dim frame = Function(t As String, digits As String) {Rs232MAT.STX}.Concat(Encoding.ASCII.GetBytes(t & digits)).Concat({Rs232MAT.ETX}).ToArray()
                        seen.Add(ReadUntil(reg, Rs232MAT.ENQ))
                        send({Rs232MAT.NAK})
                        seen.Add(ReadUntil(reg, Rs232MAT.ENQ))
                        send({Rs232MAT.ACK})
                        seen.Add(ReadUntil(reg, Rs232MAT.ETX))
                        send({Rs232MAT.ACK})
                        Dim good = Rs232MAT.CheckDigits(Encoding.ASCII.GetBytes("1A/v/"))
                        ' Picks check digits that differ from the good ones, so the client must
                        ' refuse this frame.
                        send(frame("1A/v/", If(good = "00", "01", "00")))
                        seen.Add(ReadUntil(reg, Rs232MAT.NAK))
                        send(frame("1A/v/", good))
                        seen.Add(ReadUntil(reg, Rs232MAT.ACK))
                    End Sub) With {.IsBackground = True}
                script.Start()
                Dim reply As String = Nothing
                ' The status byte is parsed from the reply's first field ("1A" gives &H1A), and
                ' reply receives the text without its check digits.
                Assert.Equal(&H1A, CInt(rs.Command_Request("v/", reply)))
                ' The thread finishing proves that the client sent both the NAK and the ACK the
                ' script waits for.
                Assert.True(script.Join(5000), "the register's script did not get its NAK and ACK")
                Assert.Equal("1A/v/", reply)
                ' STX, "v/", its check digits (118 + 47 = 165 -> "65"), ETX
                Assert.Equal({Rs232MAT.STX}.Concat(Encoding.ASCII.GetBytes("v/65")).Concat({Rs232MAT.ETX}), seen(2))
                Assert.Equal({Rs232MAT.NAK}, seen(3))
                Assert.Equal({Rs232MAT.ACK}, seen(4))

                ' The register takes the ENQ but never answers.
                Assert.Equal(Rs232MAT.NoAnswer, rs.Command_Request("v/", reply))
                Assert.Equal("", reply)
            End Using
            rs.ClosePort()
            ' A path with no device behind it makes OpenPort return -1.
            Assert.Equal(-1, rs.OpenPort(ends(0) & "-none", 9600, IO.Ports.Handshake.None))
        Finally
            ' socat is killed whatever the outcome, which also removes the pty links.
            socat.Kill()
            socat.WaitForExit()
        End Try
    End Sub
End Class

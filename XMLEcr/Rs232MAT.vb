Imports System.IO.Ports
Imports System.Text

''' <summary>
''' The serial way to the register: the framing UDP_Protocol uses, over a SerialPort. A request
''' goes ENQ -> ACK, then STX request check-digits ETX -> ACK; the reply comes as STX payload
''' check-digits ETX, is verified and answered with ACK. The check digits are the byte sum mod
''' 256, then mod 100, as two digits. Text goes in the frmMain.ENCODING code page.
''' </summary>
Public Class Rs232MAT
    Public Const ENQ As Byte = &H5
    Public Const ACK As Byte = &H6
    Public Const STX As Byte = &H2
    Public Const ETX As Byte = &H3
    Public Const NAK As Byte = &H15
    ''' <summary>The status Command_Request returns when the register does not answer.</summary>
    Public Const NoAnswer As Byte = &HFF

    ''' <summary>Milliseconds to wait for an ACK, and for each byte of a reply.</summary>
    Public Property Timeout As Integer = 2000
    ''' <summary>Milliseconds to wait for a reply to start, as the register may be busy.</summary>
    Public Property ReplyTimeout As Integer = 10000
    ''' <summary>Attempts at each stage, as UDP_Protocol makes.</summary>
    Public Property Attempts As Integer = 3

    Private _serial As SerialPort
    Private ReadOnly Verify As New UdpVerify.Verify

    ''' <summary>
    ''' Opens the port (8 data bits, no parity, one stop bit). Returns 0 when the port is open,
    ''' including when it already is on the same name and rate, and -1 when it can't be opened.
    ''' </summary>
    Public Function OpenPort(port As String, baud As Integer, handshake As Handshake) As Integer
        Try
            If _serial IsNot Nothing AndAlso _serial.IsOpen Then
                If _serial.PortName = port AndAlso _serial.BaudRate = baud AndAlso _serial.Handshake = handshake Then Return 0
                ClosePort()
            End If
            _serial = New SerialPort(port, baud, Parity.None, 8, StopBits.One) With {
                .Handshake = handshake,
                .ReadTimeout = Timeout,
                .WriteTimeout = Timeout
            }
            _serial.Open()
            _serial.DiscardInBuffer()
            Return 0
        Catch ex As Exception
            _serial = Nothing
            Return -1
        End Try
    End Function

    Public Sub ClosePort()
        If _serial Is Nothing Then Exit Sub
        Try
            If _serial.IsOpen Then _serial.Close()
            _serial.Dispose()
        Catch
        End Try
        _serial = Nothing
    End Sub

    ''' <summary>
    ''' Sends one request and gives the reply payload ("status/fields...", check digits dropped)
    ''' in response. Returns the status in the reply's first field (0 = OK), or NoAnswer when the
    ''' port is not open or the register does not answer.
    ''' </summary>
    Public Function Command_Request(request As String, ByRef response As String) As Byte
        response = ""
        ' Title changes are limited on the register, so they are confirmed first, as the other
        ' transports do.
        If request.StartsWith("L/") Then
            Dim msg As String
            Dim title As String
            If My.Settings.Greek Then
                msg = "Υπάρχει περιορισμένο όριο αλλαγών Επικεφαλίδας στη συσκευή." + vbNewLine + "Θέλετε παρ' όλα αυτά να πραγματοποιήσετε αλλαγές στην επικεφαλίδα;"
                title = "Αλλαγή επικεφαλίδας"
            Else
                msg = "There is a limited threshold for Title changes." + vbNewLine + "Do you still wish to change the Title?"
                title = "Change Title"
            End If
            If DevExpress.XtraEditors.XtraMessageBox.Show(msg, title, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Return 0
        End If

        If _serial Is Nothing OrElse Not _serial.IsOpen Then Return NoAnswer
        Dim enc As Encoding = Encoding.GetEncoding(frmMain.ENCODING)
        Try
            _serial.DiscardInBuffer()

            ' ENQ -> ACK
            Dim answered As Boolean = False
            For i As Integer = 1 To Attempts
                Send(ENQ)
                Dim b As Integer = ReadByteOrNothing(Timeout)
                If b = ACK Then answered = True : Exit For
                If b <> NAK Then Return NoAnswer
            Next
            If Not answered Then Return NoAnswer

            ' STX request check-digits ETX -> ACK
            Dim packet As Byte() = enc.GetBytes(request)
            Dim frame As New List(Of Byte)
            frame.Add(STX)
            frame.AddRange(packet)
            frame.AddRange(Encoding.ASCII.GetBytes(CheckDigits(packet)))
            frame.Add(ETX)
            Dim payload As Byte() = Nothing
            answered = False
            For i As Integer = 1 To Attempts
                Send(frame.ToArray())
                Dim b As Integer = ReadByteOrNothing(Timeout)
                If b = ACK Then answered = True : Exit For
                If b = STX Then
                    ' A reply with no ACK before it, which UDP_Protocol takes too.
                    payload = ReadFrameBody()
                    answered = True
                    Exit For
                End If
                If b <> NAK Then Return NoAnswer
            Next
            If Not answered Then Return NoAnswer

            ' STX payload check-digits ETX, verified, then ACK; a bad frame is refused with NAK.
            For i As Integer = 1 To Attempts
                If payload Is Nothing Then
                    If Not WaitFor(STX, ReplyTimeout) Then Return NoAnswer
                    payload = ReadFrameBody()
                End If
                If payload IsNot Nothing AndAlso Verify.verifypacket(payload) Then Exit For
                payload = Nothing
                If i < Attempts Then Send(NAK)
            Next
            If payload Is Nothing Then Return NoAnswer
            Send(ACK)

            response = enc.GetString(payload)
            If response.Contains("/") Then Return CByte(CInt("&H" & response.Split("/"c)(0)))
            Return 0
        Catch ex As Exception
            Return NoAnswer
        End Try
    End Function

    ''' <summary>Byte sum mod 256, then mod 100, as two digits: 300 gives "44".</summary>
    Public Shared Function CheckDigits(data As Byte()) As String
        Dim sum As Integer = 0
        For Each b As Byte In data
            sum = (sum + b) Mod 256
        Next
        Return (sum Mod 100).ToString("00")
    End Function

    Private Sub Send(ParamArray data As Byte())
        _serial.Write(data, 0, data.Length)
    End Sub

    ''' <summary>The next byte, or -1 when none comes within the time given.</summary>
    Private Function ReadByteOrNothing(wait As Integer) As Integer
        _serial.ReadTimeout = wait
        Try
            Return _serial.ReadByte()
        Catch ex As TimeoutException
            Return -1
        End Try
    End Function

    Private Function WaitFor(value As Byte, wait As Integer) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(wait)
        Do
            Dim left As Integer = CInt((until - Date.Now).TotalMilliseconds)
            If left <= 0 Then Return False
            Dim b As Integer = ReadByteOrNothing(left)
            If b = value Then Return True
            If b = -1 Then Return False
        Loop
    End Function

    ''' <summary>The bytes after an STX up to the ETX, or Nothing when the frame stops short.</summary>
    Private Function ReadFrameBody() As Byte()
        Dim body As New List(Of Byte)
        Do
            Dim b As Integer = ReadByteOrNothing(Timeout)
            If b = -1 Then Return Nothing
            If b = ETX Then Return body.ToArray()
            body.Add(CByte(b))
        Loop
    End Function
End Class

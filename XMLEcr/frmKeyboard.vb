' Builds the keyboard form and, while constructing it, reads the connected device's version and
' identity. A "v/" request and then an "a/" request go out over the serial port, TCP or UDP
' transport that frmMain.CV selects. The replies are slash-separated strings, and their fields
' fill a DeviceVersion and a DeviceID. Both are passed to Parser, and the serial number is added
' to the form title. Any failure is turned into a localized message that offers to continue, and
' the serial port is closed if the user declines.
Imports DevExpress.XtraEditors

Public Class frmKeyboard
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Rs = New Rs232MAT()
        ' Parser is given the same Rs instance, so it works through the port that is opened below.
        Parser = New Parser(Rs)


        ' When all three settings are blank, the connection dialog is shown modally. If they are
        ' still blank afterwards, the constructor returns early, leaving Parser without version or
        ' ID data and the title unchanged.
        If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then
            If My.Settings.Greek Then
                XtraMessageBox.Show("Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Else
                XtraMessageBox.Show("The device was not found. Please check the connection settings.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

            frmConnection.ShowDialog()
            If COMPORT = "" And BAUD_RATE = "" And IP_ADDRESS = "" Then Exit Sub
        End If

        ' The transport fills v with the reply text for the request in t, and lbError with a
        ' status where zero means success.
        Dim v As String = ""
        Dim t As String = "v/"
        Dim lbError As Byte

        Select Case frmMain.CV
            Case frmMain.ConnectVia.SerialPort
                ' A port that can't be opened (-1) gives status FF, as no answer does.
                lbError = CByte(Rs.OpenPort(COMPORT, CInt(BAUD_RATE), IO.Ports.Handshake.None) And &HFF)
                If lbError = 0 Then lbError = Rs.Command_Request(t, v)
            Case frmMain.ConnectVia.EthernetTCP
                ' Plain TCP and cloud TCP go through the same ethTCP call.
                v = frmMain.ethTCP.GetEthernetResponse(t, lbError)
            Case frmMain.ConnectVia.EthernetTCPCloud
                v = frmMain.ethTCP.GetEthernetResponse(t, lbError)
            Case frmMain.ConnectVia.EthernetUDP
                v = frmMain.ethUDP.UDP_request(t, lbError)
        End Select

        If lbError = 0 Then

            ' Fields 0 to 2 of the reply are not read; indices 3 to 13 are mapped in order to the
            ' version properties, so the reply must have at least 14 fields.
            Dim p() As String = v.Split("/")
            Dim dv As New DeviceVersion
            Dim di As DeviceID
            With dv
                .FirmwareRevision = p(3).Trim
                .ProtocolVersion = p(4).Trim
                .TotalKeys = CInt(p(5).Trim)
                .TotalPlus = CInt(p(6).Trim)
                .TotalDepartments = CInt(p(7).Trim)
                .TotalPayments = CInt(p(8).Trim)
                .TotalClerks = CInt(p(9).Trim)
                .TotalDiscountsMarkups = CInt(p(10).Trim)
                .TotalHeaderLines = CInt(p(11).Trim)
                .FixedNumber = CInt(p(12).Trim)
                .TotalCategories = CInt(p(13).Trim)
            End With

            ' The "a/" request reuses v and lbError. Its fields 3 to 7 give the identity; its error
            ' is reported as the version request's is.
            t = "a/"
            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    lbError = Rs.Command_Request(t, v)
                Case frmMain.ConnectVia.EthernetTCP
                    v = frmMain.ethTCP.GetEthernetResponse(t, lbError)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    v = frmMain.ethTCP.GetEthernetResponse(t, lbError)
                Case frmMain.ConnectVia.EthernetUDP
                    v = frmMain.ethUDP.UDP_request(t, lbError)
            End Select
            If lbError = 0 Then
                p = v.Split("/")
                di = New DeviceID
                With di
                    .RegistrationNumber = p(3).Trim
                    .EcrNumber = p(4).Trim
                    .RegistrationLetters = p(5).Trim
                    .EcrModel = p(6).Trim
                    .EcrFirmware = p(7).Trim
                End With

                ' The serial number is the letters followed by the number, so letters "AB" with
                ' number "123" give "AB123".
                di.DeviceSerialNumber = $"{di.RegistrationLetters}{di.RegistrationNumber}"
                ' Version and ID reach Parser only when both requests succeed; if the version
                ' succeeds but the "a/" request fails, neither is stored.
                Parser.SetDeviceVersion(dv)
                Parser.SetDeviceID(di)
                Me.Text = Me.Text & " " & di.DeviceSerialNumber
            End If
        End If
        If lbError <> 0 Then
            ' The numeric status is turned into a string key, which GetErrorFoundByLanguage then
            ' maps to the message text.
            Dim s As String = Parser.ErrCodeToString(lbError)
            Dim msg As String = ""
            If My.Settings.Greek Then
                msg = ("Παρουσιάστηκε το ακόλουθο σφάλμα:" & vbNewLine) & "{" & lbError & "}" & " " & Parser.GetErrorFoundByLanguage(s) & vbNewLine & vbNewLine & _
                      "Θέλετε να συνεχίσετε τη τρέχουσα διαδικασία;"

            Else
                msg = ("The following error occured:" & vbNewLine) & "{" & lbError & "}" & " " & Parser.GetErrorFoundByLanguage(s) & vbNewLine & vbNewLine & _
                      "Would you like to continue the current procedure?"

            End If
            ' The dialog defaults to No. Choosing Yes changes nothing, and the form finishes
            ' constructing either way.
            Dim dlgResult As DialogResult = XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If (dlgResult = DialogResult.No) Then
                If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
            Else
            End If
        End If

    End Sub

#Region " Properties "

    Public Property Parser As Parser = Nothing
    Dim Rs As Rs232MAT = Nothing
    ''' <summary>
    ''' Level is shared by all instances of the form and starts at Level1.
    ''' </summary>
    Public Shared Property Level As Lev = Lev.Level1

#End Region

End Class

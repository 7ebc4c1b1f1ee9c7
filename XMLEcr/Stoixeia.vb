' Form that reads and writes a connected device's server link, port, key, QR code URL, enable flag
' and tax ID. The transport is chosen per command from frmMain.CV: serial uses a local Rs232MAT
' and closes it in Finally, while the Ethernet paths use the shared frmMain.ethTCP and
' frmMain.ethUDP objects. Each command yields a status byte, and 0 counts as success. Writing
' sends a settings command and then a tax ID command, and saves to My.Settings only if both return
' 0. Reading sends "s/1" for the tax ID, then ",/3/" for the other fields.
Imports System.Windows.Forms
Public Class Stoixeia
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtServerLink.Text = My.Settings.txtServerLink
        ' Only the server link, port and key are restored from settings; the tax ID, QR URL and
        ' enable flag start blank until read from the device.
        txtPort.Text = My.Settings.txtPort
        txtKey.Text = My.Settings.txtKey
    End Sub

    Private Sub btnProgram_Click(sender As Object, e As EventArgs) Handles btnProgram.Click
        ' Tax ID, server link and key are required, checked in that order; port and QR URL may be
        ' empty.
        If txtAFM.Text.Length = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("To πεδίο του 'Α.Φ.Μ.' είναι υποχρεωτικό.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If txtServerLink.Text.Length = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Το πεδίο της διεύθυνσης Γ.Γ.Π.Σ. είναι υποχρεωτικό.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If txtKey.TextLength = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Το πεδίο του κλειδάριθμου είναι υποχρεωτικό.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim strCmdRequest As String = String.Format("]/{0}///{1}/{2}/{3}/{4}/", IIf(chkEnableDisable.Checked, 1, 0), txtServerLink.Text.Replace("/", "~"), txtPort.Text, txtKey.Text, txtQrCodeUrl.Text.Replace("/", "~"))
        ' Only a successful serial OpenPort changes this from -1; the Catch block uses it to tell
        ' "device not found" from other errors.
        Dim portStatus As Integer = -1

        Dim RS232_PORT As New Rs232MAT
        Try
            Dim response As String = ""
            Dim b1 As Byte
            Dim b2 As Byte

            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    portStatus = RS232_PORT.OpenPort(COMPORT, BAUD_RATE, System.IO.Ports.Handshake.None) 'Open COM
                    b1 = RS232_PORT.Command_Request(strCmdRequest, response) 'Send Command
                Case frmMain.ConnectVia.EthernetTCP
                    frmMain.ethTCP.GetEthernetResponse(strCmdRequest, b1)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    frmMain.ethTCP.GetEthernetResponse(strCmdRequest, b1)
                Case frmMain.ConnectVia.EthernetUDP
                    frmMain.ethUDP.UDP_request(strCmdRequest, b1)
            End Select

            ' The tax ID's field position comes from the exact run of separators before it, so
            ' adding or removing a slash moves it to another field.
            strCmdRequest = "S///////////////////////////" & txtAFM.Text & "///////////////"
            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    ' The serial port is opened again before the second command, so each command
                    ' runs with its own open call.
                    portStatus = RS232_PORT.OpenPort(COMPORT, BAUD_RATE, System.IO.Ports.Handshake.None) 'Open COM
                    b2 = RS232_PORT.Command_Request(strCmdRequest, response) 'Send Command
                Case frmMain.ConnectVia.EthernetTCP
                    frmMain.ethTCP.GetEthernetResponse(strCmdRequest, b2)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    frmMain.ethTCP.GetEthernetResponse(strCmdRequest, b2)
                Case frmMain.ConnectVia.EthernetUDP
                    frmMain.ethUDP.UDP_request(strCmdRequest, b2)
            End Select

            ' Both commands must return 0. 125 from the first is checked before 108 from the
            ' second, so b1=125 with b2=108 shows only the key message. Any other nonzero
            ' combination shows the general error.
            If b1 = 0 And b2 = 0 Then
                ' Only the three values the constructor reloads are saved; the tax ID stays on the
                ' device alone.
                My.Settings.txtServerLink = txtServerLink.Text
                My.Settings.txtPort = txtPort.Text
                My.Settings.txtKey = txtKey.Text
                My.Settings.Save()
                DevExpress.XtraEditors.XtraMessageBox.Show("Η ενημέρωση των πληροφοριών έγινε με επιτυχία", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf b1 = 125 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Ο Κλειδάριθμος δεν είναι έγκυρος.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf b2 = 108 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Ίδιος ή μη έγκυρος Α.Φ.Μ.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Παρουσιάτηκε σφάλμα κατά την ενημέρωση των πληροφοριών.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' Only the serial path sets portStatus, so any exception on Ethernet shows the
            ' not-found message. On serial, an exception after the port opened is shown as it is.
            If portStatus = -1 Then
                ' After the warning, frmConnection opens as a modal dialog before this handler
                ' ends.
                DeviceNotFound()
                frmConnection.ShowDialog()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            ' Only the locally created serial port is closed; the Ethernet objects belong to
            ' frmMain and stay as they are.
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                RS232_PORT.ClosePort()
            End If
        End Try
    End Sub

    Private Sub DeviceNotFound()
        ' Chooses the message language from My.Settings.Greek.
        If My.Settings.Greek Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("The device was not found. Please check the connection settings.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnReadAFM_Click(sender As Object, e As EventArgs) Handles btnReadAFM.Click
        Dim portStatus As Integer = -1
        Dim RS232_PORT As New Rs232MAT
        Dim strCmdRequest As String = "s/1"
        Try
            Dim response As String = ""
            Dim B As Byte

            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    portStatus = RS232_PORT.OpenPort(COMPORT, BAUD_RATE, System.IO.Ports.Handshake.None) 'Open COM
                    B = RS232_PORT.Command_Request(strCmdRequest, response) 'Send Command
                Case frmMain.ConnectVia.EthernetTCP
                    response = frmMain.ethTCP.GetEthernetResponse(strCmdRequest, B)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    response = frmMain.ethTCP.GetEthernetResponse(strCmdRequest, B)
                Case frmMain.ConnectVia.EthernetUDP
                    response = frmMain.ethUDP.UDP_request(strCmdRequest, B)
            End Select

            If B = 0 Then
                ' The reply is split on "/", and the sixth piece (index 5) is the tax ID. A reply
                ' with fewer pieces throws, and the Catch block handles it.
                Dim rez = response.Split("/"c)
                txtAFM.Text = rez(5)

                ' B and response are reused, so the first command's status is overwritten here.
                strCmdRequest = ",/3/"
                Select Case frmMain.CV
                    Case frmMain.ConnectVia.SerialPort
                        portStatus = RS232_PORT.OpenPort(COMPORT, BAUD_RATE, System.IO.Ports.Handshake.None) 'Open COM
                        B = RS232_PORT.Command_Request(strCmdRequest, response) 'Send Command
                    Case frmMain.ConnectVia.EthernetTCP
                        response = frmMain.ethTCP.GetEthernetResponse(strCmdRequest, B)
                    Case frmMain.ConnectVia.EthernetTCPCloud
                        response = frmMain.ethTCP.GetEthernetResponse(strCmdRequest, B)
                    Case frmMain.ConnectVia.EthernetUDP
                        response = frmMain.ethUDP.UDP_request(strCmdRequest, B)
                End Select

                ' The second read is parsed only when it returned 0.
                If B <> 0 Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Παρουσιάστηκε σφάλμα κατά την ανάγνωση των πληροφοριών.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                rez = response.Split("/"c)

                ' Indexes 3 and 6 to 9 of the ",/3/" reply hold the enable flag, server link,
                ' port, key and QR URL.
                txtKey.Text = rez(8)
                txtPort.Text = rez(7)
                ' CBool accepts "1"/"0" or "True"/"False" text; anything else throws and goes to
                ' the Catch block.
                chkEnableDisable.Checked = CBool(rez(3))
                txtQrCodeUrl.Text = rez(9).Replace("~", "/")
                txtServerLink.Text = rez(6).Replace("~", "/")
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Παρουσιάστηκε σφάλμα κατά την ανάγνωση του Α.Φ.Μ.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            If portStatus = -1 Then
                DeviceNotFound()
                frmConnection.ShowDialog()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then
                RS232_PORT.ClosePort()
            End If
        End Try
    End Sub

End Class

Imports System.IO.Ports

''' <summary>
''' The connection dialog: the four ways of frmMain.ConnectVia. A way counts as connected when the
''' register answers "v/"; the reply's protocol field (4) below 2 tells an old device, which takes
''' no trailing "0/" field. Serial ports are opened again for each send, so the test opening is closed.
''' </summary>
Public Class frmConnection
    ''' <summary>
    ''' One instance lives as long as the form, so models loaded at one login are reused at the
    ''' next, as the Count check in btnLogin_Click shows.
    ''' </summary>
    Dim Cloud As New RemoteCloud
    ''' <summary>The devices the cloud lists for the dealer, each "serial;relay address;relay port".</summary>
    Dim CloudDevices As New List(Of String)

    Private Sub frmConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The port names are taken once, at load, so a port that appears later is listed only
        ' after the dialog is opened again.
        cmbPort.Properties.Items.AddRange(SerialPort.GetPortNames())
        If Not My.Settings.Greek Then
            Text = "Connection settings"
            rdVia.Properties.Items(0) = New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Serial port")
            lblPort.Text = "Port"
            lblBaud.Text = "Baud rate"
            lblIP.Text = "IP address"
            lblUdpPort.Text = "UDP port"
            lblUser.Text = "User"
            lblPassword.Text = "Password"
            lblDevice.Text = "Device"
            btnLogin.Text = "Cloud login"
            btnConnect.Text = "Connect"
            btnClose.Text = "Close"
        End If
        ' The radio items must be in the same order as ConnectVia's values, because index and enum
        ' are cast into each other here and in ShowWay.
        rdVia.SelectedIndex = CInt(frmMain.CV)
        If frmMain.CV = frmMain.ConnectVia.SerialPort Then cmbPort.EditValue = COMPORT
        ' An empty stored rate falls back to 9600.
        cmbBaud.EditValue = If(BAUD_RATE = "", "9600", BAUD_RATE)
        txtIP.Text = IP_ADDRESS
        ShowWay()
    End Sub

    Private Sub rdVia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rdVia.SelectedIndexChanged
        ShowWay()
    End Sub

    Private Sub ShowWay()
        Dim via As frmMain.ConnectVia = CType(rdVia.SelectedIndex, frmMain.ConnectVia)
        cmbPort.Enabled = (via = frmMain.ConnectVia.SerialPort)
        cmbBaud.Enabled = cmbPort.Enabled
        ' The TCP way takes only an address, while UDP also takes a port number.
        txtIP.Enabled = (via = frmMain.ConnectVia.EthernetTCP Or via = frmMain.ConnectVia.EthernetUDP)
        txtUdpPort.Enabled = (via = frmMain.ConnectVia.EthernetUDP)
        txtUser.Enabled = (via = frmMain.ConnectVia.EthernetTCPCloud)
        txtPassword.Enabled = txtUser.Enabled
        btnLogin.Enabled = txtUser.Enabled
        cmbDevice.Enabled = txtUser.Enabled
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Dim hrm = Cloud.SyncLogin(New UserPassword With {.Username = txtUser.Text, .password = txtPassword.Text})
        If hrm Is Nothing OrElse Not hrm.IsSuccessStatusCode Then
            XtraMessageBox.Show(If(My.Settings.Greek, "Η σύνδεση στο cloud απέτυχε. Ελέγξτε το χρήστη και τον κωδικό.", "The cloud login failed. Please check the user and password."), Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The session ID is the response body with whitespace and surrounding quotes trimmed, so
        ' "\"abc\"" becomes abc.
        frmMain.DEALER_SESSION_ID = hrm.Content.ReadAsStringAsync().Result.Trim().Trim(""""c)
        ' The list starts with the service's status field "00".
        CloudDevices = Cloud.SyncGetDevices(frmMain.DEALER_SESSION_ID).Skip(1).Where(Function(d) d.Contains(";")).ToList()
        If Cloud.EcrModelsList.Count = 0 Then Cloud.LoadEcrModels()
        cmbDevice.Properties.Items.Clear()
        For Each d In CloudDevices
            Dim serial As String = d.Split(";"c)(0)
            ' The first model whose LET prefixes the serial is taken, so the list's order decides
            ' when prefixes overlap.
            Dim model = Cloud.EcrModelsList.FirstOrDefault(Function(m) serial.StartsWith(m.LET))
            cmbDevice.Properties.Items.Add(serial & If(model Is Nothing, "", " " & model.Model))
        Next
        If CloudDevices.Count > 0 Then
            cmbDevice.SelectedIndex = 0
        Else
            XtraMessageBox.Show(If(My.Settings.Greek, "Δεν βρέθηκαν συσκευές.", "No devices were found."), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        Dim via As frmMain.ConnectVia = CType(rdVia.SelectedIndex, frmMain.ConnectVia)
        Dim reply As String = ""
        Dim status As Byte = Rs232MAT.NoAnswer
        ' Every transport is closed and the stored settings are cleared first, so a failed attempt
        ' leaves the program disconnected rather than on the previous way.
        frmMain.ethTCP.Disconnect()
        frmMain.ethUDP.UDP_disconnect()
        MACHINE_CONNECTED = False
        COMPORT = "" : BAUD_RATE = "" : IP_ADDRESS = ""
        Try
            Select Case via
                Case frmMain.ConnectVia.SerialPort
                    Dim rs As New Rs232MAT
                    ' The baud text is converted to Integer on the call; non-numeric text throws,
                    ' and the Catch below turns that into NoAnswer.
                    If rs.OpenPort(cmbPort.Text, cmbBaud.Text, Handshake.None) <> -1 Then
                        status = rs.Command_Request("v/", reply)
                        rs.ClosePort()
                    End If
                Case frmMain.ConnectVia.EthernetTCP
                    frmMain.ethTCP = New Ethernet(txtIP.Text)
                    reply = frmMain.ethTCP.GetEthernetResponse("v/", status)
                Case frmMain.ConnectVia.EthernetUDP
                    frmMain.ethUDP.UDP_connect(txtIP.Text, CInt(txtUdpPort.Text))
                    reply = frmMain.ethUDP.UDP_request("v/", status)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    ' With no login or no device chosen, SelectedIndex is -1 and indexing throws,
                    ' which the Catch also turns into NoAnswer.
                    Dim d() As String = CloudDevices(cmbDevice.SelectedIndex).Split(";"c)
                    frmMain.ethTCP = New Ethernet(d(1), CInt(d(2)))
                    ' A Nothing socket means the relay could not be reached; reply stays "" and
                    ' status stays NoAnswer, so the check below fails.
                    If frmMain.ethTCP.socket IsNot Nothing Then reply = frmMain.ethTCP.GetEthernetResponse("v/", status)
            End Select
        Catch ex As Exception
            status = Rs232MAT.NoAnswer
        End Try

        Dim p() As String = reply.Split("/"c)
        ' At least five fields are needed because p(3) and p(4) are read; a reply "0/a/b/1.2/2"
        ' passes, with "1.2" shown after "v" and 2 as the protocol.
        If status <> 0 OrElse p.Length < 5 Then
            MACHINE_CONNECTED = False
            IP_ADDRESS = ""
            XtraMessageBox.Show(If(My.Settings.Greek, "Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", "The device was not found. Please check the connection settings."), Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        frmMain.CV = via
        ' Val reads the leading number, so "1" marks an old device, "2" a newer one, and text that
        ' is not a number gives 0 and also counts as old.
        frmMain.IsOldDevice = Val(p(4)) < 2
        ' Only the serial way stores its settings here; the UDP way's address was already stored
        ' by UDP_connect.
        If via = frmMain.ConnectVia.SerialPort Then
            COMPORT = cmbPort.Text
            BAUD_RATE = cmbBaud.Text
        End If
        MACHINE_CONNECTED = True
        XtraMessageBox.Show(If(My.Settings.Greek, "Η συσκευή συνδέθηκε.", "The device is connected.") & vbNewLine & "v" & p(3), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class

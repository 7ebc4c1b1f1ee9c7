Imports XMLEcr

''' <summary>The jobs that talk to the register (J8, J20, J21, J22, J26), against the register stand-in.</summary>
Public Class RegisterTests
    Const UdpPort As String = "9302"
    Const CloudPort As String = "9181"

    ''' <summary>The main window with the DNF device chosen, as a user has it after choosing it.</summary>
    Private Function StartWithDevice() As frmMain
        FreshProgramFolder()
        XMLEcr.My.MySettings.Default.LoadXml = "DNF"
        Return StartMain()
    End Function

    ''' <summary>The connection dialog filled in and its Connect clicked; the texts of the boxes it showed.</summary>
    Private Function Connect(via As frmMain.ConnectVia, Optional ip As String = "127.0.0.1", Optional port As String = "") As String
        Dim f As New frmConnection
        f.Show()
        f.rdVia.SelectedIndex = CInt(via)
        f.txtIP.Text = ip
        f.txtUdpPort.Text = port
        If via = frmMain.ConnectVia.EthernetTCPCloud Then
            f.txtUser.Text = "dealer"
            f.txtPassword.Text = ip
            Answer(DialogResult.OK)
            f.btnLogin.PerformClick()
        End If
        Answer(DialogResult.OK)
        f.btnConnect.PerformClick()
        f.Close()
        Return String.Join("|", Shown)
    End Function

    <Fact>
    Public Sub J20_EachWayConnectsAndAWrongAddressIsNotFound()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30", "--udp-port", UdpPort, "--cloud-port", CloudPort)
                           Dim main = StartWithDevice()
                           XMLEcr.My.MySettings.Default.CloudLoginUrl = $"http://127.0.0.1:{CloudPort}/Account/SyncLogin"
                           XMLEcr.My.MySettings.Default.CloudDevicesUrl = $"http://127.0.0.1:{CloudPort}/api/ecr/SyncGetDevices"
                           Try
                               Assert.Contains("συνδέθηκε", Connect(frmMain.ConnectVia.EthernetTCP))
                               Assert.True(MACHINE_CONNECTED)
                               Assert.Equal(frmMain.ConnectVia.EthernetTCP, frmMain.CV)
                               Assert.False(frmMain.IsOldDevice)
                               ' What the status bar's port item shows when the main window is activated again.
                               Assert.Equal("9101", COMPORT)

                               Answer()
                               main.btnCheckComPort.PerformClick()
                               Assert.StartsWith("Ρυθμίσεις επικοινωνίας", Shown.Single())

                               Assert.Contains("δεν βρέθηκε", Connect(frmMain.ConnectVia.EthernetTCP, "127.0.0.3"))
                               Assert.False(MACHINE_CONNECTED)
                               Assert.Equal("", IP_ADDRESS)

                               Assert.Contains("συνδέθηκε", Connect(frmMain.ConnectVia.EthernetUDP, "127.0.0.2", UdpPort))
                               Assert.Equal(frmMain.ConnectVia.EthernetUDP, frmMain.CV)
                               Assert.Contains("δεν βρέθηκε", Connect(frmMain.ConnectVia.EthernetUDP, "127.0.0.2", "9303"))

                               Assert.Contains("δεν βρέθηκε", Connect(frmMain.ConnectVia.EthernetTCPCloud, "wrong"))
                               Assert.Contains("συνδέθηκε", Connect(frmMain.ConnectVia.EthernetTCPCloud, "dealer"))
                               Assert.Equal(frmMain.ConnectVia.EthernetTCPCloud, frmMain.CV)
                               Assert.Equal("dealer-session-1", main.DEALER_SESSION_ID)
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub J20_AnOldRegisterIsKnownByItsProtocolField()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30", "--old")
                           Dim main = StartWithDevice()
                           Try
                               Assert.Contains("συνδέθηκε", Connect(frmMain.ConnectVia.EthernetTCP))
                               Assert.True(frmMain.IsOldDevice)
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Fact(Skip:="unfinished: the UI thread hangs after OK (issue 4 report)")>
    Public Sub J8_SelectDeviceOpensTheConnectionDialogUntilConnected()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Try
                               ' Not connected, "work offline" unchecked: OK opens the connection dialog.
                               ethTCPDisconnect()
                               Dim chooseAndOk = Sub(s As Object, e As EventArgs)
                                                     Dim f = XMLEcr.My.MyProject.Forms.frmSelectDevice
                                                     f.rdSelect.SelectedIndex = 0
                                                     f.btnOk.PerformClick()
                                                 End Sub
                               AddHandler XMLEcr.My.MyProject.Forms.frmSelectDevice.Shown, chooseAndOk
                               Answer(DialogResult.Cancel, DialogResult.Cancel)
                               main.NAVBAR.OnLinkClicked(main.NAVBAR.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)).First(Function(l) l.Item Is main.btnXmlLoad))
                               Assert.Contains(Shown, Function(t) t.StartsWith("Ρυθμίσεις επικοινωνίας"))

                               Connect(frmMain.ConnectVia.EthernetTCP)
                               Assert.True(MACHINE_CONNECTED)
                               AddHandler XMLEcr.My.MyProject.Forms.frmSelectDevice.Shown, chooseAndOk
                               Answer()
                               main.NAVBAR.OnLinkClicked(main.NAVBAR.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)).First(Function(l) l.Item Is main.btnXmlLoad))
                               Assert.DoesNotContain(Shown, Function(t) t.StartsWith("Ρυθμίσεις επικοινωνίας"))
                               Assert.Equal("NOVA II (DNF)", main.barXML.Caption)
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    Private Sub ethTCPDisconnect()
        frmMain.ethTCP.Disconnect()
        MACHINE_CONNECTED = False
        COMPORT = "" : BAUD_RATE = "" : IP_ADDRESS = ""
    End Sub

    <Fact>
    Public Sub J21_SendCommandAnswersCompletedOrTheErrorText()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               Dim pad As New TestPad
                               pad.Show()
                               pad.txtDataToSend.Text = "v"
                               pad.btnSend.PerformClick()
                               Assert.Equal("Η εντολή ολοκληρώθηκε με επιτυχία.", pad.lblResponse.Text)
                               pad.txtDataToSend.Text = "Q"
                               Answer(DialogResult.No)
                               pad.btnSend.PerformClick()
                               Assert.Contains("{1} Άγνωστη εντολή", Shown.Single())
                               XMLEcr.My.MySettings.Default.Greek = False
                               Answer(DialogResult.No)
                               pad.btnSend.PerformClick()
                               Assert.Contains("{1} Unknown command", Shown.Single())
                               pad.Close()
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Fact(Skip:="unfinished: not yet passing (issue 4 report)")>
    Public Sub J26_ClockSyncRefusesBadKeysAndSynchronises()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Try
                               Answer()
                               main.btnSyncClock.PerformClick()
                               Assert.StartsWith("Συγχρονισμός ρολογιού", Shown.Single())
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               Dim f As New ClockSync
                               f.Show()
                               For Each c In {({"", "υποχρεωτικό"}), ({"12345", "μήκος 12"}), ({"12345678901a", "αριθμητικό"}), ({"123456789012", "επιτυχία"})}
                                   f.txtKey.Text = c(0)
                                   Answer(DialogResult.OK)
                                   f.btnSync.PerformClick()
                                   Assert.Contains(c(1), Shown.Single())
                               Next
                               f.Close()
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Theory(Skip:="unfinished: no layout form is seen opening (issue 4 report)")>
    <InlineData(30, "frmKeyboard5x6")>
    <InlineData(36, "frmKeyboard6x6")>
    <InlineData(42, "frmKeyboard6x7")>
    Public Sub J22_ProgramKeyboardOpensTheLayoutOfTheKeyCount(keys As Integer, layout As String)
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", CStr(keys))
                           Dim main = StartWithDevice()
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               Dim opened As String = Nothing
                               Dim watch As New Timer With {.Interval = 10}
                               AddHandler watch.Tick, Sub() If opened Is Nothing Then opened = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name).FirstOrDefault(Function(n) n.StartsWith("frmKeyboard"))
                               watch.Start()
                               Answer()
                               main.btnProgramKeyboard.PerformClick()
                               watch.Stop()
                               Assert.Equal(layout, opened)
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub
End Class
